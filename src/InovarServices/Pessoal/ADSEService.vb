Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's ADSE file (MenuADSE, JADSE, JFicheiroADSE): built from the saved salaries' ADSE deductions (types 3 and 33), saved with its header, edited line by line.</summary>
    Public Class ADSEService

        ''' <summary>
        ''' Numeric columns, read through VencimentosService.Numero. Unlike in ADMService, each name
        ''' is used as is, both as the column in FicheiroADSELinhas and as the DTOLinhaFicheiroADSE
        ''' property for CallByName.
        ''' </summary>
        Private Shared ReadOnly Valores As String() = {"Remun111_Valor", "Remun123_Valor", "Remun242_Valor", "Remuneracao_Final", "Desconto111_Valor", "Desconto123_Valor", "Desconto242_Valor", "Desconto_Final",
            "Contrib111_Valor", "Contrib123_Valor", "Contrib242_Valor", "Contribuicao_Final", "Remun111_Entidade", "Remun123_Entidade", "Remun242_Entidade", "Remun_Entidade", "Taxa_Beneficiario", "Taxa_Entidade"}
        ''' <summary>
        ''' Text columns, read through VencimentosService.Texto. Together with Valores they make up
        ''' the generic column list in GuardaLinha.
        ''' </summary>
        Private Shared ReadOnly Textos As String() = {"Nome_Beneficiario", "NIF_Beneficiario", "NUB_Beneficiario", "AnoMes_Reporte", "Tipo_Movimento", "Tipo_Transferencia", "NIPC_Transferencia", "Data_Transferencia", "Fonte_Financiamento"}

        ''' <summary>The saved file of the month; when none is saved, one line per worker with an ADSE deduction in the month's salaries (pay, deduction and employer's contribution split by funding source), saved unless the month is locked.</summary>
        Public Function DaFicheiroADSE(IDEscola As Integer, Ano As Integer, Mes As Integer, Bloqueado As Boolean, LogUtilizador As String, EscolaAngola As Boolean) As DTOFicheiroADSE
            ' The key stays 0 until a saved header is found or a new one is saved.
            Dim F As New DTOFicheiroADSE With {.Ano_Ficheiro = Ano, .Mes_Ficheiro = Mes}
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FicheiroADSE WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            ' A saved month is returned exactly as stored and is not rebuilt from salaries, so
            ' edits made by hand survive; ApagaFicheiroADSE is the way to force a rebuild.
            If dt.Rows.Count > 0 Then
                Dim r = dt.Rows(0)
                F.PK_FicheriroADSE = CInt(r("PK_FicheiroADSE")) : F.Codigo_Servico = VencimentosService.Texto(r("Codigo_Servico")) : F.NIPC_Escola = VencimentosService.Texto(r("NIPC_Escola"))
                F.Nome_Escola = VencimentosService.Texto(r("Nome_Escola")) : F.Referencia_DUC = VencimentosService.Texto(r("Referencia_DUC")) : F.Retencao_OE = VencimentosService.Texto(r("Retencao_OE"))
                F.Numero_Ficheiro = VencimentosService.Inteiro(r("Numero_Ficheiro"))
                For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FicheiroADSELinhas WHERE FK_FicheiroADSE = @f ORDER BY Nome_Beneficiario, AnoMes_Reporte", SQL.Parameter("f", F.PK_FicheriroADSE)).Rows
                    ' Registo_Manual is read here but only written on insert by GuardaLinha, so
                    ' later updates keep its first value.
                    Dim L As New DTOLinhaFicheiroADSE With {.PK_LinhaFicheiroADSE = CInt(x("PK_LinhaFicheiroADSE")), .FK_Pessoal = CInt(x("FK_Pessoal")), .FK_Vencimento = VencimentosService.Inteiro(x("FK_Vencimento")),
                        .Numero_Processo = VencimentosService.Inteiro(x("Numero_Processo")), .Registo_Manual = CBool(x("Registo_Manual")), ._AlteracaoManual = CBool(x("AlteracaoManual"))}
                    For Each c In Textos : CallByName(L, c, CallType.Let, VencimentosService.Texto(x(c))) : Next
                    For Each c In Valores : CallByName(L, c, CallType.Let, VencimentosService.Numero(x(c))) : Next
                    F.FicheiroADSE_Valores.Add(L)
                Next
                Return F
            End If

            ' From here on, the file is built from the month's salaries because no header is
            ' saved.
            Dim esc = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nc, NomeEscola FROM Escola WHERE PK_Escola = @e", SQL.Parameter("e", IDEscola))
            If esc.Rows.Count > 0 Then F.NIPC_Escola = VencimentosService.Texto(esc.Rows(0)(0)) : F.Nome_Escola = VencimentosService.Texto(esc.Rows(0)(1))
            Dim AnoMes As String = Ano & Format(UtilVencimentosService.GetMesNormalDoMesAdicional(Mes), "00")
            ' Keyed by FK_Pessoal, so a worker with several salary or deduction rows in the month
            ' gets one line. Vencimento, process, name, NIF, NUB and rates come from the first row
            ' met.
            Dim Linhas As New Dictionary(Of Integer, DTOLinhaFicheiroADSE)
            ' Columns by position: 0 worker, 1 salary, 2 process, 3 name, 4 NIF, 5 NUB, 6 funding
            ' source, 7 base, 8 deduction, 9 employer contribution, 10 rate, 11 employer rate. NUB
            ' comes from the deduction's linked record, else from any of the worker's records for
            ' the same deduction. The rate is the salary row's own rate when non-zero, else the
            ' deduction's rate.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal,
                "SELECT v.FK_Pessoal, v.PK_Vencimento, p.Numproc, p.Nome, p.NumContribuinte, COALESCE(pd.NumBeneficiario, (SELECT x.NumBeneficiario FROM PessoalDescontos x WHERE x.IDFuncionario = v.FK_Pessoal AND x.FK_Desconto = vd.FK_Desconto LIMIT 1)), " &
                "v.FonteFinanciamento, vd.Incidencia, vd.Valor, vd.ValorEntidade, COALESCE(NULLIF(vd.Taxa, 0), d.Taxa), d.TaxaEntidade " &
                "FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                "LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND d.Tipo IN (3, 33) ORDER BY p.Nome, v.FonteFinanciamento",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
                Dim pk = CInt(r(0))
                Dim L As DTOLinhaFicheiroADSE = Nothing
                If Not Linhas.TryGetValue(pk, L) Then
                    Dim nif = VencimentosService.Texto(r(4))
                    ' A numeric NIF is left-padded to nine digits, e.g. "1234567" → "001234567";
                    ' any other value becomes nine zeros.
                    L = New DTOLinhaFicheiroADSE With {.FK_Pessoal = pk, .FK_Vencimento = CInt(r(1)), .Numero_Processo = VencimentosService.Inteiro(r(2)), .Nome_Beneficiario = VencimentosService.Texto(r(3)),
                        .NIF_Beneficiario = If(IsNumeric(nif), nif.PadLeft(9, "0"c), "000000000"), .NUB_Beneficiario = VencimentosService.Texto(r(5)), .AnoMes_Reporte = AnoMes, .Tipo_Movimento = "0",
                        .Taxa_Beneficiario = VencimentosService.Numero(r(10)) / 100, .Taxa_Entidade = VencimentosService.Numero(r(11)) / 100}
                    Linhas.Add(pk, L)
                End If
                Dim ff = CStr(r(6)), remun = VencimentosService.Numero(r(7)), desc = VencimentosService.Numero(r(8)), contrib = VencimentosService.Numero(r(9))
                ' Each row's amounts go to the 242 bucket, else the 123 bucket, and any other
                ' source code falls into the 111 bucket.
                If ff = UtilVencimentosService.GetFF242(Ano) Then
                    ' Pay counts toward the employer base only for rows that carry a contribution,
                    ' e.g. base 1000 with contribution 0 adds nothing to Remun242_Entidade.
                    L.Remun242_Valor += remun : L.Desconto242_Valor += desc : L.Contrib242_Valor += contrib : L.Remun242_Entidade += If(contrib = 0, 0, remun)
                ElseIf ff = GLOBAL_.FFService.GetFF_123(Ano, Mes, "") Then
                    L.Remun123_Valor += remun : L.Desconto123_Valor += desc : L.Contrib123_Valor += contrib : L.Remun123_Entidade += If(contrib = 0, 0, remun)
                Else
                    L.Remun111_Valor += remun : L.Desconto111_Valor += desc : L.Contrib111_Valor += contrib : L.Remun111_Entidade += If(contrib = 0, 0, remun)
                End If
                ' Sources are joined in query order, e.g. 111 then 123 → "111/123"; the ADM export
                ' later searches this text for a code.
                L.Fonte_Financiamento = If(L.Fonte_Financiamento = "", ff, L.Fonte_Financiamento & "/" & ff)
                ' The totals are recomputed after each row from the unrounded per-source sums, so
                ' the final values of a line are rounded only once.
                L.Remuneracao_Final = GLOBAL_.UtilService.Arredonda(L.Remun111_Valor + L.Remun123_Valor + L.Remun242_Valor, 2)
                L.Desconto_Final = GLOBAL_.UtilService.Arredonda(L.Desconto111_Valor + L.Desconto123_Valor + L.Desconto242_Valor, 2)
                L.Contribuicao_Final = GLOBAL_.UtilService.Arredonda(L.Contrib111_Valor + L.Contrib123_Valor + L.Contrib242_Valor, 2)
                ' The employer base is all of the final pay when there is any contribution, else
                ' 0.
                L.Remun_Entidade = If(L.Contribuicao_Final = 0, 0, L.Remuneracao_Final)
            Next
            F.FicheiroADSE_Valores.AddRange(Linhas.Values)
            ' A locked month, or one with no ADSE deductions, is returned unsaved with key 0, so
            ' the next call builds it again.
            If Bloqueado OrElse Linhas.Count = 0 Then Return F
            ' Key 0 makes a new header. Apart from NIPC and name, its fields are the DTO's unset
            ' values.
            GravaRegistoFicheiroADSE(0, IDEscola, Ano, Mes, F.Codigo_Servico, F.NIPC_Escola, F.Nome_Escola, F.Referencia_DUC, F.Retencao_OE, F.Numero_Ficheiro, LogUtilizador)
            ' The key is read back by school, year and month, as the upsert does not hand it over.
            F.PK_FicheriroADSE = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FicheiroADSE FROM FicheiroADSE WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows(0)(0))
            For Each L In F.FicheiroADSE_Valores
                ' Each line still has key 0, so GuardaLinha inserts it and writes the new key back
                ' into the DTO.
                GuardaLinha(F.PK_FicheriroADSE, L)
            Next
            Return F
        End Function

        ''' <summary>Saves the file's header (the key 0 makes it).</summary>
        Public Sub GravaRegistoFicheiroADSE(PK_Ficheiro As Integer, IDEscola As Integer, Ano As Integer, Mes As Integer, CodigoServico As String, NIPC As String, Nome As String, ReferenciaDUC As String,
                                            RetencaoOE As String, NumeroFicheiro As Integer, LogUtilizador As String)
            ' A repeat save updates the header fields and DataAlteracao only; Utilizador and
            ' DataCriacao keep the first save's values.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FicheiroADSE (Fk_Escola, Ano, Mes, Codigo_Servico, NIPC_Escola, Nome_Escola, Referencia_DUC, Retencao_OE, Numero_Ficheiro, DataCriacao, Utilizador) " &
                  "VALUES (@e, @a, @m, @c, @n, @nome, @duc, @oe, @num, NOW(), @u) ON DUPLICATE KEY UPDATE Codigo_Servico = @c, NIPC_Escola = @n, Nome_Escola = @nome, Referencia_DUC = @duc, " &
                  "Retencao_OE = @oe, Numero_Ficheiro = @num, DataAlteracao = NOW()", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("c", CodigoServico),
                  SQL.Parameter("n", NIPC), SQL.Parameter("nome", Nome), SQL.Parameter("duc", ReferenciaDUC), SQL.Parameter("oe", RetencaoOE), SQL.Parameter("num", NumeroFicheiro), SQL.Parameter("u", LogUtilizador))
        End Sub

        ''' <summary>
        ''' A line with key &gt; 0 is updated; any other is inserted under PK_Ficheiro. The insert
        ''' also fills its key.
        ''' </summary>
        Private Sub GuardaLinha(PK_Ficheiro As Integer, L As DTOLinhaFicheiroADSE)
            ' The order, texts then values, gives both the column list and the parameter names,
            ' each parameter named like its column.
            Dim cols = Textos.Concat(Valores).ToList()
            ' Both statements share this list: @f and @man are used only by the INSERT, @pk only
            ' by the UPDATE.
            Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("pk", L.PK_LinhaFicheiroADSE), SQL.Parameter("f", PK_Ficheiro), SQL.Parameter("p", L.FK_Pessoal),
                SQL.Parameter("v", L.FK_Vencimento), SQL.Parameter("proc", L.Numero_Processo), SQL.Parameter("man", L.Registo_Manual), SQL.Parameter("alt", L._AlteracaoManual)}
            ps.AddRange(cols.Select(Function(c) SQL.Parameter(c, CallByName(L, c, CallType.Get))))
            ' An update never moves a line to another file and leaves Registo_Manual unchanged.
            If L.PK_LinhaFicheiroADSE > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADSELinhas SET FK_Pessoal = @p, FK_Vencimento = @v, Numero_Processo = @proc, AlteracaoManual = @alt, " &
                      String.Join(", ", cols.Select(Function(c) c & " = @" & c)) & " WHERE PK_LinhaFicheiroADSE = @pk", ps.ToArray())
            Else
                ' Insert and LAST_INSERT_ID run in one batch, so the new key comes back with the
                ' insert.
                L.PK_LinhaFicheiroADSE = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroADSELinhas (FK_FicheiroADSE, FK_Pessoal, FK_Vencimento, Numero_Processo, Registo_Manual, AlteracaoManual, " & String.Join(", ", cols) &
                    ") VALUES (@f, @p, @v, @proc, @man, @alt, " & String.Join(", ", cols.Select(Function(c) "@" & c)) & "); SELECT LAST_INSERT_ID();", ps.ToArray()).Rows(0)(0))
            End If
        End Sub

        ''' <summary>Saves a line edited or added by hand; returns its key.</summary>
        Public Function GravaLinhaFicheiroADSE(PK_Ficheiro As Integer, L As DTOLinhaFicheiroADSE, Manual As Boolean, NomeUtilizador As String, LogUtilizador As String) As Integer
            ' Only existing lines are flagged as changed by hand; for a new line the flags stay as
            ' the caller set them.
            If L.PK_LinhaFicheiroADSE > 0 AndAlso Manual Then L._AlteracaoManual = True
            GuardaLinha(PK_Ficheiro, L)
            ' The header is stamped with NomeUtilizador after the line is saved.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADSE SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroADSE = @f", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", PK_Ficheiro))
            Return L.PK_LinhaFicheiroADSE
        End Function

        Public Sub ApagaLinhaFicheiroADSE(PK_Linha As Integer, NomeUtilizador As String)
            ' The UPDATE must run first, because its subquery finds the header through the line
            ' that the DELETE then removes.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADSE SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroADSE = (SELECT FK_FicheiroADSE FROM FicheiroADSELinhas WHERE PK_LinhaFicheiroADSE = @l); " &
                  "DELETE FROM FicheiroADSELinhas WHERE PK_LinhaFicheiroADSE = @l", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("l", PK_Linha))
        End Sub

        ''' <summary>Deletes the saved file: the next load rebuilds it from the salaries (Recalcular).</summary>
        Public Sub ApagaFicheiroADSE(PK_Ficheiro As Integer, NomeUtilizador As String)
            ' Lines are deleted before their header in one batch.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroADSELinhas WHERE FK_FicheiroADSE = @f; DELETE FROM FicheiroADSE WHERE PK_FicheiroADSE = @f", SQL.Parameter("f", PK_Ficheiro))
        End Sub

        ''' <summary>A line's deduction/contribution change reaches its salary's ADSE deduction (the salary of the reference month when it is another).</summary>
        Public Sub RectificaVencimentoDiferencasFicheiroADSE(PK_Linha As Integer, FK_Vencimento As Integer, DiferencaDesconto As Double, DiferencaContribuicao As Double, TipoMovimento As Integer,
                                                             AnoReporte As Integer, MesReporte As Integer, LogUtilizador As String, AnoVencimento As Integer)
            ' Both differences are added to one ADSE deduction row of the salary, e.g. Valor 20
            ' with DiferencaDesconto 1.5 → 21.5. A null employer value counts as 0.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto SET vd.Valor = vd.Valor + @dd, vd.ValorEntidade = COALESCE(vd.ValorEntidade, 0) + @dc " &
                  "WHERE vd.FK_Vencimento = @v AND d.Tipo IN (3, 33) LIMIT 1", SQL.Parameter("dd", DiferencaDesconto), SQL.Parameter("dc", DiferencaContribuicao), SQL.Parameter("v", FK_Vencimento))
            ' A larger deduction lowers the net pay by the same amount, e.g. +1.5 → TotalDescontos
            ' +1.5 and TotalReceber −1.5. The contribution difference does not reach these totals.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET TotalDescontos = TotalDescontos + @dd, TotalReceber = TotalReceber - @dd, DataAlteracao = NOW() WHERE PK_Vencimento = @v",
                  SQL.Parameter("dd", DiferencaDesconto), SQL.Parameter("v", FK_Vencimento))
        End Sub

        Public Sub GravaRegistoGerouFicheiroADSE(F As DTOFicheiroADSE, NomeUtilizador As String)
            ' Stamps the generation time; with key 0 no row matches.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADSE SET DataGeracao = NOW(), Utilizador = @u WHERE PK_FicheiroADSE = @f", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", F.PK_FicheriroADSE))
        End Sub

        Public Function DaDataCriacaoFicheiroADSE(PK_Ficheiro As Integer) As String
            Return DataFicheiro(PK_Ficheiro, "DataCriacao")
        End Function

        Public Function DaUltimaDataAlteracaoFicheiroADSE(PK_Ficheiro As Integer) As String
            ' Falls back to the creation time when the file was never changed.
            Return DataFicheiro(PK_Ficheiro, "COALESCE(DataAlteracao, DataCriacao)")
        End Function

        Private Function DataFicheiro(PK_Ficheiro As Integer, Coluna As String) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Coluna & " FROM FicheiroADSE WHERE PK_FicheiroADSE = @f", SQL.Parameter("f", PK_Ficheiro))
            ' Gives "" when the file is missing or the date is null, else a date and time in
            ' day-month-year hour:minute form.
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm"))
        End Function

        Public Function DaUltimoMesGravadoFicheiroADSE(IDEscola As Integer, Ano As Integer) As Integer
            ' MAX always returns one row, holding NULL when the year has no file; that value goes
            ' through VencimentosService.Inteiro.
            Return VencimentosService.Inteiro(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Mes) FROM FicheiroADSE WHERE Fk_Escola = @e AND Ano = @a", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano)).Rows(0)(0))
        End Function

        ''' <summary>The ADSE deducted in the month's salaries of a funding source (the payroll sheets' deductions).</summary>
        Public Function DaValorTotalDescontosADSE(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As String) As Double
            ' SUM gives NULL when no row matches; that goes through VencimentosService.Numero.
            ' Only the employee deduction is summed, not the employer contribution.
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT SUM(vd.Valor) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto " &
                "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff AND d.Tipo IN (3, 33)", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)).Rows(0)(0))
        End Function

    End Class

End Namespace
