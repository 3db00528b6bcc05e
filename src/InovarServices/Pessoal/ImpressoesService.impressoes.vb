Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>The staff columns the relations of teachers show, from Pessoal with its group and bond.</summary>
        Private Const ColunasRelacao As String =
            "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(g.CodGrupo, '') AS Grupo, IFNULL(v.Abreviatura, '') AS Vinculo, " &
            "IFNULL(p.Escalao, '') AS Escalao, p.Indice " &
            "FROM Pessoal p LEFT JOIN CodigosGrupo g ON g.PK_CodigoGrupo = p.FK_CodigoGrupo LEFT JOIN Me_Acesso v ON v.Pk_Me_Acesso = p.Vinculo "

        ''' <summary>Staff not ceased: no cessation date, or one still to come.</summary>
        Private Const NaoCessados As String = "(p.Data_CessacaoFuncao IS NULL OR p.Data_CessacaoFuncao > NOW())"

        ''' <summary>PE001: every teacher in office, of one school (FKEscola, the school where they teach) or of all (0), by group and name.</summary>
        Public Function ImprimirMapa001(FKEscola As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao & "WHERE p.Docente = 'S' AND " & NaoCessados & " AND (@e = 0 OR p.FK_EscolaLecciona = @e) ORDER BY Grupo, p.Nome",
                         SQL.Parameter("e", FKEscola))
        End Function

    End Class

End Namespace
