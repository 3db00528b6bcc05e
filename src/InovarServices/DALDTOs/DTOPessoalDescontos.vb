Namespace Global.InovarServices.DALDTOs

    ''' <summary>A deduction of a staff member's pay (table PessoalDescontos): the deduction, its value or percentage, beneficiary number, end date.</summary>
    Public Class DTOPessoalDescontos
        ''' <summary>
        ''' Neither constructor sets FKTipoDesconto from the other partial file, so it stays 0
        ''' unless assigned; 0 is not 2, so the line then counts as a normal debit.
        ''' </summary>
        Public Property PK_PessoalDesconto As Integer
        Public Property FK_Pessoal As Integer
        Public Property FK_Desconto As Integer
        Public Property Tipo_Desconto As String = ""
        Public Property AbreviaturaDesconto As String = ""
        Public Property DescricaoDesconto As String = ""
        Public Property NumBeneficiario As String = ""
        Public Property FK_TaxaSS As Integer
        Public Property ADSE_Obrigatoria As Boolean
        ''' <summary>
        ''' A single number holds the value or the percentage of the deduction; the constructor
        ''' fills it together with Tipo_ValorPercentagem.
        ''' </summary>
        Public Property Valor_Percentagem As Double
        ''' <summary>
        ''' The end date is text, "" by default; this class does not parse or validate it.
        ''' </summary>
        Public Property Data_Limite As String = ""
        Public Property Tipo_ValorPercentagem As String = ""
        Public Property _ObservacoesDesconto As String = ""
        Public Property _RecebeMultiMoeda As Boolean
        Public Property _ValorMultiMoeda As Double
        ''' <summary>
        ''' Typed as Object, so the constructor stores whatever it is given with no type check, and
        ''' readers must cast it themselves.
        ''' </summary>
        Public Property _DescontoPenhoraDetalhes As Object

        ''' <summary>
        ''' A deduction with strings "", numbers 0, flags False and _DescontoPenhoraDetalhes
        ''' Nothing.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>In the order JConfigDescontos passes them for a deduction a person does not have yet.</summary>
        Public Sub New(PK As Integer, FKPessoal As Integer, FKDesconto As Integer, Tipo As String, Abreviatura As String, Descricao As String, NumBenef As String, FKTaxaSS As Integer,
                       ADSEObrigatoria As Boolean, Valor As Double, DataLimite As String, TipoValorPercentagem As String, RecebeMultiMoeda As Boolean, ValorMultiMoeda As Double,
                       Observacoes As String, PenhoraDetalhes As Object)
            ' The parameter names differ from the property names, so no Me. is needed; the order
            ' also differs from the declarations, with Observacoes coming after ValorMultiMoeda,
            ' so positional callers must follow the parameter list, not the property list.
            PK_PessoalDesconto = PK : FK_Pessoal = FKPessoal : FK_Desconto = FKDesconto : Tipo_Desconto = Tipo : AbreviaturaDesconto = Abreviatura : DescricaoDesconto = Descricao
            NumBeneficiario = NumBenef : FK_TaxaSS = FKTaxaSS : ADSE_Obrigatoria = ADSEObrigatoria : Valor_Percentagem = Valor : Data_Limite = DataLimite
            Tipo_ValorPercentagem = TipoValorPercentagem : _RecebeMultiMoeda = RecebeMultiMoeda : _ValorMultiMoeda = ValorMultiMoeda : _ObservacoesDesconto = Observacoes
            _DescontoPenhoraDetalhes = PenhoraDetalhes
        End Sub
    End Class

End Namespace
