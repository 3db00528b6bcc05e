Namespace Global.InovarServices.Pessoal

    ''' <summary>Prints for schools in Angola.</summary>
    Public Class ImpressoesAngolaService

        ''' <summary>The payslip data of the month's salaries of the person, in one table.</summary>
        Public Function ImprimirMapa030_Angola(IDEscola As Integer, Ano As Integer, Mes As Integer, PKPessoal As Integer, FF As Integer, MesTexto As String) As DataTable
            Dim l = New ImpressoesService().ImprimirMapa030(IDEscola, Ano, Mes, PKPessoal, FF, False, MesTexto)
            If l.Count = 0 Then Return New DataTable("PE030")
            For Each t In l.Skip(1) : l(0).Merge(t) : Next
            Return l(0)
        End Function

    End Class

End Namespace
