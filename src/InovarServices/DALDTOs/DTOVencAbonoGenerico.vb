Namespace Global.InovarServices.DALDTOs

    ''' <summary>A generic allowance given as a fixed value.</summary>
    Public Class DTOVencAbonoGenerico

        Public Property _ValorFixo As Double
        Public Property _ValorFixoR As Double

    End Class

End Namespace
