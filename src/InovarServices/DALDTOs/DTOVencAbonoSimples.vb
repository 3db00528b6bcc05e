Namespace Global.InovarServices.DALDTOs

    ''' <summary>An allowance given as a fixed value (current year and retroactive).</summary>
    Public Class DTOVencAbonoSimples

        Public Property Valor_Fixo As Double
        Public Property Valor_FixoR As Double

    End Class

End Namespace
