Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's CGA file (MenuCGA, JCGA, JFicheiroCGA): built from the saved salaries' CGA deductions (type 4), saved, edited line by line.</summary>
    Partial Public Class UtilVencimentosCGAService

        ''' <summary>
        ''' Columns copied by name between FicheiroCGALinhas rows and DTOLinhaFicheiroCGA through
        ''' CallByName, both when loading and when saving. Each name must be a column of the table
        ''' and a settable member of the DTO. The line key PK_FicheiroCGAValor is handled apart from
        ''' this list.
        ''' </summary>
        Private Shared ReadOnly Colunas As String() = {"FK_Pessoal", "FK_Vencimento", "FK_Desconto", "FK_CodigoSituacao", "Numero_Processo", "Nome_Beneficiario", "Numero_CGA",
            "NumBeneficiario", "Categoria_Profissional", "Codigo_Situacao", "Descricao_Codigo", "Designacao_Codigo", "Codigo_Movimento", "Data_Efeito", "Numero_Dias", "Horario_Completo", "Horario_Parcial",
            "Fonte_Financiamento", "Remuneracao_111", "Remuneracao_242", "_Remuneracao123", "Remuneracao_Final", "Quota_111", "Quota_242", "_Quota123", "Quota_Final", "Contribuicao_111",
            "Contribuicao_242", "_Contribuicao123", "Contribuicao_Final", "Registo_Manual", "_AlteracaoManual"}

        ''' <summary>The saved file of the month; when none is saved, one line per worker with a CGA deduction in the month's salaries (pay, quota and employer's contribution per funding source), saved unless the month is locked.</summary>
        Public Function DaFicheiroCGA(IDEscola As Integer, Ano As Integer, Mes As Integer, Bloqueado As Boolean, LogUtilizador As String, EscolaAngola As Boolean) As DTOFicheiroCGA
            ' Only year and month are set here; PK_FicheiroCGA is set only when a saved file is
            ' found or a new one is inserted.
            Dim F As New DTOFicheiroCGA With {.Ano_Ficheiro = Ano, .Mes_Ficheiro = Mes}
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FicheiroCGA FROM FicheiroCGA WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            ' A saved file for the school and month is returned exactly as stored, with nothing
            ' rebuilt from the salaries; deleting it with ApagaFicheiroCGA is what forces a
            ' rebuild.
            If dt.Rows.Count > 0 Then
                F.PK_FicheiroCGA = CInt(dt.Rows(0)(0))
                For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FicheiroCGALinhas WHERE FK_FicheiroCGA = @f ORDER BY Nome_Beneficiario", SQL.Parameter("f", F.PK_FicheiroCGA)).Rows
                    Dim L As New DTOLinhaFicheiroCGA With {.PK_FicheiroCGAValor = CInt(x("PK_FicheiroCGAValor"))}
                    For Each c In Colunas
                        ' NULL columns are skipped, so those members keep the DTO's initial
                        ' values.
                        If Not IsDBNull(x(c)) Then CallByName(L, c, CallType.Let, x(c))
                    Next
                    F.FicheiroCGA_Valores.Add(L)
                Next
                Return F
            End If
            ' Lines are keyed by FK_Pessoal, so all of a worker's CGA deductions in the month,
            ' across salaries and funding sources, accumulate into one line.
            Dim Linhas As New Dictionary(Of Integer, DTOLinhaFicheiroCGA)
            ' One row per CGA deduction (type 4) of the month's salaries, ordered by name and
            ' funding source. NumBeneficiario comes from the person-deduction the salary line
            ' points to, or otherwise from the first of the person's deductions of the same kind.
            ' A salary with no matching situation code gets key 0 and empty texts.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal,
                "SELECT v.FK_Pessoal, v.PK_Vencimento, vd.FK_Desconto, p.Numproc, p.Nome, COALESCE(pd.NumBeneficiario, (SELECT x.NumBeneficiario FROM PessoalDescontos x WHERE x.IDFuncionario = v.FK_Pessoal AND x.FK_Desconto = vd.FK_Desconto LIMIT 1)), " &
                "COALESCE(c.PK_CodigoSituacaoCGA, 0), COALESCE(c.Codigo_Situacao, ''), COALESCE(c.Designacao_Codigo, ''), v.FonteFinanciamento, vd.Incidencia, vd.Valor, vd.ValorEntidade, v.HorarioSemanal, v.HorarioCompleto " &
                "FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                "LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto LEFT JOIN CodigosSituacaoCGA c ON c.Codigo_Situacao = v.CodigoSituacaoCGA WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND d.Tipo = 4 ORDER BY p.Nome, v.FonteFinanciamento",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
                Dim pk = CInt(r(0))
                Dim L As DTOLinhaFicheiroCGA = Nothing
                ' FK_Vencimento, FK_Desconto, the situation code and the timetable are taken from
                ' the worker's first row only.
                If Not Linhas.TryGetValue(pk, L) Then
                    ' A line holds one timetable: the part-time hours when the week is short of the full one, else the full hours (JCGA refuses both).
                    Dim hs = VencimentosService.Numero(r(13)), hc = VencimentosService.Numero(r(14)), parcial = hs > 0 AndAlso hs < hc
                    ' Numero_CGA keeps only the non-letter characters before Val. Numero_Dias is
                    ' always 30, and Data_Efeito is the first day of the month returned by
                    ' GetMesNormalDoMesAdicional. For the timetable, hs 20 and hc 35 give Parcial
                    ' 20 and Completo 0; hs 35 and hc 35, or hs 0, give Completo = hc and Parcial
                    ' 0.
                    L = New DTOLinhaFicheiroCGA With {.FK_Pessoal = pk, .FK_Vencimento = CInt(r(1)), .FK_Desconto = CInt(r(2)), .Numero_Processo = VencimentosService.Inteiro(r(3)), .Nome_Beneficiario = VencimentosService.Texto(r(4)),
                        .Numero_CGA = Val(GLOBAL_.UtilService.RetiraLetrasDaString(VencimentosService.Texto(r(5)))), .FK_CodigoSituacao = CInt(r(6)), .Codigo_Situacao = VencimentosService.Texto(r(7)),
                        .Designacao_Codigo = VencimentosService.Texto(r(8)), .Numero_Dias = 30, .Data_Efeito = New Date(Ano, UtilVencimentosService.GetMesNormalDoMesAdicional(Mes), 1).ToString("dd-MM-yyyy"), .Horario_Completo = If(parcial, 0, hc), .Horario_Parcial = If(parcial, hs, 0)}
                    Linhas.Add(pk, L)
                End If
                ' Incidencia is the pay base, Valor the worker's quota and ValorEntidade the
                ' employer's contribution.
                Dim ff = CStr(r(9)), remun = VencimentosService.Numero(r(10)), quota = VencimentosService.Numero(r(11)), contrib = VencimentosService.Numero(r(12))
                ' Funding sources are compared as text. Any source that is neither the year's 242
                ' nor the month's 123 falls into the 111 amounts.
                If ff = UtilVencimentosService.GetFF242(Ano) Then
                    L.Remuneracao_242 += remun : L.Quota_242 += quota : L.Contribuicao_242 += contrib
                ElseIf ff = GLOBAL_.FFService.GetFF_123(Ano, Mes, "") Then
                    L._Remuneracao123 += remun : L._Quota123 += quota : L._Contribuicao123 += contrib
                Else
                    L.Remuneracao_111 += remun : L.Quota_111 += quota : L.Contribuicao_111 += contrib
                End If
                ' Adds one entry per deduction row, in query order, so the same source can appear
                ' twice, for example "111/111".
                L.Fonte_Financiamento = If(L.Fonte_Financiamento = "", ff, L.Fonte_Financiamento & "/" & ff)
                ' The final amounts are re-derived from the three unrounded parts after every row,
                ' rounded to 2 places. For example, 120.455 + 30.1 gives Arredonda(150.555, 2).
                L.Remuneracao_Final = GLOBAL_.UtilService.Arredonda(L.Remuneracao_111 + L._Remuneracao123 + L.Remuneracao_242, 2)
                L.Quota_Final = GLOBAL_.UtilService.Arredonda(L.Quota_111 + L._Quota123 + L.Quota_242, 2)
                L.Contribuicao_Final = GLOBAL_.UtilService.Arredonda(L.Contribuicao_111 + L._Contribuicao123 + L.Contribuicao_242, 2)
            Next
            F.FicheiroCGA_Valores.AddRange(Linhas.Values)
            ' A locked month, or a month with no CGA deductions, returns the built lines without
            ' saving them and without a file key, so the next call rebuilds them.
            If Bloqueado OrElse Linhas.Count = 0 Then Return F
            ' The header insert and LAST_INSERT_ID run in one batch to get the new file key.
            F.PK_FicheiroCGA = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroCGA (Fk_Escola, Ano, Mes, DataCriacao, Utilizador) VALUES (@e, @a, @m, NOW(), @u); SELECT LAST_INSERT_ID();",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("u", LogUtilizador)).Rows(0)(0))
            For Each L In F.FicheiroCGA_Valores
                ' GuardaLinha inserts each line, because PK_FicheiroCGAValor has not been set on
                ' lines built here, and it writes each new key back into the line.
                GuardaLinha(F.PK_FicheiroCGA, L)
            Next
            Return F
        End Function

        Private Sub GuardaLinha(PK_Ficheiro As Integer, L As DTOLinhaFicheiroCGA)
            Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("pk", L.PK_FicheiroCGAValor), SQL.Parameter("f", PK_Ficheiro)}
            ps.AddRange(Colunas.Select(Function(c) SQL.Parameter("c" & c, CallByName(L, c, CallType.Get))))
            If L.PK_FicheiroCGAValor > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroCGALinhas SET " & String.Join(", ", Colunas.Select(Function(c) "`" & c & "` = @c" & c)) & " WHERE PK_FicheiroCGAValor = @pk", ps.ToArray())
            Else
                L.PK_FicheiroCGAValor = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroCGALinhas (FK_FicheiroCGA, " & String.Join(", ", Colunas.Select(Function(c) "`" & c & "`")) & ") VALUES (@f, " &
                    String.Join(", ", Colunas.Select(Function(c) "@c" & c)) & "); SELECT LAST_INSERT_ID();", ps.ToArray()).Rows(0)(0))
            End If
        End Sub

        ''' <summary>Saves a line edited or added by hand; returns its key.</summary>
        Public Function GravaLinhaFicheiroCGA(PK_Ficheiro As Integer, L As DTOLinhaFicheiroCGA, Manual As Boolean, NomeUtilizador As String, LogUtilizador As String) As Integer
            ' Only an existing line edited by hand is flagged as changed by hand; a new line keeps
            ' whatever Registo_Manual and _AlteracaoManual the caller set.
            If L.PK_FicheiroCGAValor > 0 AndAlso Manual Then L._AlteracaoManual = True
            GuardaLinha(PK_Ficheiro, L)
            ' The file header records who changed it last and when, after the line is written.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroCGA SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroCGA = @f", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", PK_Ficheiro))
            Return L.PK_FicheiroCGAValor
        End Function

        Public Sub ApagaLinhaFicheiroCGA(PK_Linha As Integer, NomeUtilizador As String)
            ' The header is touched first because its subquery finds the file through the line;
            ' once the line is deleted, the lookup would match nothing.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroCGA SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroCGA = (SELECT FK_FicheiroCGA FROM FicheiroCGALinhas WHERE PK_FicheiroCGAValor = @l); " &
                  "DELETE FROM FicheiroCGALinhas WHERE PK_FicheiroCGAValor = @l", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("l", PK_Linha))
        End Sub

        ''' <summary>Deletes the saved file: the next load rebuilds it from the salaries (Recalcular).</summary>
        Public Sub ApagaFicheiroCGA(PK_Ficheiro As Integer, NomeUtilizador As String)
            ' Lines are deleted before their header, so no line is left pointing to a missing
            ' file.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroCGALinhas WHERE FK_FicheiroCGA = @f; DELETE FROM FicheiroCGA WHERE PK_FicheiroCGA = @f", SQL.Parameter("f", PK_Ficheiro))
        End Sub

        ''' <summary>A line's quota/contribution change reaches its salary's CGA deduction.</summary>
        Public Sub RectificaVencimentoDiferencasFicheiroCGA(PK_Linha As Integer, FK_Pessoal As Integer, FK_Vencimento As Integer, ExistiaQuota As Boolean, Tipo As Integer, QuotaAnterior As Double,
                                                            ContribuicaoAnterior As Double, Remuneracao As Double, Quota As Double, Contribuicao As Double, Codigo As Integer, Movimento As Integer,
                                                            DataEfeito As String, LogUtilizador As String, AnoVencimento As Integer)
            ' Only the quota difference changes the salary's totals; the contribution difference
            ' goes to the deduction's employer value alone. For example, a quota going from 100 to
            ' 110 gives dq 10: the deduction +10, TotalDescontos +10 and TotalReceber -10. LIMIT 1
            ' means only one type-4 deduction of the salary changes.
            Dim dq = Quota - QuotaAnterior
            SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto SET vd.Valor = vd.Valor + @dq, vd.ValorEntidade = COALESCE(vd.ValorEntidade, 0) + @dc " &
                  "WHERE vd.FK_Vencimento = @v AND d.Tipo = 4 LIMIT 1; UPDATE Vencimentos SET TotalDescontos = TotalDescontos + @dq, TotalReceber = TotalReceber - @dq, DataAlteracao = NOW() WHERE PK_Vencimento = @v",
                  SQL.Parameter("dq", dq), SQL.Parameter("dc", Contribuicao - ContribuicaoAnterior), SQL.Parameter("v", FK_Vencimento))
        End Sub

        Public Sub GravaRegistoGerouFicheiroCGA(F As DTOFicheiroCGA, NomeUtilizador As String)
            ' DataGeracao records when the file was produced, separate from its creation and
            ' change dates.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroCGA SET DataGeracao = NOW(), Utilizador = @u WHERE PK_FicheiroCGA = @f", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", F.PK_FicheiroCGA))
        End Sub

        Public Function DaDataCriacaoFicheiroCGA(PK_Ficheiro As Integer) As String
            ' Returns "" when the file does not exist or has no creation date.
            Return DataFicheiro(PK_Ficheiro, "DataCriacao")
        End Function

        Public Function DaUltimaDataAlteracaoFicheiroCGA(PK_Ficheiro As Integer) As String
            ' Falls back to the creation date while the file has never been changed.
            Return DataFicheiro(PK_Ficheiro, "COALESCE(DataAlteracao, DataCriacao)")
        End Function

        Private Function DataFicheiro(PK_Ficheiro As Integer, Coluna As String) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Coluna & " FROM FicheiroCGA WHERE PK_FicheiroCGA = @f", SQL.Parameter("f", PK_Ficheiro))
            ' Dates are shown as dd-MM-yyyy HH:mm; a missing file or a NULL value gives "".
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm"))
        End Function

        Public Function DaUltimoMesGravadoFicheiroCGA(IDEscola As Integer, Ano As Integer) As Integer
            ' The latest month of the year that has a saved file; the year's files are compared by
            ' month number only.
            Return VencimentosService.Inteiro(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Mes) FROM FicheiroCGA WHERE Fk_Escola = @e AND Ano = @a", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano)).Rows(0)(0))
        End Function

        ''' <summary>The CGA deducted in the month's salaries of a funding source (the payroll sheets' deductions).</summary>
        Public Function DaValorTotalDescontosCGA(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As String) As Double
            ' Sums the worker quotas (Valor) of the CGA deductions under one funding source; SUM
            ' gives NULL when there are none, and Numero converts it.
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT SUM(vd.Valor) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto " &
                "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff AND d.Tipo = 4", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)).Rows(0)(0))
        End Function

        ''' <summary>The CGA situation codes (table CodigosSituacaoCGA).</summary>
        Public Function DaListaCodigosSituacaoCGA_Usados() As List(Of DTOCodigoSituacaoCGA)
            ' Lists every row of CodigosSituacaoCGA ordered by code; the query applies no filter
            ' on use.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_CodigoSituacaoCGA, Codigo_Situacao, Designacao_Codigo FROM CodigosSituacaoCGA ORDER BY Codigo_Situacao", SQL.EmptyParam).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTOCodigoSituacaoCGA With {.PK_CodigoSituacaoCGA = CInt(r(0)), .Codigo_Situacao = VencimentosService.Texto(r(1)), .Designacao_Codigo = VencimentosService.Texto(r(2))}).ToList()
        End Function

    End Class

End Namespace
