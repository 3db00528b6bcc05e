Namespace Global.InovarServices.DALDTOs

    Partial Public Class DTOGuiaDescontoVencimento

        ''' <summary>The slip was written by hand (not created automatically from the month's salaries): PE36 prints only the slip, without the listing of the staff.</summary>
        Public Property Registo_Manual As Boolean

    End Class

End Namespace
