Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's social security file (MenuSS, JSS, JFicheiroSS): built from the saved salaries' social security deductions, saved, edited line by line.</summary>
    Partial Public Class SegurancaSocialService

        ''' <summary>
        ''' The order of these names matters in two places. DaFicheiroSS reads r(0) to r(21) by
        ''' position, and GuardaLinha's INSERT drops the first name and matches the rest to its
        ''' VALUES list. For example, the first comma sits at index 18, so Substring(20) starts at
        ''' "FK_FicheiroSS". Adding or moving a column means changing all three places together.
        ''' </summary>
        Private Const ColunasLinha As String = "PK_LinhaFicheiroSS, FK_FicheiroSS, FK_Pessoal, Numero_Processo, Numero_Dias, Nome_Beneficiario, Numero_SS, Data_Nascimento, AnoMes_Referencia, " &
            "Sigla_NaturezaRemun, Descricao_NaturezaRemun, Sinal_Remuneracao, Remuneracao_Final, Fonte_Financiamento, Remuneracao_111, Remuneracao_123, Remuneracao_242, " &
            "Taxa_Funcionario, Taxa_Entidade, Valor_Desconto, Registo_Manual, AlteracaoManual"

        ''' <summary>The saved file of the month with its lines; when none is saved, its lines come from the month's saved salaries (one per worker with a social security deduction, its base split by funding source) and, unless the month is locked, the file is saved.</summary>
        Public Function DaFicheiroSS(IDEscola As Integer, Ano As Integer, Mes As Integer, Bloqueado As Boolean, TratarNumDiasHorIncompletos As Boolean, LogUtilizador As String, EscolaAngola As Boolean) As DTOFicheiroSS
            ' PK_FicheiroSS stays 0 unless a saved file is found or a new one is inserted. A
            ' caller can use this to tell an unsaved build apart.
            Dim F As New DTOFicheiroSS With {.Ano_Ficheiro = Ano, .Mes_Ficheiro = Mes}
            ' If the school has more than one file for the month, only the first row returned is
            ' used.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FicheiroSS FROM FicheiroSS WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            If dt.Rows.Count > 0 Then
                F.PK_FicheiroSS = CInt(dt.Rows(0)(0))
                ' A saved file is returned exactly as stored, ordered by beneficiary and reference
                ' month. Changes to salaries after it was saved are not picked up until
                ' ApagaFicheiroSS deletes it.
                For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT " & ColunasLinha & " FROM FicheiroSSLinhas WHERE FK_FicheiroSS = @f ORDER BY Nome_Beneficiario, AnoMes_Referencia", SQL.Parameter("f", F.PK_FicheiroSS)).Rows
                    ' The keys and the two flags are read directly with CInt and CBool. Every
                    ' other column goes through the VencimentosService converters.
                    F.FicheiroSS_Valores.Add(New DTOLinhaFicheiroSS(CInt(r(0)), CInt(r(1)), CInt(r(2)), VencimentosService.Inteiro(r(3)), VencimentosService.Inteiro(r(4)), VencimentosService.Texto(r(5)),
                        VencimentosService.Texto(r(6)), VencimentosService.Texto(r(7)), VencimentosService.Texto(r(8)), VencimentosService.Texto(r(9)), VencimentosService.Texto(r(10)),
                        VencimentosService.Texto(r(11)), VencimentosService.Numero(r(12)), VencimentosService.Texto(r(13)), VencimentosService.Numero(r(14)), VencimentosService.Numero(r(15)),
                        VencimentosService.Numero(r(16)), VencimentosService.Numero(r(17)), VencimentosService.Numero(r(18)), VencimentosService.Numero(r(19)), CBool(r(20)), CBool(r(21))))
                Next
                Return F
            End If

            ' The reference is the year followed by the month from GetMesNormalDoMesAdicional,
            ' padded to two digits; month 3 becomes "03".
            Dim AnoMes As String = Ano & Format(UtilVencimentosService.GetMesNormalDoMesAdicional(Mes), "00")
            ' The dictionary is keyed by worker, so several salaries or funding sources of one
            ' worker merge into a single line.
            Dim Linhas As New Dictionary(Of Integer, DTOLinhaFicheiroSS)
            ' The beneficiary number comes from the worker's deduction row that the salary
            ' deduction points to. Failing that, it comes from any of the worker's rows for the
            ' same deduction. The worker rate falls back to the deduction's default when the
            ' salary rate is 0 or NULL. Rows come ordered by name and then funding source, which
            ' fixes the order of the Fonte_Financiamento text.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal,
                "SELECT v.FK_Pessoal, p.Numproc, p.Nome, COALESCE(pd.NumBeneficiario, (SELECT x.NumBeneficiario FROM PessoalDescontos x WHERE x.IDFuncionario = v.FK_Pessoal AND x.FK_Desconto = vd.FK_Desconto LIMIT 1)), " &
                "p.DataNascimento, v.FonteFinanciamento, vd.Incidencia, COALESCE(NULLIF(vd.Taxa, 0), d.Taxa), vd.Valor, d.TaxaEntidade, p.DescontoEntidade_SS, v.HorarioSemanal, v.HorarioCompleto " &
                "FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto " &
                "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND d.Tipo = 12 ORDER BY p.Nome, v.FonteFinanciamento",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
                Dim pk = CInt(r(0))
                Dim L As DTOLinhaFicheiroSS = Nothing
                If Not Linhas.TryGetValue(pk, L) Then
                    ' The line is created from the worker's first row only. Later rows add amounts
                    ' but never change its rates, name or number. It starts unsaved (key 0) with
                    ' 30 days and sign "+". The employer rate is the worker's own
                    ' DescontoEntidade_SS, or the deduction's TaxaEntidade when that is NULL.
                    L = New DTOLinhaFicheiroSS(0, 0, pk, VencimentosService.Inteiro(r(1)), 30, VencimentosService.Texto(r(2)), VencimentosService.Texto(r(3)),
                        If(IsDBNull(r(4)), "", CDate(r(4)).ToString("dd-MM-yyyy")), AnoMes, "P", "Remuneração permanente", "+", 0, "", 0, 0, 0,
                        VencimentosService.Numero(r(7)), If(IsDBNull(r(10)), VencimentosService.Numero(r(9)), VencimentosService.Numero(r(10))), 0, False, False)
                    Linhas.Add(pk, L)
                End If
                Dim ff = CInt(r(5)), base = VencimentosService.Numero(r(6))
                ' Each base goes to the 242 bucket or the 123 bucket when it matches those
                ' sources. Any other source, including an unexpected one, is added to 111.
                If ff = UtilVencimentosService.GetFF242(Ano) Then
                    L.Remuneracao_242 += base
                ElseIf ff = GLOBAL_.FFService.GetFF_123(Ano, Mes, "") Then
                    L.Remuneracao_123 += base
                Else
                    L.Remuneracao_111 += base
                End If
                ' Sources are joined with "/" in row order. Sources 5 then 7 give "5/7", and a
                ' repeated source is repeated in the text.
                L.Fonte_Financiamento = If(L.Fonte_Financiamento = "", CStr(ff), L.Fonte_Financiamento & "/" & ff)
                ' The final pay is recomputed from the three buckets after every row, so it always
                ' equals their rounded sum.
                L.Remuneracao_Final = GLOBAL_.UtilService.Arredonda(L.Remuneracao_111 + L.Remuneracao_123 + L.Remuneracao_242, 2)
                L.Valor_Desconto = GLOBAL_.UtilService.Arredonda(L.Valor_Desconto + VencimentosService.Numero(r(8)), 2)
                ' A part-time timetable counts its share of the month's 30 days when the school asks for it.
                Dim semanal = VencimentosService.Numero(r(11)), completo = VencimentosService.Numero(r(12))
                ' With a weekly load of 20 out of a full 35, 30*20/35 gives 17.14, so 17 days.
                ' Math.Round sends halves to the even number: 7.5 becomes 8 and 6.5 becomes 6. A
                ' later row of the same worker overwrites the value. A full or unknown timetable
                ' keeps 30.
                If TratarNumDiasHorIncompletos AndAlso completo > 0 AndAlso semanal > 0 AndAlso semanal < completo Then L.Numero_Dias = CInt(Math.Round(30 * semanal / completo))
            Next
            F.FicheiroSS_Valores.AddRange(Linhas.Values)
            ' A locked month, or a month with no deductions, is returned unsaved with PK 0. The
            ' next call rebuilds it again from the salaries.
            If Bloqueado OrElse Linhas.Count = 0 Then Return F

            ' The header insert and LAST_INSERT_ID run in one batch, so the key read belongs to
            ' this insert.
            F.PK_FicheiroSS = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroSS (Fk_Escola, Ano, Mes, DataCriacao, Utilizador) VALUES (@e, @a, @m, NOW(), @u); SELECT LAST_INSERT_ID();",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("u", LogUtilizador)).Rows(0)(0))
            ' GuardaLinha inserts each line and writes its new key and file key back into the DTO
            ' that is returned.
            For Each L In F.FicheiroSS_Valores
                GuardaLinha(F.PK_FicheiroSS, L)
            Next
            Return F
        End Function

        ''' <summary>
        ''' FK_FicheiroSS is set on the DTO before saving, so callers see the file that the line now
        ''' belongs to.
        ''' </summary>
        Private Sub GuardaLinha(PK_Ficheiro As Integer, L As DTOLinhaFicheiroSS)
            L.FK_FicheiroSS = PK_Ficheiro
            Dim ps = {SQL.Parameter("pk", L.PK_LinhaFicheiroSS), SQL.Parameter("f", PK_Ficheiro), SQL.Parameter("p", L.FK_Pessoal), SQL.Parameter("proc", L.Numero_Processo),
                SQL.Parameter("dias", L.Numero_Dias), SQL.Parameter("nome", L.Nome_Beneficiario), SQL.Parameter("niss", L.Numero_SS), SQL.Parameter("nasc", L.Data_Nascimento),
                SQL.Parameter("ref", L.AnoMes_Referencia), SQL.Parameter("sigla", L.Sigla_NaturezaRemun), SQL.Parameter("descr", L.Descricao_NaturezaRemun),
                SQL.Parameter("sinal", L.Sinal_Remuneracao), SQL.Parameter("rf", L.Remuneracao_Final), SQL.Parameter("ff", L.Fonte_Financiamento),
                SQL.Parameter("r1", L.Remuneracao_111), SQL.Parameter("r2", L.Remuneracao_123), SQL.Parameter("r3", L.Remuneracao_242), SQL.Parameter("tf", L.Taxa_Funcionario),
                SQL.Parameter("te", L.Taxa_Entidade), SQL.Parameter("vd", L.Valor_Desconto), SQL.Parameter("man", L.Registo_Manual), SQL.Parameter("alt", L._AlteracaoManual)}
            If L.PK_LinhaFicheiroSS > 0 Then
                ' The SET list leaves out FK_FicheiroSS and Registo_Manual, so an edit can neither
                ' move a line to another file nor change whether it was added by hand.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroSSLinhas SET FK_Pessoal = @p, Numero_Processo = @proc, Numero_Dias = @dias, Nome_Beneficiario = @nome, Numero_SS = @niss, " &
                    "Data_Nascimento = @nasc, AnoMes_Referencia = @ref, Sigla_NaturezaRemun = @sigla, Descricao_NaturezaRemun = @descr, Sinal_Remuneracao = @sinal, Remuneracao_Final = @rf, " &
                    "Fonte_Financiamento = @ff, Remuneracao_111 = @r1, Remuneracao_123 = @r2, Remuneracao_242 = @r3, Taxa_Funcionario = @tf, Taxa_Entidade = @te, Valor_Desconto = @vd, " &
                    "AlteracaoManual = @alt WHERE PK_LinhaFicheiroSS = @pk", ps)
            Else
                ' The VALUES list starts at @f because the key column is dropped from
                ' ColunasLinha. The new key is stored back in L, so a second save of the same DTO
                ' becomes an update.
                L.PK_LinhaFicheiroSS = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroSSLinhas (" & ColunasLinha.Substring(ColunasLinha.IndexOf(",") + 2) & ") VALUES (@f, @p, @proc, @dias, @nome, @niss, @nasc, " &
                    "@ref, @sigla, @descr, @sinal, @rf, @ff, @r1, @r2, @r3, @tf, @te, @vd, @man, @alt); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
            End If
        End Sub

        ''' <summary>Saves a line edited or added by hand (an edit is marked as manual), updating the worker's NISS/rate first when asked; returns the line's key.</summary>
        Public Function GravaLinhaFicheiroSS(PK_Ficheiro As Integer, L As DTOLinhaFicheiroSS, ActualizaNumeroSS_Taxa As Boolean, Manual As Boolean, NomeUtilizador As String, LogUtilizador As String) As Integer
            ' The NISS is written to every PessoalDescontos row of the worker whose deduction has
            ' Tipo 12, and the employer rate is written to Pessoal. A later rebuild of any month
            ' therefore picks up both values.
            If ActualizaNumeroSS_Taxa Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto SET pd.NumBeneficiario = @n WHERE pd.IDFuncionario = @p AND d.Tipo = 12; " &
                      "UPDATE Pessoal SET DescontoEntidade_SS = @t WHERE PK_Pessoal = @p", SQL.Parameter("n", L.Numero_SS), SQL.Parameter("t", L.Taxa_Entidade), SQL.Parameter("p", L.FK_Pessoal))
            End If
            ' Only an existing line saved with Manual gets AlteracaoManual set. A new line keeps
            ' whatever the caller put in Registo_Manual and AlteracaoManual.
            If L.PK_LinhaFicheiroSS > 0 AndAlso Manual Then L._AlteracaoManual = True
            GuardaLinha(PK_Ficheiro, L)
            ' Every save stamps the file header, so DaUltimaDataAlteracaoFicheiroSS reflects line
            ' edits.
            MarcaAlteracao(PK_Ficheiro, NomeUtilizador)
            Return L.PK_LinhaFicheiroSS
        End Function

        Private Sub MarcaAlteracao(PK_Ficheiro As Integer, NomeUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroSS SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroSS = @f", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", PK_Ficheiro))
        End Sub

        Public Sub ApagaLinhaFicheiroSS(PK_Linha As Integer, NomeUtilizador As String)
            ' The file key is read before the delete, because afterwards the line no longer
            ' exists. An unknown line key deletes nothing and stamps no file.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_FicheiroSS FROM FicheiroSSLinhas WHERE PK_LinhaFicheiroSS = @l", SQL.Parameter("l", PK_Linha))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroSSLinhas WHERE PK_LinhaFicheiroSS = @l", SQL.Parameter("l", PK_Linha))
            If dt.Rows.Count > 0 Then MarcaAlteracao(CInt(dt.Rows(0)(0)), NomeUtilizador)
        End Sub

        ''' <summary>Deletes the saved file and its lines: the next load rebuilds it from the salaries (Recalcular).</summary>
        Public Sub ApagaFicheiroSS(PK_Ficheiro As Integer, NomeUtilizador As String)
            ' The lines are deleted before the header in the same batch. No alteration stamp is
            ' written because the header itself is removed.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroSSLinhas WHERE FK_FicheiroSS = @f; DELETE FROM FicheiroSS WHERE PK_FicheiroSS = @f", SQL.Parameter("f", PK_Ficheiro))
        End Sub

        Public Sub GravaRegistoGerouFicheiroSS(F As DTOFicheiroSS, NomeUtilizador As String)
            ' DataGeracao is a separate stamp from DataAlteracao. Generating the file does not
            ' count as an edit.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroSS SET DataGeracao = NOW(), Utilizador = @u WHERE PK_FicheiroSS = @f", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", F.PK_FicheiroSS))
        End Sub

        Public Function DaDataCriacaoFicheiroSS(PK_Ficheiro As Integer) As String
            Return DataFicheiro(PK_Ficheiro, "DataCriacao")
        End Function

        Public Function DaUltimaDataAlteracaoFicheiroSS(PK_Ficheiro As Integer) As String
            ' For a file never edited, the last alteration date is its creation date.
            Return DataFicheiro(PK_Ficheiro, "COALESCE(DataAlteracao, DataCriacao)")
        End Function

        ''' <summary>
        ''' Coluna is placed into the SQL as text. The two callers pass fixed column expressions. A
        ''' missing file or a NULL date gives "".
        ''' </summary>
        Private Function DataFicheiro(PK_Ficheiro As Integer, Coluna As String) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Coluna & " FROM FicheiroSS WHERE PK_FicheiroSS = @f", SQL.Parameter("f", PK_Ficheiro))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm"))
        End Function

        ''' <summary>The last month of the year with a saved file (0 when none).</summary>
        Public Function DaUltimoMesGravadoFicheiroSS(IDEscola As Integer, Ano As Integer) As Integer
            ' MAX over no rows yields NULL, which Inteiro turns into the 0 described above.
            Return VencimentosService.Inteiro(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Mes) FROM FicheiroSS WHERE Fk_Escola = @e AND Ano = @a", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano)).Rows(0)(0))
        End Function

        ''' <summary>The social security deducted in the month's salaries of a funding source (the payroll sheets' deductions).</summary>
        Public Function DaValorTotalDescontosSS(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, IDDescontoSS As Integer) As Double
            ' The sum is limited to one deduction key and one funding source, and does not use the
            ' saved file's lines.
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT SUM(vd.Valor) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff AND vd.FK_Desconto = @d",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("d", IDDescontoSS)).Rows(0)(0))
        End Function

        ''' <summary>The file's contributions (worker's and employer's rates on the pay, a "-" line taken off) per funding source 111, 123, 242, and a fourth dictionary: each total rate with the pays it applies to. FF 0 takes all lines, another only those of that source.</summary>
        Public Function GetDicionariosValoresGridTaxasSS_Ficheiro(Ano As Integer, Mes As Integer, Linhas As List(Of DTOLinhaFicheiroSS), FF As Integer) As List(Of Dictionary(Of String, List(Of Double)))
            ' The position of each source here must match the order of valores: 111, 123, 242. The
            ' i-th dictionary in the result belongs to ffs(i).
            Dim ffs = {GLOBAL_.FFService.GetFF_111(Ano, ""), GLOBAL_.FFService.GetFF_123(Ano, Mes, ""), UtilVencimentosService.GetFF242(Ano)}
            Dim res As New List(Of Dictionary(Of String, List(Of Double)))
            For Each f In ffs
                ' Each of the first three dictionaries holds one key, the source as text. Its
                ' value is a one-element list used as the running total.
                res.Add(New Dictionary(Of String, List(Of Double)) From {{CStr(f), New List(Of Double) From {0}}})
            Next
            res.Add(New Dictionary(Of String, List(Of Double)))
            For Each L In Linhas
                ' Matching is done on the "/"-separated list, so a line with "5/7" counts under
                ' filter 5 and under filter 7.
                If FF <> 0 AndAlso Not L.Fonte_Financiamento.Split("/"c).Contains(CStr(FF)) Then Continue For
                Dim sinal = If(L.Sinal_Remuneracao = "-", -1, 1)
                Dim taxa = GLOBAL_.UtilService.Arredonda(L.Taxa_Funcionario + L.Taxa_Entidade, 2)
                Dim valores = {L.Remuneracao_111, L.Remuneracao_123, L.Remuneracao_242}
                ' A line with no per-source split is counted entirely under 111. An example is a
                ' line added by hand with all three buckets at 0.
                If valores.Sum() = 0 Then valores(0) = L.Remuneracao_Final
                For i = 0 To 2
                    ' A line with 1000 in 111 and rates 11 + 23.75 adds 1000*34.75/100 = 347.5 to
                    ' the 111 total. With sign "-" it subtracts 347.5 instead.
                    res(i)(CStr(ffs(i)))(0) = GLOBAL_.UtilService.Arredonda(res(i)(CStr(ffs(i)))(0) + sinal * valores(i) * taxa / 100, 2)
                Next
                ' The invariant culture gives keys such as "34.75", which
                ' GetValorTaxaDoubleGridTaxasSS parses back with the same culture.
                Dim chave = taxa.ToString(Globalization.CultureInfo.InvariantCulture)
                If Not res(3).ContainsKey(chave) Then res(3).Add(chave, New List(Of Double))
                ' The signed final pay is appended, so equal pays under the same rate appear as
                ' separate entries.
                res(3)(chave).Add(sinal * L.Remuneracao_Final)
            Next
            Return res
        End Function

        ''' <summary>A rate key of GetDicionariosValoresGridTaxasSS_Ficheiro as its value and its label ("34,75%").</summary>
        Public Function GetValorTaxaDoubleGridTaxasSS(Chave As String) As Tuple(Of Double, String)
            Dim v = Double.Parse(Chave, Globalization.CultureInfo.InvariantCulture)
            ' The key "34.75" becomes 34.75 with the label "34,75%", using pt-PT's comma as the
            ' decimal separator.
            Return Tuple.Create(v, v.ToString("0.00", Globalization.CultureInfo.GetCultureInfo("pt-PT")) & "%")
        End Function

    End Class

End Namespace
