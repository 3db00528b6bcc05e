Namespace Global.InovarServices.DALDTOs

    ''' <summary>Cash-handling allowance of a salary.</summary>
    Public Class DTOVencAbonoFalhas

        ''' <summary>
        ''' All five values are Doubles that start at zero, so an allowance that is never filled in
        ''' adds nothing when its fields are summed.
        ''' </summary>
        Public Property Numero_DiasAbono As Double
        Public Property ValorTotal_Dias As Double
        Public Property Valor_RetroactivoAno As Double
        Public Property Valor_RetroactivoR As Double
        Public Property IRS_Retroactivo As Double

    End Class

End Namespace
