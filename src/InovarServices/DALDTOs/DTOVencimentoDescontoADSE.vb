Namespace Global.InovarServices.DALDTOs

    ''' <summary>How the ADSE deduction was worked out: the amount it falls on, the rate and whether it is optional.</summary>
    Public Class DTOVencimentoDescontoADSE

        Public Property Incidencia As Double
        Public Property Taxa As Double
        Public Property ADSE_Facultativa As Boolean
        Public Property Valor_Desconto As Double

    End Class

End Namespace
