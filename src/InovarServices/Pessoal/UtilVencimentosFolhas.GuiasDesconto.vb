Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>The deduction slips (guias) of the payroll months (GuiasDescontoVencimento of the Pessoal database).</summary>
    Partial Public Class UtilVencimentosFolhas

        ''' <summary>True when another slip of the school's year has the number (the numbers run across the funding sources, as the automatic slips take them).</summary>
        Public Function VerificaNumeroGuiaJaExiste(PKGuia As Integer, IDEscola As Integer, Ano As Integer, FonteFinanc As Integer, Numero As Integer) As Boolean
            ' Leaving out the slip's own key means a saved slip is not counted against itself when
            ' it keeps its number.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM GuiasDescontoVencimento WHERE Fk_Escola = @escola AND Ano = @ano AND NumeroGuia = @numero AND PK_GuiaDescontoVencimento <> @pk",
                                SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("numero", Numero), SQL.Parameter("pk", PKGuia)).Rows(0)(0)) > 0
        End Function

        ''' <summary>The number the next slip of the school's year takes, whatever its funding source (the highest so far plus one; 1 for the first).</summary>
        Public Function DaUltimoNumeroGuia(IDEscola As Integer, Ano As Integer, FonteFinanc As Integer) As Integer
            ' COALESCE turns the null MAX of a year with no slips into 0, so the first number is
            ' 1. If the highest number is 17, the result is 18. The month is not filtered either.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(MAX(NumeroGuia), 0) + 1 FROM GuiasDescontoVencimento WHERE Fk_Escola = @escola AND Ano = @ano",
                                SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano)).Rows(0)(0))
        End Function

        ''' <summary>Saves a slip of the month and funding source (a new one gets its key).</summary>
        Public Sub GravaGuiaDescontoVencimento(IDEscola As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer, Guia As DTOGuiaDescontoVencimento, Utilizador As String, LogUtilizadorIP As String)
            ' The UPDATE does not use the escola, ano, mes and ff parameters, so saving an
            ' existing slip never changes its school, month or funding source. Both dates go
            ' through DataOuNada, so text that is not in dd-MM-yyyy form is not saved as a date.
            Dim ps = {SQL.Parameter("pk", Guia.PK_GuiaDescontoVencimento), SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc),
                      SQL.Parameter("desconto", Guia.FK_Desconto), SQL.Parameter("numero", Guia.Numero_Guia), SQL.Parameter("descricao", Guia.Descricao_Guia),
                      SQL.Parameter("data", DataOuNada(Guia.Data_Guia)), SQL.Parameter("pagamento", DataOuNada(Guia.Data_Pagamento)), SQL.Parameter("valor", Guia.Valor_Guia),
                      SQL.Parameter("pessoaldesconto", Guia._FKPessoalDesconto), SQL.Parameter("tiporend", Guia._TipoRendimentoIRS), SQL.Parameter("user", Utilizador),
                      SQL.Parameter("d111", Guia._FF111ValorD), SQL.Parameter("nd111", Guia._FF111ValorND), SQL.Parameter("d123", Guia._FF123ValorD), SQL.Parameter("nd123", Guia._FF123ValorND),
                      SQL.Parameter("d242", Guia._FF242ValorD), SQL.Parameter("nd242", Guia._FF242ValorND)}
            ' A key above 0 means the slip exists and is updated; 0 or a negative key inserts a
            ' new one.
            If Guia.PK_GuiaDescontoVencimento > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE GuiasDescontoVencimento SET FK_Desconto = @desconto, NumeroGuia = @numero, Descricao = @descricao, DataGuia = @data, DataPagamento = @pagamento, " &
                      "Valor = @valor, FK_PessoalDesconto = @pessoaldesconto, TipoRendimentoIRS = @tiporend, Utilizador = @user, FF111ValorD = @d111, FF111ValorND = @nd111, FF123ValorD = @d123, " &
                      "FF123ValorND = @nd123, FF242ValorD = @d242, FF242ValorND = @nd242 WHERE PK_GuiaDescontoVencimento = @pk", ps)
            Else
                ' The insert and SELECT LAST_INSERT_ID() run in one command, so the key read back
                ' is the one MySQL assigned to this insert on the same connection. Writing it into
                ' the DTO lets the caller's object carry the new key.
                Guia.PK_GuiaDescontoVencimento = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO GuiasDescontoVencimento (Fk_Escola, Ano, Mes, FonteFinanciamento, FK_Desconto, NumeroGuia, Descricao, DataGuia, DataPagamento, " &
                      "Valor, FK_PessoalDesconto, TipoRendimentoIRS, Utilizador, FF111ValorD, FF111ValorND, FF123ValorD, FF123ValorND, FF242ValorD, FF242ValorND) VALUES (@escola, @ano, @mes, @ff, @desconto, @numero, " &
                      "@descricao, @data, @pagamento, @valor, @pessoaldesconto, @tiporend, @user, @d111, @nd111, @d123, @nd123, @d242, @nd242); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
            End If
        End Sub

        ''' <summary>Deletes a slip.</summary>
        Public Sub ApagaGuiaDescontoVencimento(PKGuia As Integer, Utilizador As String, LogUtilizadorIP As String)
            ' The key alone identifies the row; a key with no slip deletes nothing.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GuiasDescontoVencimento WHERE PK_GuiaDescontoVencimento = @pk", SQL.Parameter("pk", PKGuia))
        End Sub

        ''' <summary>The slips of a month and funding source (of every source with TodasFontes), by number, with their deduction.</summary>
        Public Function DaGuiasDescontosVencimentos(IDEscola As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer, Optional TodasFontes As Boolean = False) As List(Of DTOGuiaDescontoVencimento)
            ' When @todas is true, the funding-source condition holds for every row, so the
            ' month's slips of all sources come back.
            Return Guias("g.Fk_Escola = @escola AND g.Ano = @ano AND g.Mes = @mes AND (g.FonteFinanciamento = @ff OR @todas)", SQL.Parameter("todas", TodasFontes),
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
        End Function

        ''' <summary>
        ''' Shared reader for slips. Filtro is pasted into the WHERE clause as is, so it must use
        ''' the aliases g and d and name only parameters passed in ps. The LEFT JOIN keeps slips
        ''' whose deduction row is missing.
        ''' </summary>
        Friend Shared Function Guias(Filtro As String, ParamArray ps As MySqlConnector.MySqlParameter()) As List(Of DTOGuiaDescontoVencimento)
            ' Registo_Manual is true for any slip whose Utilizador is not "AUTOMATICA", the user
            ' name under which CriaGuiasDescontoVencimentosAutomaticas saves. Each source's total
            ' is D plus ND; for example, FF111ValorD of 120.40 and FF111ValorND of 80.10 give
            ' FF111Valor 200.50.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT g.*, d.Desconto, d.Tipo, d.Email FROM GuiasDescontoVencimento g LEFT JOIN Descontos d ON d.PK_Desconto = g.FK_Desconto WHERE " & Filtro & " ORDER BY g.NumeroGuia", ps) _
                .Rows.Cast(Of DataRow)().Select(Function(r) New DTOGuiaDescontoVencimento With {.PK_GuiaDescontoVencimento = CInt(r("PK_GuiaDescontoVencimento")), .FK_Desconto = VencimentosService.Inteiro(r("FK_Desconto")),
                    .Tipo_Desconto = VencimentosService.Inteiro(r("Tipo")), .Abreviatura = VencimentosService.Texto(r("Desconto")), .Numero_Guia = VencimentosService.Inteiro(r("NumeroGuia")),
                    .Descricao_Guia = VencimentosService.Texto(r("Descricao")), .Data_Guia = DataTexto(r("DataGuia")), .Data_Pagamento = DataTexto(r("DataPagamento")), .Valor_Guia = VencimentosService.Numero(r("Valor")),
                    ._FKPessoalDesconto = VencimentosService.Inteiro(r("FK_PessoalDesconto")), ._TipoRendimentoIRS = VencimentosService.Texto(r("TipoRendimentoIRS")), .Registo_Manual = VencimentosService.Texto(r("Utilizador")) <> "AUTOMATICA", ._EmailEntidadeGuia = VencimentosService.Texto(r("Email")),
                    ._FF111ValorD = CDbl(r("FF111ValorD")), ._FF111ValorND = CDbl(r("FF111ValorND")), ._FF111Valor = CDbl(r("FF111ValorD") + r("FF111ValorND")),
                    ._FF123ValorD = CDbl(r("FF123ValorD")), ._FF123ValorND = CDbl(r("FF123ValorND")), ._FF123Valor = CDbl(r("FF123ValorD") + r("FF123ValorND")),
                    ._FF242ValorD = CDbl(r("FF242ValorD")), ._FF242ValorND = CDbl(r("FF242ValorND")), ._FF242Valor = CDbl(r("FF242ValorD") + r("FF242ValorND"))}).ToList()
        End Function

        ''' <summary>
        ''' Creates the month's slips automatically: for each funding source, one slip per deduction
        ''' the month's saved salaries have, worth their sum, numbered from the given number on.
        ''' </summary>
        Public Sub CriaGuiasDescontoVencimentosAutomaticas(IDEscola As Integer, Ano As Integer, Mes As Integer, FontesFinanc As List(Of Integer), DataGuia As Date, NumeroInicial As Integer, LogUtilizadorIP As String)
            ' Numbers run on across all sources in list order. Starting at 5, with two deductions
            ' in the first source and three in the second, the slips get 5 and 6, then 7 to 9.
            Dim numero = NumeroInicial
            For Each ff In FontesFinanc
                ' One row per deduction of the source's month salaries, with its description,
                ' total and teachers' share (staff with Docente 'S'). HAVING drops deductions that
                ' sum to zero, so no zero slip is made. The LEFT JOIN keeps salaries with no
                ' Pessoal row, and these count as non-teachers because the IF then yields 0.
                For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT vd.FK_Desconto, d.Descricao, SUM(vd.Valor) AS Total, SUM(IF(p.Docente = 'S', vd.Valor, 0)) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                                               "JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto LEFT JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @escola AND v.Ano = @ano AND v.Mes = @mes AND v.FonteFinanciamento = @ff " &
                                               "GROUP BY vd.FK_Desconto, d.Descricao HAVING SUM(vd.Valor) <> 0 ORDER BY vd.FK_Desconto",
                                               SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", ff)).Rows
                    ' The slip's value is the total rounded to two places, and ND below is taken
                    ' from that rounded value, so D and ND add up to it. For example, a total of
                    ' 500.004 with a teachers' share of 320.456 gives 500.00, D 320.46 and ND
                    ' 179.54.
                    Dim Guia As New DTOGuiaDescontoVencimento With {.FK_Desconto = CInt(r(0)), .Descricao_Guia = VencimentosService.Texto(r(1)),
                        .Numero_Guia = numero, .Data_Guia = DataGuia.ToString("dd-MM-yyyy"), .Valor_Guia = UtilService.Arredonda(VencimentosService.Numero(r(2)), 2)}
                    ' The slip's amount under its funding source, split between teachers (D) and the other staff (ND), as JGuias checks it.
                    Dim D = UtilService.Arredonda(VencimentosService.Numero(r(3)), 2), ND = UtilService.Arredonda(Guia.Valor_Guia - D, 2)
                    ' The source is compared as text with the codes FFService gives for the year
                    ' (and, for 123, the month). A source that matches neither code has its split
                    ' stored in the 242 fields.
                    If CStr(ff) = FFService.GetFF_111(Ano, "") Then
                        Guia._FF111ValorD = D : Guia._FF111ValorND = ND
                    ElseIf CStr(ff) = FFService.GetFF_123(Ano, Mes, "") Then
                        Guia._FF123ValorD = D : Guia._FF123ValorND = ND
                    Else
                        Guia._FF242ValorD = D : Guia._FF242ValorND = ND
                    End If
                    ' Saving under the user "AUTOMATICA" is how Guias later flags these slips as
                    ' not manual.
                    GravaGuiaDescontoVencimento(IDEscola, Ano, Mes, ff, Guia, "AUTOMATICA", LogUtilizadorIP)
                    ' The number advances only after a slip has been saved, so numbers follow the
                    ' order of saving.
                    numero += 1
                Next
            Next
        End Sub

        ''' <summary>
        ''' Turns dd-MM-yyyy text into a Date for the query parameters; null, blank or any other
        ''' format gives Nothing. The text is trimmed first, and the invariant culture keeps the
        ''' parsing independent of the server's locale.
        ''' </summary>
        Private Shared Function DataOuNada(Texto As String) As Object
            Dim d As Date
            If Date.TryParseExact(Trim(If(Texto, "")), "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        Private Shared Function DataTexto(v As Object) As String
            ' The reverse of DataOuNada: a null gives an empty string, and any other value gives a
            ' date in the same dd-MM-yyyy form DataOuNada reads, so a slip read and saved back
            ' keeps its dates.
            Return If(IsDBNull(v), "", CDate(v).ToString("dd-MM-yyyy"))
        End Function

    End Class

End Namespace
