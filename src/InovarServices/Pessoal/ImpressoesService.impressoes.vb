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

        ''' <summary>PE002: the teachers on contract (bond not of the board) whose contract runs in the school year that starts in AnoLectivo, by name.</summary>
        Public Function ImprimirMapa002(AnoLectivo As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao.Replace(" p.Indice ", " p.Indice, p.Data_InicioContrato AS InicioContrato, p.Data_TermoContrato AS TermoContrato ") &
                         "WHERE p.Docente = 'S' AND IFNULL(v.DoQuadro, 0) = 0 AND IFNULL(p.Data_InicioContrato, @i) <= @f AND IFNULL(p.Data_TermoContrato, @f) >= @i ORDER BY p.Nome",
                         SQL.Parameter("i", New Date(AnoLectivo, 9, 1)), SQL.Parameter("f", New Date(AnoLectivo + 1, 8, 31)))
        End Function

        ''' <summary>
        ''' PE003/PE004: the teachers of the board (bond DoQuadro) in office, of the school NomeEscola; PE03 by name, PE04 by
        ''' recruitment group then name.
        ''' </summary>
        Public Function ImprimirMapa003(NomeEscola As String, Mapa As String) As DataTable
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao & "WHERE p.Docente = 'S' AND IFNULL(v.DoQuadro, 0) = 1 AND " & NaoCessados &
                           If(Mapa = "PE04", " ORDER BY Grupo, p.Nome", " ORDER BY p.Nome"))
            dt.Columns.Add("Escola", GetType(String)).DefaultValue = NomeEscola
            For Each r As DataRow In dt.Rows
                r("Escola") = NomeEscola
            Next
            Return dt
        End Function

        ''' <summary>PE046: the non-teaching staff in office with one bond (IDVinculo, 0 for all), by name. The database is the school's own (IDEscola).</summary>
        Public Function PrintMapa046(IDEscola As Integer, IDVinculo As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao & "WHERE p.Docente = 'N' AND " & NaoCessados & " AND (@v = 0 OR p.Vinculo = @v) ORDER BY p.Nome",
                         SQL.Parameter("v", IDVinculo))
        End Function

    End Class

End Namespace
