Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The name of the staff member with that process number; empty when there is none.</summary>
        Public Function GetNomePessoalDuplicarFichaAECs(Processo As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome FROM Pessoal WHERE Numproc = @n LIMIT 1", SQL.Parameter("n", Processo))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace
