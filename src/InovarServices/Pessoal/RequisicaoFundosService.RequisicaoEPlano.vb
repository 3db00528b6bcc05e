Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class RequisicaoFundosService

        ''' <summary>
        ''' Shorthand for VencimentosService.Numero, used below for every money value read from a
        ''' DataRow, so sheet values, request lines and plan lines all reach the DTOs as Double.
        ''' </summary>
        Private Shared Function N(v As Object) As Double
            Return VencimentosService.Numero(v)
        End Function

        ''' <summary>The funding sources of the month's salaries, for the screen's FF combo.</summary>
        Public Function DaListaFFRequisicao(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of Integer)
            ' Joins three sources with UNION: the month's salaries, the month's payroll sheets and
            ' the requests already stored for the month. An FF therefore stays in the combo even
            ' when only a stored request has it. UNION also drops duplicates across the three
            ' selects, so each FF appears once, and ORDER BY 1 sorts the combined single column.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT FonteFinanciamento FROM Vencimentos WHERE FK_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento IS NOT NULL " &
                         "UNION SELECT DISTINCT FonteFinanciamento FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento IS NOT NULL " &
                         "UNION SELECT DISTINCT FF_Requisicao FROM RequisicaoFundos WHERE FK_Escola = @e AND Ano_Requisicao = @a AND Mes_Requisicao = @m ORDER BY 1",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
        End Function

        ''' <summary>The month's funds request of a funding source. When none is stored it is made from the month's
        ''' payroll sheets: one line per sheet rubric, the sheet's values per activity, the previous month's next
        ''' balance as the previous balance. Numero 0 takes the year's next number.</summary>
        Public Function GetRequisicaoFundos(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Numero As Integer, NomeUtilizador As String) As DTORequisicaoFundos
            ' Makes a new parameter array on each call, so each query below gets its own parameter
            ' objects. Where a query needs more parameters, they are appended with ps().Concat.
            Dim ps = Function() New MySqlConnector.MySqlParameter() {SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)}
            ' A request is identified by school, year, month and FF. When a row is found, only its
            ' key and number are read here; its lines are loaded by the shared loop at the end.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM RequisicaoFundos WHERE FK_Escola = @e AND Ano_Requisicao = @a AND Mes_Requisicao = @m AND FF_Requisicao = @ff", ps())
            Dim R As New DTORequisicaoFundos With {.Ano_Requisicao = Ano}
            If dt.Rows.Count > 0 Then
                R.PK_RequisicaoFundos = CInt(dt.Rows(0)("PK_RequisicaoFundos"))
                R.Numero_Requisicao = VencimentosService.Inteiro(dt.Rows(0)("Numero_Requisicao"))
            Else
                ' Numero 0 takes the next free number in the school's year. IFNULL turns an empty
                ' year into 0, so the first request is 1, and a year holding 3 and 5 gets 6. A
                ' stored request keeps its own number and ignores this argument.
                If Numero = 0 Then Numero = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(MAX(Numero_Requisicao), 0) + 1 FROM RequisicaoFundos WHERE FK_Escola = @e AND Ano_Requisicao = @a", ps()).Rows(0)(0))
                R.Numero_Requisicao = Numero
                ' The header is inserted with Valor_Requisicao 0. ActualizaValorRequisicao sets
                ' the real total once all the lines below exist.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos (FK_Escola, Ano_Requisicao, Mes_Requisicao, FF_Requisicao, Numero_Requisicao, Valor_Requisicao) VALUES (@e, @a, @m, @ff, @n, 0)",
                      ps().Concat({SQL.Parameter("n", Numero)}).ToArray)
                ' Reads the new key back as the highest key for the same school, year, month and
                ' FF.
                R.PK_RequisicaoFundos = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_RequisicaoFundos) FROM RequisicaoFundos WHERE FK_Escola = @e AND Ano_Requisicao = @a AND Mes_Requisicao = @m AND FF_Requisicao = @ff", ps()).Rows(0)(0))
                ' Each rubric line of this FF's payroll sheets for the month becomes one request
                ' line, taken in sheet-line order.
                For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT r.* FROM FolhasVencDescrRubricas r JOIN FolhasVencimentos f ON f.PK_FolhaVencimentos = r.FK_FolhaVencimentos " &
                                                "WHERE f.Fk_Escola = @e AND f.Ano = @a AND f.Mes = @m AND f.FonteFinanciamento = @ff ORDER BY r.PK_FolhaVencDescrRubricas", ps()).Rows
                    ' The previous balance is the next balance of the most recent earlier request
                    ' line with the same school, FF and rubric: previous balance plus the eight
                    ' activities minus the sheets' value. Year*12+month turns year and month into
                    ' one comparable number, so January 2024 (24289) comes after December 2023
                    ' (24288), and the search crosses year ends. When there is no earlier line,
                    ' Saldo_Anterior is stored as 0.
                    Dim saldo = SQL.Q(SQL.BdItem.Pessoal, "SELECT l.Saldo_Anterior + l.Valor_Activ190 + l.Valor_Activ191 + l.Valor_Activ192 + l.Valor_Activ197 + l.Valor_Activ198 + l.Valor_Activ199 + l.Valor_Activ957 + l.Valor_Activ519 - l.Valor_Folhas " &
                                          "FROM RequisicaoFundos_Rubricas l JOIN RequisicaoFundos q ON q.PK_RequisicaoFundos = l.FK_RequisicaoFundos WHERE q.FK_Escola = @e AND q.FF_Requisicao = @ff AND l.FK_Rubrica = @r " &
                                          "AND q.Ano_Requisicao * 12 + q.Mes_Requisicao < @a * 12 + @m ORDER BY q.Ano_Requisicao DESC, q.Mes_Requisicao DESC LIMIT 1", ps().Concat({SQL.Parameter("r", x("FK_Rubrica"))}).ToArray)
                    ' Reads one of the sheet line's activity columns as a Double.
                    Dim v = Function(c As String) N(x(c))
                    ' The sum of the eight activity values is stored as Valor_Folhas, so a new
                    ' line requests exactly what its sheet costs. For example, activities of 100
                    ' and 50 give Valor_Folhas 150, and the next balance equals the previous
                    ' balance.
                    Dim total = v("Activ190_Valor") + v("Activ191_Valor") + v("Activ192_Valor") + v("Activ197_Valor") + v("Activ198_Valor") + v("Activ199_Valor") + v("Activ957_Valor") + v("Activ519_Valor")
                    ' The parameters a0…a519 feed the activity columns in the same order as the
                    ' column list. Each line keeps a link to its source sheet line through
                    ' FK_FolhasVencimentosDescricaoRubricas.
                    SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos_Rubricas (FK_RequisicaoFundos, FK_Rubrica, Sigla_Rubrica, FK_FolhasVencimentosDescricaoRubricas, Valor_Activ190, Valor_Activ191, Valor_Activ192, " &
                          "Valor_Activ197, Valor_Activ198, Valor_Activ199, Valor_Activ957, Valor_Activ519, Valor_Folhas, Saldo_Anterior) VALUES (@q, @r, @s, @fr, @a0, @a1, @a2, @a7, @a8, @a9, @a57, @a519, @vf, @sa)",
                          SQL.Parameter("q", R.PK_RequisicaoFundos), SQL.Parameter("r", x("FK_Rubrica")), SQL.Parameter("s", x("Sigla_Rubrica")), SQL.Parameter("fr", x("PK_FolhaVencDescrRubricas")),
                          SQL.Parameter("a0", v("Activ190_Valor")), SQL.Parameter("a1", v("Activ191_Valor")), SQL.Parameter("a2", v("Activ192_Valor")), SQL.Parameter("a7", v("Activ197_Valor")),
                          SQL.Parameter("a8", v("Activ198_Valor")), SQL.Parameter("a9", v("Activ199_Valor")), SQL.Parameter("a57", v("Activ957_Valor")), SQL.Parameter("a519", v("Activ519_Valor")),
                          SQL.Parameter("vf", total), SQL.Parameter("sa", If(saldo.Rows.Count = 0, 0, N(saldo.Rows(0)(0)))))
                Next
                ' Runs only after every line is inserted, so the header total covers them all. The
                ' "Criada" log then uses the call's own school, year, month and FF, without
                ' reading the request back.
                ActualizaValorRequisicao(R.PK_RequisicaoFundos)
                RegistaLog(IDEscola, Ano, Mes, FF, "Criada", NomeUtilizador)
            End If
            ' Both the found and the newly created request end here, so the lines returned are
            ' always the stored ones. The LEFT JOIN keeps lines whose rubric is missing from
            ' TabelaRubrica; their description comes from a NULL, and their teacher and
            ' retroactive flags are False.
            For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT l.*, t.Designacao, t.Docente, t.Retroactivo FROM RequisicaoFundos_Rubricas l LEFT JOIN TabelaRubrica t ON t.Pk_TabelaRubrica = l.FK_Rubrica " &
                                            "WHERE l.FK_RequisicaoFundos = @q ORDER BY l.PK_RequisicaoFundos_Rubrica", SQL.Parameter("q", R.PK_RequisicaoFundos)).Rows
                Dim L As New DTORequisicaoFundosRubrica With {.PK_RequisicaoFundos_Rubrica = CInt(x("PK_RequisicaoFundos_Rubrica")), .FK_Rubrica = VencimentosService.Inteiro(x("FK_Rubrica")),
                    .FK_FolhasVencimentosDescricaoRubricas = VencimentosService.Inteiro(x("FK_FolhasVencimentosDescricaoRubricas")), .Sigla_Rubrica = VencimentosService.Texto(x("Sigla_Rubrica")),
                    .Descricao_Rubrica = VencimentosService.Texto(x("Designacao")), .Rubrica_Docente = Not IsDBNull(x("Docente")) AndAlso CBool(x("Docente")),
                    .Rubrica_Retroactivo = Not IsDBNull(x("Retroactivo")) AndAlso CBool(x("Retroactivo")),
                    .Valor_Activ190 = N(x("Valor_Activ190")), .Valor_Activ191 = N(x("Valor_Activ191")), .Valor_Activ192 = N(x("Valor_Activ192")), .Valor_Activ197 = N(x("Valor_Activ197")),
                    .Valor_Activ198 = N(x("Valor_Activ198")), .Valor_Activ199 = N(x("Valor_Activ199")), .Valor_Activ957 = N(x("Valor_Activ957")), .Valor_Activ519 = N(x("Valor_Activ519")),
                    .Valor_Folhas = N(x("Valor_Folhas")), .Saldo_Anterior = N(x("Saldo_Anterior")),
                    .Data_Pagamento = If(IsDBNull(x("Data_Pagamento")), "", CDate(x("Data_Pagamento")).ToString("dd-MM-yyyy"))}
                ' Valor_Total is computed in memory and never stored. It is the line's requested
                ' amount, without the sheets' value.
                L.Valor_Total = L.Valor_Activ190 + L.Valor_Activ191 + L.Valor_Activ192 + L.Valor_Activ197 + L.Valor_Activ198 + L.Valor_Activ199 + L.Valor_Activ957 + L.Valor_Activ519
                ' Next balance = previous + requested − sheets, rounded to 2 places. For example,
                ' 20 + 150 − 140 gives 30.
                L.Saldo_Seguinte = GLOBAL_.UtilService.Arredonda(L.Saldo_Anterior + L.Valor_Total - L.Valor_Folhas, 2)
                R.ReqFundos_Rubricas.Add(L)
            Next
            Return R
        End Function

        ''' <summary>
        ''' Recomputes the header's Valor_Requisicao as the sum of its lines' eight activities;
        ''' Valor_Folhas and balances are not included. IFNULL gives 0 once the last line is
        ''' deleted. Every line insert, update or delete in this class calls it afterwards, keeping
        ''' the header equal to its lines. That total is the value the month's FF query filters on
        ''' with Valor_Requisicao &gt; 0.
        ''' </summary>
        Private Sub ActualizaValorRequisicao(PK As Integer)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE RequisicaoFundos SET Valor_Requisicao = (SELECT IFNULL(SUM(Valor_Activ190 + Valor_Activ191 + Valor_Activ192 + Valor_Activ197 + Valor_Activ198 + Valor_Activ199 + Valor_Activ957 + Valor_Activ519), 0) " &
                  "FROM RequisicaoFundos_Rubricas WHERE FK_RequisicaoFundos = @q) WHERE PK_RequisicaoFundos = @q", SQL.Parameter("q", PK))
        End Sub

        ''' <summary>
        ''' Writes one log row stamped by the database's NOW(), with an empty IP. A Nothing user
        ''' name is stored as "".
        ''' </summary>
        Private Sub RegistaLog(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Tipo As String, NomeUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos_Log (FK_Escola, Ano, Mes, FF, Tipo_Log, Data_Log, Nome_Utilizador, Endereco_IP) VALUES (@e, @a, @m, @ff, @t, NOW(), @u, '')",
                  SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("t", Tipo), SQL.Parameter("u", If(NomeUtilizador, "")))
        End Sub

        ''' <summary>
        ''' Takes the school, year, month and FF from the request row itself, so callers that hold
        ''' only the key can log. When the key has no row, nothing is logged.
        ''' </summary>
        Private Sub RegistaLogRequisicao(PK As Integer, Tipo As String, NomeUtilizador As String)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_Escola, Ano_Requisicao, Mes_Requisicao, FF_Requisicao FROM RequisicaoFundos WHERE PK_RequisicaoFundos = @q", SQL.Parameter("q", PK))
            If dt.Rows.Count > 0 Then RegistaLog(VencimentosService.Inteiro(dt.Rows(0)(0)), VencimentosService.Inteiro(dt.Rows(0)(1)), VencimentosService.Inteiro(dt.Rows(0)(2)), VencimentosService.Inteiro(dt.Rows(0)(3)), Tipo, NomeUtilizador)
        End Sub

        ''' <summary>Deletes a funds request with its lines, attachment and summary.</summary>
        Public Sub ApagaRequisicaoFundos(PK_RequisicaoFundos As Integer, NomeUtilizador As String)
            RegistaLogRequisicao(PK_RequisicaoFundos, "Apagada", NomeUtilizador)
            ' The lines, attachment and summary are removed before the header, so no child row is
            ' left pointing at a deleted request.
            For Each t In {"RequisicaoFundos_Rubricas", "RequisicaoFundos_Anexo", "RequisicaoFundos_Resumo"}
                SQL.X(SQL.BdItem.Pessoal, "DELETE FROM " & t & " WHERE FK_RequisicaoFundos = @q", SQL.Parameter("q", PK_RequisicaoFundos))
            Next
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RequisicaoFundos WHERE PK_RequisicaoFundos = @q", SQL.Parameter("q", PK_RequisicaoFundos))
        End Sub

        ''' <summary>Saves a line's values per activity (and its sheets' value and previous balance); returns its key.</summary>
        Public Function SaveLinhaRequisicaoFundos(L As DTORequisicaoFundosRubrica, LogUtilizador As String) As Integer
            ' Updates only the values and balance of the line with this key; its rubric and
            ' payment date are left as stored.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE RequisicaoFundos_Rubricas SET Valor_Activ190 = @a0, Valor_Activ191 = @a1, Valor_Activ192 = @a2, Valor_Activ197 = @a7, Valor_Activ198 = @a8, Valor_Activ199 = @a9, " &
                  "Valor_Activ957 = @a57, Valor_Activ519 = @a519, Valor_Folhas = @vf, Saldo_Anterior = @sa WHERE PK_RequisicaoFundos_Rubrica = @pk",
                  SQL.Parameter("a0", L.Valor_Activ190), SQL.Parameter("a1", L.Valor_Activ191), SQL.Parameter("a2", L.Valor_Activ192), SQL.Parameter("a7", L.Valor_Activ197), SQL.Parameter("a8", L.Valor_Activ198),
                  SQL.Parameter("a9", L.Valor_Activ199), SQL.Parameter("a57", L.Valor_Activ957), SQL.Parameter("a519", L.Valor_Activ519), SQL.Parameter("vf", L.Valor_Folhas), SQL.Parameter("sa", L.Saldo_Anterior),
                  SQL.Parameter("pk", L.PK_RequisicaoFundos_Rubrica))
            ' Finds the line's request so its header total can follow the new values. When the
            ' line key has no row, no total is touched and the key is still returned.
            Dim q = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_RequisicaoFundos FROM RequisicaoFundos_Rubricas WHERE PK_RequisicaoFundos_Rubrica = @pk", SQL.Parameter("pk", L.PK_RequisicaoFundos_Rubrica))
            If q.Rows.Count > 0 Then ActualizaValorRequisicao(CInt(q.Rows(0)(0)))
            Return L.PK_RequisicaoFundos_Rubrica
        End Function

        ''' <summary>Inserts (PK 0) or updates a line of a funds request; returns its key.</summary>
        Public Function ActualizaRegistoReqFundosRubrica(PK As Integer, PK_RequisicaoFundos As Integer, FK_Rubrica As Integer, Sigla As String, V190 As Double, V191 As Double, V192 As Double, V197 As Double,
                                                         V198 As Double, V199 As Double, V957 As Double, V519 As Double, DataPagamento As String, NomeUtilizador As String, LogUtilizador As String) As Integer
            ' One parameter array serves both the insert and the update. The payment date becomes
            ' a Date when IsDate accepts the text, parsed by CDate with the current culture.
            ' Otherwise, including on "", it is stored as NULL.
            Dim ps = {SQL.Parameter("q", PK_RequisicaoFundos), SQL.Parameter("r", FK_Rubrica), SQL.Parameter("s", Sigla), SQL.Parameter("a0", V190), SQL.Parameter("a1", V191), SQL.Parameter("a2", V192),
                      SQL.Parameter("a7", V197), SQL.Parameter("a8", V198), SQL.Parameter("a9", V199), SQL.Parameter("a57", V957), SQL.Parameter("a519", V519),
                      SQL.Parameter("d", If(IsDate(DataPagamento), CObj(CDate(DataPagamento)), DBNull.Value)), SQL.Parameter("pk", PK)}
            If PK = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos_Rubricas (FK_RequisicaoFundos, FK_Rubrica, Sigla_Rubrica, Valor_Activ190, Valor_Activ191, Valor_Activ192, Valor_Activ197, Valor_Activ198, Valor_Activ199, " &
                      "Valor_Activ957, Valor_Activ519, Data_Pagamento) VALUES (@q, @r, @s, @a0, @a1, @a2, @a7, @a8, @a9, @a57, @a519, @d)", ps)
                ' Reads the new key back as the highest line key of the request.
                PK = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_RequisicaoFundos_Rubrica) FROM RequisicaoFundos_Rubricas WHERE FK_RequisicaoFundos = @q", SQL.Parameter("q", PK_RequisicaoFundos)).Rows(0)(0))
            Else
                ' The update also matches the request key, so a line key belonging to another
                ' request changes nothing.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE RequisicaoFundos_Rubricas SET FK_Rubrica = @r, Sigla_Rubrica = @s, Valor_Activ190 = @a0, Valor_Activ191 = @a1, Valor_Activ192 = @a2, Valor_Activ197 = @a7, " &
                      "Valor_Activ198 = @a8, Valor_Activ199 = @a9, Valor_Activ957 = @a57, Valor_Activ519 = @a519, Data_Pagamento = @d WHERE PK_RequisicaoFundos_Rubrica = @pk AND FK_RequisicaoFundos = @q", ps)
            End If
            ' Runs after either path, so the header total and the "Alterada" log follow every
            ' insert and update.
            ActualizaValorRequisicao(PK_RequisicaoFundos)
            RegistaLogRequisicao(PK_RequisicaoFundos, "Alterada", NomeUtilizador)
            Return PK
        End Function

        ''' <summary>Deletes a line of a funds request.</summary>
        Public Sub ApagaLinhaRequisicaoFundos(PK_RequisicaoFundos As Integer, PK As Integer, NomeUtilizador As String)
            ' Deletes by line key alone. The total is then recomputed for the request key the
            ' caller passes.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RequisicaoFundos_Rubricas WHERE PK_RequisicaoFundos_Rubrica = @pk", SQL.Parameter("pk", PK))
            ActualizaValorRequisicao(PK_RequisicaoFundos)
            RegistaLogRequisicao(PK_RequisicaoFundos, "Alterada", NomeUtilizador)
        End Sub

        ''' <summary>True when the request's summary has a payment (a line with a payment date).</summary>
        Public Function CheckRequisicaoFundosResumoTemPagamentos(PK_RequisicaoFundos As Integer) As Boolean
            ' The count of summary rows with a payment date; any one row is enough.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM RequisicaoFundos_Resumo WHERE FK_RequisicaoFundos = @q AND Data_Pagamento IS NOT NULL", SQL.Parameter("q", PK_RequisicaoFundos)).Rows(0)(0)) > 0
        End Function

        ''' <summary>True when the signed document is attached to the request.</summary>
        Public Function CheckRequisicaoFundosTemAnexo(PK_RequisicaoFundos As Integer) As Boolean
            ' Checks that at least one attachment row exists for the request.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM RequisicaoFundos_Anexo WHERE FK_RequisicaoFundos = @q", SQL.Parameter("q", PK_RequisicaoFundos)).Rows(0)(0)) > 0
        End Function

        ''' <summary>The month's funds application plan of a funding source, made when none is stored: one line per
        ''' rubric of the month's request, the month's charges being the request's sheets, and the amounts requested and
        ''' spent in the year up to this month.</summary>
        Public Function GetPlanoAplicacaoVerbas(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As DTOPlanoAplicacaoVerbas
            ' Builds a new parameter array per query, as in GetRequisicaoFundos.
            Dim ps = Function() New MySqlConnector.MySqlParameter() {SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)}
            ' A plan is identified by school, year, month and FF. A stored plan is returned with
            ' its lines as saved, never rebuilt.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_PlanoAplicacaoVerbas FROM PlanoAplicacaoVerbas WHERE FK_Escola = @e AND Ano = @a AND Mes = @m AND FF = @ff", ps())
            Dim P As New DTOPlanoAplicacaoVerbas
            If dt.Rows.Count > 0 Then
                P.PK_PlanoAplicacaoVerbas = CInt(dt.Rows(0)(0))
            Else
                ' The plan header is inserted and its key read back as the highest key for the
                ' same four values. Its lines are then built by one INSERT…SELECT.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PlanoAplicacaoVerbas (FK_Escola, Ano, Mes, FF) VALUES (@e, @a, @m, @ff)", ps())
                P.PK_PlanoAplicacaoVerbas = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_PlanoAplicacaoVerbas) FROM PlanoAplicacaoVerbas WHERE FK_Escola = @e AND Ano = @a AND Mes = @m AND FF = @ff", ps()).Rows(0)(0))
                ' Groups the FF's request lines from January to this month by rubric. Encargos_Mes
                ' sums only this month's Valor_Folhas. Requisitado_Acumulado sums the activities,
                ' and Dispendido_Acumulado sums all Valor_Folhas. The HAVING clause counts this
                ' month's lines, since MySQL's comparison gives 1 or 0, and keeps only rubrics in
                ' this month's request. For a March plan with January (requested 100, sheets 90)
                ' and March (120, 110), the result is 110, 220 and 200. With no request in the
                ' month, the plan is stored with no lines.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PlanoAplicacaoVerbas_Rubricas (FK_PlanoAplicacaoVerbas, FK_Rubrica, Sigla_Rubrica, Encargos_Mes, Requisitado_Acumulado, Dispendido_Acumulado) " &
                      "SELECT @p, l.FK_Rubrica, MAX(l.Sigla_Rubrica), SUM(IF(q.Mes_Requisicao = @m, l.Valor_Folhas, 0)), " &
                      "SUM(l.Valor_Activ190 + l.Valor_Activ191 + l.Valor_Activ192 + l.Valor_Activ197 + l.Valor_Activ198 + l.Valor_Activ199 + l.Valor_Activ957 + l.Valor_Activ519), SUM(l.Valor_Folhas) " &
                      "FROM RequisicaoFundos_Rubricas l JOIN RequisicaoFundos q ON q.PK_RequisicaoFundos = l.FK_RequisicaoFundos " &
                      "WHERE q.FK_Escola = @e AND q.Ano_Requisicao = @a AND q.Mes_Requisicao <= @m AND q.FF_Requisicao = @ff GROUP BY l.FK_Rubrica " &
                      "HAVING SUM(q.Mes_Requisicao = @m) > 0", ps().Concat({SQL.Parameter("p", P.PK_PlanoAplicacaoVerbas)}).ToArray)
            End If
            ' Loads the stored lines for both paths. The LEFT JOIN keeps lines whose rubric is not
            ' in TabelaRubrica, with their flags False.
            For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT l.*, t.Designacao, t.Docente, t.Retroactivo FROM PlanoAplicacaoVerbas_Rubricas l LEFT JOIN TabelaRubrica t ON t.Pk_TabelaRubrica = l.FK_Rubrica " &
                                            "WHERE l.FK_PlanoAplicacaoVerbas = @p ORDER BY l.PK_PlanoAplicacaoVerbasRubrica", SQL.Parameter("p", P.PK_PlanoAplicacaoVerbas)).Rows
                P.PlanoAplicacao_Rubricas.Add(New DTOPlanoAplicacaoVerbasRubrica With {.PK_PlanoAplicacaoVerbasRubrica = CInt(x("PK_PlanoAplicacaoVerbasRubrica")), .FK_Rubrica = VencimentosService.Inteiro(x("FK_Rubrica")),
                    .Sigla_Rubrica = VencimentosService.Texto(x("Sigla_Rubrica")), .Descricao_Rubrica = VencimentosService.Texto(x("Designacao")),
                    .Rubrica_Docente = Not IsDBNull(x("Docente")) AndAlso CBool(x("Docente")), .Rubrica_Retroactivo = Not IsDBNull(x("Retroactivo")) AndAlso CBool(x("Retroactivo")),
                    .Encargos_Mes = N(x("Encargos_Mes")), .Requisitado_Acumulado = N(x("Requisitado_Acumulado")), .Dispendido_Acumulado = N(x("Dispendido_Acumulado"))})
            Next
            Return P
        End Function

        ''' <summary>
        ''' Deletes the lines before the header. With the plan gone, the next
        ''' GetPlanoAplicacaoVerbas for that month and FF builds it again from the requests.
        ''' </summary>
        Public Sub ApagaPlanoAplicacaoVerbas(PK_PlanoAplicacaoVerbas As Integer, NomeUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PlanoAplicacaoVerbas_Rubricas WHERE FK_PlanoAplicacaoVerbas = @p", SQL.Parameter("p", PK_PlanoAplicacaoVerbas))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PlanoAplicacaoVerbas WHERE PK_PlanoAplicacaoVerbas = @p", SQL.Parameter("p", PK_PlanoAplicacaoVerbas))
        End Sub

        ''' <summary>Inserts (PK 0) or updates a line of a funds application plan; returns its key.</summary>
        Public Function ActualizaRegistoAplicacaoVerbasRubrica(PK As Integer, PK_Plano As Integer, FK_Rubrica As Integer, Sigla As String, ReqAcumulado As Double, DispAcumulado As Double, EncargosMes As Double,
                                                               NomeUtilizador As String, LogUtilizador As String) As Integer
            ' One array serves both paths. The pk parameter is only referenced by the update.
            Dim ps = {SQL.Parameter("p", PK_Plano), SQL.Parameter("r", FK_Rubrica), SQL.Parameter("s", Sigla), SQL.Parameter("ra", ReqAcumulado), SQL.Parameter("da", DispAcumulado), SQL.Parameter("em", EncargosMes), SQL.Parameter("pk", PK)}
            ' A key of 0 inserts and returns the new line's key, read back as the highest of the
            ' plan. Plan lines have no header total to recompute.
            If PK = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PlanoAplicacaoVerbas_Rubricas (FK_PlanoAplicacaoVerbas, FK_Rubrica, Sigla_Rubrica, Requisitado_Acumulado, Dispendido_Acumulado, Encargos_Mes) VALUES (@p, @r, @s, @ra, @da, @em)", ps)
                Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_PlanoAplicacaoVerbasRubrica) FROM PlanoAplicacaoVerbas_Rubricas WHERE FK_PlanoAplicacaoVerbas = @p", SQL.Parameter("p", PK_Plano)).Rows(0)(0))
            End If
            ' The update also matches the plan key, so a line of another plan is left untouched.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE PlanoAplicacaoVerbas_Rubricas SET FK_Rubrica = @r, Sigla_Rubrica = @s, Requisitado_Acumulado = @ra, Dispendido_Acumulado = @da, Encargos_Mes = @em " &
                  "WHERE PK_PlanoAplicacaoVerbasRubrica = @pk AND FK_PlanoAplicacaoVerbas = @p", ps)
            Return PK
        End Function

        ''' <summary>Saves the observations written on a funds request.</summary>
        Public Sub GravaObservacoesRequisicao(PK_RequisicaoFundos As Integer, Observacoes As String)
            ' Overwrites the request's observations. A NULL here makes GetObservacoesRequisicao
            ' return "".
            SQL.X(SQL.BdItem.Pessoal, "UPDATE RequisicaoFundos SET Observacoes = @o WHERE PK_RequisicaoFundos = @q", SQL.Parameter("o", Observacoes), SQL.Parameter("q", PK_RequisicaoFundos))
        End Sub

        ''' <summary>The summary of a funds request: its payments (key, legend, value, payment date).</summary>
        Public Function GetRequisicaoFundosResumo(PK_RequisicaoFundos As Integer) As DataTable
            ' Rows come in key order. Data_Pagamento stays as stored, possibly NULL.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_RequisicaoFundos_Resumo, Legenda, Valor, Data_Pagamento FROM RequisicaoFundos_Resumo WHERE FK_RequisicaoFundos = @q ORDER BY PK_RequisicaoFundos_Resumo", SQL.Parameter("q", PK_RequisicaoFundos))
        End Function

        Public Sub UpdateRequisicaoFundosResumoValor(PK As Integer, Valor As Double, LogUtilizador As String)
            ' Changes only the value of one summary row. Its legend and payment date are kept.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE RequisicaoFundos_Resumo SET Valor = @v WHERE PK_RequisicaoFundos_Resumo = @pk", SQL.Parameter("v", Valor), SQL.Parameter("pk", PK))
        End Sub

        ''' <summary>The signed document attached to a funds request: (name, bytes), Nothing when none.</summary>
        Public Function GetAnexo(PK_RequisicaoFundos As Integer) As Tuple(Of String, Byte())
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome_Ficheiro, Ficheiro FROM RequisicaoFundos_Anexo WHERE FK_RequisicaoFundos = @q", SQL.Parameter("q", PK_RequisicaoFundos))
            ' Nothing means no attachment. Only the first row is read.
            If dt.Rows.Count = 0 Then Return Nothing
            ' DirectCast requires the Ficheiro column to come back as a Byte array.
            Return Tuple.Create(CStr(dt.Rows(0)(0)), DirectCast(dt.Rows(0)(1), Byte()))
        End Function

        Public Sub GravaAnexo(PK_RequisicaoFundos As Integer, Nome As String, Ficheiro As Byte())
            ' Deleting first makes this a replace, so saving twice leaves one attachment, not two.
            ApagaAnexo(PK_RequisicaoFundos)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos_Anexo (FK_RequisicaoFundos, Nome_Ficheiro, Ficheiro) VALUES (@q, @n, @f)", SQL.Parameter("q", PK_RequisicaoFundos), SQL.Parameter("n", Nome), SQL.Parameter("f", Ficheiro))
        End Sub

        Public Sub ApagaAnexo(PK_RequisicaoFundos As Integer)
            ' Removes every attachment row of the request.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RequisicaoFundos_Anexo WHERE FK_RequisicaoFundos = @q", SQL.Parameter("q", PK_RequisicaoFundos))
        End Sub

        ''' <summary>The rubrics a new line of a funds request can take: the rubric table.</summary>
        Public Function DaListaRubricasRequisicao() As List(Of DTORubricasDescontos)
            ' Lists the whole rubric table by economic classification. Each item receives the
            ' rubric key, the teacher flag, the classification and the designation. Every other
            ' constructor argument is a fixed 0, False or "".
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica, Docente, ClassificacaoEconomica, Designacao FROM TabelaRubrica ORDER BY ClassificacaoEconomica").Rows.Cast(Of DataRow).Select(
                Function(r) New DTORubricasDescontos(0, CInt(r(0)), Not IsDBNull(r(1)) AndAlso CBool(r(1)), VencimentosService.Texto(r(2)), VencimentosService.Texto(r(3)), "",
                                                     0, False, False, False, False, False, "", "", "", "", "", False, 0, False, 0)).ToList
        End Function

    End Class

End Namespace
