Namespace Global.InovarServices.DALDTOs

    ''' <summary>A deduction of a staff member's pay (table PessoalDescontos): the deduction, its value or percentage, beneficiary number, end date.</summary>
    Public Class DTOPessoalDescontos
        Public Property PK_PessoalDesconto As Integer
        Public Property FK_Pessoal As Integer
        Public Property FK_Desconto As Integer
        Public Property Tipo_Desconto As String = ""
        Public Property AbreviaturaDesconto As String = ""
        Public Property DescricaoDesconto As String = ""
        Public Property NumBeneficiario As String = ""
        Public Property FK_TaxaSS As Integer
        Public Property ADSE_Obrigatoria As Boolean
        Public Property Valor_Percentagem As Double
        Public Property Data_Limite As String = ""
        Public Property Tipo_ValorPercentagem As String = ""
        Public Property Codigo_Situacao As String = ""
        Public Property Designacao_Codigo As String = ""
        Public Property PK_CodigoSituacaoCGA As Integer
        Public Property _ObservacoesDesconto As String = ""
        Public Property _RecebeMultiMoeda As Boolean
        Public Property _ValorMultiMoeda As Double
        Public Property _DescontoPenhoraDetalhes As Object
    End Class

End Namespace
