Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesServiceNew2

        ''' <summary>
        ''' PE017: the teachers with a salary processed in the month, by name: entry dates (public service, career, confirmation
        ''' of the placement), current step and its date, training hours since it, whether it has an evaluation and observed lessons,
        ''' the frozen-time days (first and second periods, carried over, article 74) and the next progression date.
        ''' </summary>
        Public Function PrintPE017(Ano As Integer, Mes As Integer, Progresso As InovarMais.Core.Shared.ProgressReporter) As DataTable
            Dim Data = Function(c As String) "IFNULL(DATE_FORMAT(" & c & ", '%d-%m-%Y'), '')"
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, CAST(IFNULL(p.Numproc, '') AS CHAR) AS Processo, IFNULL(p.Nome, '') AS Nome, " &
                           Data("(SELECT MAX(h._DataEfetivacao) FROM PessoalHabilitacoes h WHERE h.IDFuncionario = p.PK_Pessoal)") & " AS Efetivacao, " &
                           Data("p.Data_EntradaFuncaoPublica") & " AS DataFPublica, " & Data("p._DataIngressoCarreira") & " AS DataIngresso, " &
                           Data("e.DataMudanca") & " AS DataEscalao, IFNULL(e.Escalao, IFNULL(p.Escalao, '')) AS Escalao, " &
                           "CAST((SELECT IFNULL(SUM(f.Horas), 0) FROM RegBioAccaoFormacao f WHERE f.IDFuncionario = p.PK_Pessoal AND (e.DataMudanca IS NULL OR f._DataTermo >= e.DataMudanca)) AS CHAR) AS HorasFormacao, " &
                           "EXISTS (SELECT 1 FROM PessoalAvaliacaoDesempenho a WHERE a.IDFuncionario = p.PK_Pessoal AND (e.DataMudanca IS NULL OR a._DataAvaliacao >= e.DataMudanca)) AS Avaliacao, " &
                           "EXISTS (SELECT 1 FROM PessoalAulasObservadas o WHERE o.IDFuncionario = p.PK_Pessoal AND (e.DataMudanca IS NULL OR o._DataObservacao >= e.DataMudanca)) AS AulasOBS, " &
                           "CAST(IFNULL(p._NumDias1P, '') AS CHAR) AS TS1P, CAST(IFNULL(p._NumDias2P, '') AS CHAR) AS TS2P, CAST(IFNULL(p._NumDiasTrans, '') AS CHAR) AS TS1Trans, " &
                           "CAST(IFNULL(p._NumDiasArt74, '') AS CHAR) AS TSArt74, " & Data("p._DataProximaProgressao") & " AS ProximaProgressao " &
                           "FROM Pessoal p LEFT JOIN PessoalEscaloes e ON e.PK_PessoalEscaloes = (SELECT x.PK_PessoalEscaloes FROM PessoalEscaloes x WHERE x.IDFuncionario = p.PK_Pessoal ORDER BY x.DataMudanca DESC LIMIT 1) " &
                           "WHERE p.Docente = 'S' AND EXISTS (SELECT 1 FROM Vencimentos v WHERE v.FK_Pessoal = p.PK_Pessoal AND v.Ano = @a AND v.Mes = @m) ORDER BY p.Nome",
                           SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            If Progresso IsNot Nothing Then
                Progresso.SetMinMax(1, dt.Rows.Count + 1)
                For i = 0 To dt.Rows.Count - 1
                    Progresso.ReportProgress(i + 1, "", dt.Rows(i)("Processo") & " - " & dt.Rows(i)("Nome") & " (" & (i + 1) & " de " & dt.Rows.Count & ")")
                Next
            End If
            Return dt
        End Function

    End Class

End Namespace
