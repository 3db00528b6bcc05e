Namespace Global.InovarServices.DALDTOs

    ''' <summary>One deduction line of a salary: its deduction, type and value, with the detail of the ADSE, CGA, IRS and social security calculations.</summary>
    Public Class DTOVencimentoDesconto

        Public Property PK_VencimentoDescontos As Integer
        Public Property FK_Vencimento As Integer
        Public Property FK_Desconto As Integer
        Public Property Tipo_Desconto As Integer
        Public Property Nome_Desconto As String = ""
        Public Property Abreviatura_Desconto As String = ""
        Public Property Classificacao_Economica As String = ""
        Public Property Valor_Desconto As Double
        Public Property TaxaIRS_Vencimento As Double
        Public Property TaxaIRS_Retroactivo As Double
        Public Property DTO_DescADSE As List(Of DTOVencimentoDescontoADSE) = New List(Of DTOVencimentoDescontoADSE)
        Public Property DTO_DescCGA As List(Of DTOVencimentoDescontoCGA) = New List(Of DTOVencimentoDescontoCGA)
        Public Property DTO_DescIRS As DTOVencimentoDescontoIRS = New DTOVencimentoDescontoIRS
        Public Property DTO_DescIRSSuplementar As DTOVencimentoDescIRSSuplementar = New DTOVencimentoDescIRSSuplementar
        Public Property DTO_DescSS As List(Of DTOVencimentoDescontoSS) = New List(Of DTOVencimentoDescontoSS)
        Public Property _FKPessoalDesconto As Integer
        Public Property _ObservacoesVencDesconto As String = ""
        Public Property _ValorIncidenciaDesconto As Double
        Public Property _ValorDescontoDaEntidade As Double
        Public Property _ValorDescontoMultiMoeda As Double
        Public Property _TaxaPT As Double
        Public Property _IncidenciaVBPT As Double
        Public Property _DescontoVBPT As Double
        Public Property _EntidadeVBPT As Double

    End Class

End Namespace
