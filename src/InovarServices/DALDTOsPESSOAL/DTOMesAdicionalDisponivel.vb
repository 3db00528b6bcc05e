Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>An additional payroll month (number above 12) of a year that has salaries.</summary>
    Public Class DTOMesAdicionalDisponivel
        Public Property Ano As Integer
        Public Property Mes As Integer
        Public Property Descricao As String
    End Class

End Namespace
