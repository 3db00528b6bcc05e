Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The name of the non-teacher with that process number who has a recruitment group (FK_CodigoGrupo); empty when there is none.</summary>
        Public Function GetNomePessoalNaoDocenteComGrupo(Processo As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome FROM Pessoal WHERE Numproc = @n AND COALESCE(Docente, '') <> 'S' AND COALESCE(FK_CodigoGrupo, 0) <> 0", SQL.Parameter("n", Processo))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace
