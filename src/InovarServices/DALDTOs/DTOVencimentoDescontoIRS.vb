Namespace Global.InovarServices.DALDTOs

    ''' <summary>How the IRS withholding was worked out: the taxable amount, the table rate and the retroactive detail.</summary>
    Public Class DTOVencimentoDescontoIRS

        Public Property Tributavel As Double
        Public Property Taxa As Double
        Public Property Parcela_Abater As Double
        Public Property Dependentes As Integer
        Public Property Valor_Desconto As Double
        Public Property _TributavelCalculoIRSRetroativos As Double
        Public Property _LdtoRetroIRSDetalhes As List(Of DTOVencimentoDescontoIRSRetroDetail) = New List(Of DTOVencimentoDescontoIRSRetroDetail)

    End Class

End Namespace
