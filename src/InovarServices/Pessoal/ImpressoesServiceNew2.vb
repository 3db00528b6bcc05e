Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesServiceNew2

        ''' <summary>
        ''' PE017: the teachers with a salary processed in the month, by name: entry dates (public service, career, confirmation
        ''' of the placement), current step and its date, training hours since it, whether it has an evaluation and observed lessons,
        ''' the frozen-time days (first and second periods, carried over, article 74) and the next progression date.
        ''' </summary>
        Public Function PrintPE017(Ano As Integer, Mes As Integer, Progresso As InovarMais.Core.Shared.ProgressReporter) As DataTable
            ' Data wraps a column or subquery so that a null date gives '' and any other date
            ' gives dd-mm-yyyy text; for example Data("p.X") becomes IFNULL(DATE_FORMAT(p.X,
            ' '%d-%m-%Y'), ''). All these dates come back as strings, so they sort as text and not
            ' as dates.
            Dim Data = Function(c As String) "IFNULL(DATE_FORMAT(" & c & ", '%d-%m-%Y'), '')"
            ' Each teacher is joined to one PessoalEscaloes row, the latest by DataAlteracao
            ' through the LIMIT 1 subquery, so several steps still give one row. With no step, the
            ' e columns are null: Escalao falls back to p.Escalao, and the hours, evaluation and
            ' observed-lesson tests count every record, since e.DataAlteracao IS NULL is then
            ' true. Only teachers with a Vencimentos row for @a/@m are listed. Avaliacao and
            ' AulasOBS are EXISTS results (1 or 0).
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, CAST(IFNULL(p.Numproc, '') AS CHAR) AS Processo, IFNULL(p.Nome, '') AS Nome, " &
                           Data("(SELECT MAX(h._DataEfetivacao) FROM PessoalHabilitacoes h WHERE h.IDFuncionario = p.PK_Pessoal)") & " AS Efetivacao, " &
                           Data("p.Data_EntradaFuncaoPublica") & " AS DataFPublica, " & Data("p._DataIngressoCarreira") & " AS DataIngresso, " &
                           Data("e.DataAlteracao") & " AS DataEscalao, IFNULL(e.Escalao, IFNULL(p.Escalao, '')) AS Escalao, " &
                           "CAST((SELECT IFNULL(SUM(f.Horas), 0) FROM RegBioAccaoFormacao f WHERE f.IDFuncionario = p.PK_Pessoal AND (e.DataAlteracao IS NULL OR f._DataTermo >= e.DataAlteracao)) AS CHAR) AS HorasFormacao, " &
                           "EXISTS (SELECT 1 FROM PessoalAvaliacaoDesempenho a WHERE a.IDFuncionario = p.PK_Pessoal AND (e.DataAlteracao IS NULL OR a._DataAvaliacao >= e.DataAlteracao)) AS Avaliacao, " &
                           "EXISTS (SELECT 1 FROM PessoalAulasObservadas o WHERE o.IDFuncionario = p.PK_Pessoal AND (e.DataAlteracao IS NULL OR o._DataObservacao >= e.DataAlteracao)) AS AulasOBS, " &
                           "CAST(IFNULL(p._NumDias1P, '') AS CHAR) AS TS1P, CAST(IFNULL(p._NumDias2P, '') AS CHAR) AS TS2P, CAST(IFNULL(p._NumDiasTrans, '') AS CHAR) AS TS1Trans, " &
                           "CAST(IFNULL(p._NumDiasArt74, '') AS CHAR) AS TSArt74, " & Data("p._DataProximaProgressao") & " AS ProximaProgressao " &
                           "FROM Pessoal p LEFT JOIN PessoalEscaloes e ON e.PK_PessoalEscaloes = (SELECT x.PK_PessoalEscaloes FROM PessoalEscaloes x WHERE x.IDFuncionario = p.PK_Pessoal ORDER BY x.DataAlteracao DESC LIMIT 1) " &
                           "WHERE p.Docente = 'S' AND EXISTS (SELECT 1 FROM Vencimentos v WHERE v.FK_Pessoal = p.PK_Pessoal AND v.Ano = @a AND v.Mes = @m) ORDER BY p.Nome",
                           SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            ' Progress is reported after the query has finished, one report per row already read.
            ' For example, 40 rows set the range 1..41 and send reports 1..40 with the text
            ' "Processo - Nome (i de 40)".
            If Progresso IsNot Nothing Then
                Progresso.SetMinMax(1, dt.Rows.Count + 1)
                For i = 0 To dt.Rows.Count - 1
                    Progresso.ReportProgress(i + 1, "", dt.Rows(i)("Processo") & " - " & dt.Rows(i)("Nome") & " (" & (i + 1) & " de " & dt.Rows.Count & ")")
                Next
            End If
            Return dt
        End Function

        ''' <summary>
        ''' PE032, the pay sheet of a year: a table per chosen staff member with a salary in it, a row per month (January to
        ''' December of Ano, or September of AnoLetivo to August with PorAnoLetivo; with SoMesesComVencimento only the months
        ''' paid), the eight allowances and deductions most used in the year (Abono1-8/Desconto1-8, their names in Abono1Texto…
        ''' on every row) and the totals.
        ''' </summary>
        Public Function ImprimirMapa032(IDEscola As Integer, Ano As Integer, ListaPKPessoal As List(Of Integer), SoMesesComVencimento As Boolean, PorAnoLetivo As Boolean, Optional AnoLetivo As Integer = 0) As List(Of DataTable)
            ' Meses holds twelve first-of-month dates, from January of Ano or, with PorAnoLetivo,
            ' from September of AnoLetivo; AnoLetivo N gives September N to August N+1, and Ano is
            ' then ignored. With PorAnoLetivo, AnoLetivo must be set, because year 0 makes the
            ' Date constructor throw.
            Dim Meses = Enumerable.Range(0, 12).Select(Function(i) If(PorAnoLetivo, New Date(AnoLetivo, 9, 1), New Date(Ano, 1, 1)).AddMonths(i)).ToList
            ' Year*100+month turns the range into one integer comparison even across a year
            ' change; for school year N this is 100N+9 to 100(N+1)+8. The text is built from
            ' integers only and inlined into the three queries.
            Dim Periodo = "(v.Ano * 100 + v.Mes) BETWEEN " & (Meses(0).Year * 100 + Meses(0).Month) & " AND " & (Meses(11).Year * 100 + Meses(11).Month)
            Dim Tabelas As New List(Of DataTable)
            For Each pk In If(ListaPKPessoal, New List(Of Integer))
                ' These are factories, so each query gets new parameter objects and no instance is
                ' shared between queries.
                Dim P = Function() SQL.Parameter("p", pk)
                Dim E = Function() SQL.Parameter("e", IDEscola)
                Dim Vencs = SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, v.Ano, v.Mes, v.TotalAbonos, v.TotalDescontos, v.TotalReceber FROM Vencimentos v WHERE v.FK_Pessoal = @p AND v.FK_Escola = @e AND " & Periodo, P(), E())
                ' A person with no salary in the period gets no table at all, whatever
                ' SoMesesComVencimento says.
                If Vencs.Rows.Count = 0 Then Continue For
                Dim Abonos = SQL.Q(SQL.BdItem.Pessoal, "SELECT v.Ano, v.Mes, IFNULL(r.Designacao, CONCAT('Abono ', a.FK_Abono)) AS Nome, a.Valor FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento " &
                                   "LEFT JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE v.FK_Pessoal = @p AND v.FK_Escola = @e AND " & Periodo, P(), E())
                Dim Descontos = SQL.Q(SQL.BdItem.Pessoal, "SELECT v.Ano, v.Mes, IFNULL(d.Desconto, CONCAT('Desconto ', x.FK_Desconto)) AS Nome, x.Valor FROM VencimentosDescontos x JOIN Vencimentos v ON v.PK_Vencimento = x.FK_Vencimento " &
                                      "LEFT JOIN Descontos d ON d.PK_Desconto = x.FK_Desconto WHERE v.FK_Pessoal = @p AND v.FK_Escola = @e AND " & Periodo, P(), E())
                ' Rows(0) expects the Pessoal row to exist; with no row it throws.
                Dim Pessoa = SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(p.Numproc, 0) AS Processo, IFNULL(p.Nome, '') AS Nome, IFNULL(k.Categoria, '') AS Categoria FROM Pessoal p " &
                                   "LEFT JOIN CategoriasProfissionais k ON k.PK_Categoria = p.FK_CategoriaProfissional WHERE p.PK_Pessoal = @p", P()).Rows(0)
                Dim dt As New DataTable("FichaVencimentos")
                For Each c In {"Processo", "Nome", "Categoria", "Mes"}
                    dt.Columns.Add(c, If(c = "Processo", GetType(Integer), GetType(String)))
                Next
                ' The names are ranked by their total Valor over the whole period and the top
                ' eight are kept; for example, totals of 1200, 300 and 50 fill slots 1 to 3 and
                ' leave 4 to 8 with '' as the text. Each name is set as the DefaultValue of its
                ' Texto column, so NewRow copies it into every month. The list is stored on the
                ' source table's ExtendedProperties for the month loop. Items beyond the eighth
                ' get no column, but the totals still include them because they come from
                ' Vencimentos.
                Dim Colunas = Sub(Linhas As DataTable, Prefixo As String)
                                  Dim Nomes = Linhas.Rows.Cast(Of DataRow).GroupBy(Function(r) CStr(r("Nome"))).OrderByDescending(Function(g) g.Sum(Function(r) CDec(r("Valor")))).Select(Function(g) g.Key).Take(8).ToList
                                  For i = 1 To 8
                                      dt.Columns.Add(Prefixo & i, GetType(Decimal))
                                      dt.Columns.Add(Prefixo & i & "Texto", GetType(String)).DefaultValue = If(i <= Nomes.Count, Nomes(i - 1), "")
                                  Next
                                  Linhas.ExtendedProperties("Nomes") = Nomes
                              End Sub
                ' This must run before any NewRow so that the DefaultValue names reach the rows;
                ' the Abono columns come before the Desconto ones.
                Colunas(Abonos, "Abono")
                Colunas(Descontos, "Desconto")
                For Each c In {"TotalAbonos", "TotalDescontos", "Liquido"}
                    dt.Columns.Add(c, GetType(Decimal))
                Next
                For Each m In Meses
                    Dim LinhasDoMes = Vencs.Select("Ano = " & m.Year & " AND Mes = " & m.Month)
                    ' Without SoMesesComVencimento, a month with no salary still gets a row: its
                    ' named slots are 0 (the sum over no rows) and its unused slots stay DBNull.
                    If SoMesesComVencimento AndAlso LinhasDoMes.Length = 0 Then Continue For
                    Dim Linha = dt.NewRow
                    Linha("Processo") = Pessoa("Processo") : Linha("Nome") = Pessoa("Nome") : Linha("Categoria") = Pessoa("Categoria")
                    ' The month name is in pt-PT and proper-cased, so "março" becomes "Março".
                    Linha("Mes") = StrConv(m.ToString("MMMM", New Globalization.CultureInfo("pt-PT")), VbStrConv.ProperCase)
                    For Each par In {Tuple.Create(Abonos, "Abono"), Tuple.Create(Descontos, "Desconto")}
                        Dim Nomes = CType(par.Item1.ExtendedProperties("Nomes"), List(Of String))
                        For i = 1 To Nomes.Count
                            ' Doubling the quotes keeps a name with an apostrophe from breaking
                            ' the filter. Several lines with the same name in a month add
                            ' together.
                            Linha(par.Item2 & i) = par.Item1.Select("Ano = " & m.Year & " AND Mes = " & m.Month & " AND Nome = '" & Nomes(i - 1).Replace("'", "''") & "'").Sum(Function(r) CDec(r("Valor")))
                        Next
                    Next
                    ' Null totals count as 0, and several Vencimentos rows of the same month are
                    ' added together.
                    Linha("TotalAbonos") = LinhasDoMes.Sum(Function(r) If(IsDBNull(r("TotalAbonos")), 0D, CDec(r("TotalAbonos"))))
                    Linha("TotalDescontos") = LinhasDoMes.Sum(Function(r) If(IsDBNull(r("TotalDescontos")), 0D, CDec(r("TotalDescontos"))))
                    Linha("Liquido") = LinhasDoMes.Sum(Function(r) If(IsDBNull(r("TotalReceber")), 0D, CDec(r("TotalReceber"))))
                    dt.Rows.Add(Linha)
                Next
                Tabelas.Add(dt)
            Next
            Return Tabelas
        End Function

    End Class

End Namespace
