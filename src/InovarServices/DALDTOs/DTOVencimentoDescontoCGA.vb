Namespace Global.InovarServices.DALDTOs

    ''' <summary>How the CGA deduction was worked out: the amount it falls on and the rate.</summary>
    Public Class DTOVencimentoDescontoCGA

        Public Property Incidencia As Double
        Public Property Taxa As Double
        Public Property Valor_Desconto As Double

    End Class

End Namespace
