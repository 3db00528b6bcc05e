Namespace Global.InovarServices.DALDTOs

    ''' <summary>Work-accident allowance of a salary.</summary>
    Public Class DTOVencAcidenteTrabalho

        Public Property _ValorFixo As Double
        Public Property _ValorFixoR As Double
        ''' <summary>
        ''' Each instance gets its own new list, so absences can be appended at once without a null
        ''' check and are not shared between salaries.
        ''' </summary>
        Public Property _ListaFaltas As List(Of DTOVencimentoFaltasDescontar) = New List(Of DTOVencimentoFaltasDescontar)

    End Class

End Namespace
