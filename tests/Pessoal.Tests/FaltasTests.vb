Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>Absences through the service calls the absence screens make, against the MariaDB of db/.</summary>
Public Class FaltasTests

    ''' <summary>
    ''' Instance fields, so the Shared helpers further down cannot reach them; this is why
    ''' NovaPessoa works through SQL statements alone and can be called from other test classes as
    ''' Friend.
    ''' </summary>
    Private ReadOnly sF As New FaltasService
    Private ReadOnly sN As New FaltasServiceNew

    ''' <summary>A person of its own for each test, with no absences.</summary>
    Friend Shared Function NovaPessoa(pk As Integer, docente As Boolean) As Integer
        ' Rows pointing at the person are removed before the person. The order is deleted notices
        ' and notices, then absence records, then the Pessoal row. This lets a test that reuses a
        ' fixed key start every run with no absences.
        For Each t In {"FaltasApagadas", "ComunicacaoFalta"}
            ' The table name is concatenated into the SQL. It can only be one of the two literals
            ' in the loop above, while the key goes in as the @p parameter.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM " & t & " WHERE Fk_Funcionario = @p", SQL.Parameter("@p", pk))
        Next
        ' FaltasFuncionario names its person column Id_Funcionario rather than Fk_Funcionario, so
        ' it cannot share the loop's statement.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FaltasFuncionario WHERE Id_Funcionario = @p", SQL.Parameter("@p", pk))
        ' The person is deleted and inserted again rather than updated, so columns a previous test
        ' changed, such as NumContribuinte or Fk_TabelaUtilizadores, do not carry over.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("@p", pk))
        ' The key doubles as Numproc and Docente is stored as "S" or "N". For example,
        ' NovaPessoa(91001, True) writes Nome "Pessoa 91001", the text later searched for in
        ' e-mails, grids and PDFs.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Email, _GrauIncapacidade) VALUES (@p, @n, @p, @d, 'pessoa@escola.example', 0)",
              SQL.Parameter("@p", pk), SQL.Parameter("@n", "Pessoa " & pk), SQL.Parameter("@d", If(docente, "S", "N")))
        ' The key is returned unchanged, so callers can write Dim pk = NovaPessoa(...) and keep
        ' the literal in one place.
        Return pk
    End Function

    ''' <summary>
    ''' Every row of the person's absence page within the one-year window the tests write into.
    ''' Callers that take .Single rely on NovaPessoa having emptied the person first.
    ''' </summary>
    Private Function Pagina(pk As Integer) As List(Of DTORegistoFaltasFuncionario)
        Return sF.DaRegistosFaltasFuncionario(pk, #2026-09-01#, #2027-08-31#)
    End Function

    ''' <summary>JComunicacaoDocente: a notice over periods is saved pending, shows on the page, blocks a second notice that day, and its e-mail can be read.</summary>
    <Fact>
    Public Sub Comunicacao_GravaPendenteRecusaMesmoDiaEnviaEmail()
        Dim pk = NovaPessoa(91001, True)
        ' The 2 passed as the count of periods two arguments later is the value expected back in
        ' linha.Tempos below.
        Dim tempos As New DTOComunicacaoFaltasTempos(0, 0, True, True, False, False, False, False, False)
        ' "P" is the authorisation state the notice is saved with; the page row is expected to
        ' report it unchanged as Tipo_Autorizacao.
        sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {#2026-10-05#}, 2, tempos, False, "Consulta médica", 0, False, "P", "professor - 127.0.0.1")

        ' Single fails if the notice produced no page row or more than one.
        Dim linha = Pagina(pk).Single
        Assert.Equal("P", linha.Tipo_Autorizacao)
        ' A pending notice has no authorisation date yet, so the page shows empty text rather than
        ' a date.
        Assert.Equal("", linha.Data_Autorizacao)
        Assert.Equal("05-10-2026", linha.Data_Comunicacao)
        Assert.Equal(2, linha.Tempos)
        ' A zero record key means the page row comes from the notice alone; no absence record
        ' exists until the services register one.
        Assert.Equal(0, linha.PK_FaltaFuncionario)
        ' The duplicate check works per day: the notice's own day is reported as taken and the
        ' following day is not.
        Assert.True(sF.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(pk, #2026-10-05#, False))
        Assert.False(sF.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(pk, #2026-10-06#, False))

        ' Files in the mail pickup folder are counted before sending, so exactly one new file is
        ' expected afterwards. A missing folder counts as zero on a first run.
        Dim pasta = IO.Path.GetFullPath(Configuration.ConfigurationManager.AppSettings("PastaEmails"))
        Dim antes = If(IO.Directory.Exists(pasta), IO.Directory.GetFiles(pasta).Length, 0)
        ' The recipient text holds two addresses separated by "; ". The assertion looks for the
        ' second one, so both must reach the written message.
        sF.EnviaEmailComunicacaoFaltas(pk, New List(Of Date) From {#2026-10-05#}, "direcao@escola.example; servicos@escola.example", "Escola", "", "", "", "", False,
                                       "escola@escola.example", "professor", "Escola", False, False, "", False, "")
        ' The newest file by write time is taken as the message just written. Older messages from
        ' earlier runs stay in the folder.
        Dim ficheiro = IO.Directory.GetFiles(pasta).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last
        Assert.Equal(antes + 1, IO.Directory.GetFiles(pasta).Length)
        Dim texto = IO.File.ReadAllText(ficheiro)
        Assert.Contains("servicos@escola.example", texto)
        ' The body begins after the first blank line, which separates the headers from the content
        ' in a message file.
        Dim corpo = texto.Substring(texto.IndexOf(vbCrLf & vbCrLf)).Trim
        ' When the body is base64 transfer-encoded it is decoded as UTF-8 first. Otherwise the
        ' person's name and the date would not appear as plain text.
        If texto.Contains("Content-Transfer-Encoding: base64") Then corpo = Text.Encoding.UTF8.GetString(Convert.FromBase64String(corpo))
        Assert.Contains("Pessoa 91001", corpo)
        Assert.Contains("05-10-2026", corpo)
    End Sub

    ''' <summary>JAutorizarFaltasGlobal: the executive's answer leaves the pending list and dates the notice.</summary>
    <Fact>
    Public Sub Autorizacao_SaiDosPendentesComData()
        Dim pk = NovaPessoa(91002, True)
        ' One key is returned per day in the list, so Single holds for a one-day notice. The zero
        ' and Nothing arguments give a notice without periods.
        Dim id = sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {#2026-10-07#}, 0, Nothing, False, "Formação", 0, False, "P", "prof").Single
        ' Before the answer, the notice must be found among those awaiting authorisation for this
        ' window and year.
        Assert.Contains(sF.GetFaltasFuncionarioPorAutorizar(#2026-09-01#, #2027-08-31#, 2026), Function(d) d.FK_ComunicacaoFalta = id)

        ' The answer is saved against the notice key alone. The assertions that follow expect it
        ' to leave the pending list, change the state to "A" and log an entry.
        sF.SaveAutorizacaoFaltas(id, True, True, "Autorizo", "direcao")
        Assert.DoesNotContain(sF.GetFaltasFuncionarioPorAutorizar(#2026-09-01#, #2027-08-31#, 2026), Function(d) d.FK_ComunicacaoFalta = id)
        Dim linha = Pagina(pk).Single
        Assert.Equal("A", linha.Tipo_Autorizacao)
        ' The authorisation date is today's date in dd-MM-yyyy form, so the expected value is
        ' computed from the clock at run time.
        Assert.Equal(Date.Today.ToString("dd-MM-yyyy"), linha.Data_Autorizacao)
        ' The log read back for the notice must mention the authorisation.
        Assert.Contains("Autorizada", sF.GetLogFaltaFuncionario(id, 0))
    End Sub

    ''' <summary>The Info cell of a teacher's line opens the teacher's window for that person: JAutorizarFaltasGlobal's notice
    ''' (it opened JComunicacaoNaoDocente, for the person of the medical-convention key) and JDespacharFaltasGenerico's record
    ''' (it opened JFaltasCompletaNaoDocente).</summary>
    <Fact>
    Public Sub InfoDaLinha_AbreOProfessorDaFalta()
        ' The screens below read UserHelper and session values, so the session is built before any
        ' form is created.
        Sessao()
        Dim pk = NovaPessoa(91063, True)
        ' The day is taken from the active school year's first four characters. For example, a
        ' school year text of "2026/2027" gives 7 October 2026, which falls inside the lists both
        ' screens load.
        Dim dia = New Date(CInt(Left(UserHelper.AnoLectivoTexto, 4)), 10, 7)
        Dim id = sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {dia}, 2, Nothing, False, "Formação", 0, False, "P", "prof").Single
        ' A raw absence record on the same day gives JDespacharFaltasGenerico a record row for
        ' this person, separate from the notice that JAutorizarFaltasGlobal lists.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Tempo) VALUES (@p, 1, @d, 2)", SQL.Parameter("@p", pk), SQL.Parameter("@d", dia))
        Dim autorizar As New JAutorizarFaltasGlobal
        ' Each screen is populated and shown before its grid is searched, so its rows exist when
        ' Controlo looks them up.
        autorizar.PopulateForm()
        autorizar.Show()
        Dim despachar As New JDespacharFaltasGenerico
        despachar.PopulateForm()
        despachar.Show()
        Try
            Dim g = Controlo(Of DataGridView)(autorizar, "DGListaFaltas")
            ' The row is found through its Tag cast to the page DTO. Single fails if the notice is
            ' listed twice or not at all.
            Dim linha = g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, DTORegistoFaltasFuncionario).FK_ComunicacaoFalta = id)
            ' The row is made current before the handler runs, as a user's click would do.
            g.CurrentCell = linha.Cells(0)
            ' The private click handler is invoked through Dispara with the Info column's index.
            ' Firing it this way needs no real mouse input.
            Dispara(autorizar, "DGListaFaltas_CellContentClick", g, New DataGridViewCellEventArgs(g.Columns("dgtInfo").Index, linha.Index))
            ' The window opened must be the teacher's notice screen and must carry this person's
            ' key. Janela takes the newest window of that class.
            Assert.Equal(pk, DirectCast(Janela("JComunicacaoDocente"), JComunicacaoDocente).PK_Pessoal)

            g = Controlo(Of DataGridView)(despachar, "DGListaFaltas")
            linha = g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, DTORegistoFaltasFuncionario)._FKPessoal = pk)
            g.CurrentCell = linha.Cells(0)
            ' Forms are counted before the click, so the first form opened by the handler sits at
            ' this index in OpenForms.
            Dim abertas = System.Windows.Forms.Application.OpenForms.Count
            Dispara(despachar, "DGListaFaltas_CellContentClick", g, New DataGridViewCellEventArgs(g.Columns("dgtInfo").Index, linha.Index))
            ' The record's Info cell must open the teacher's full-record window, identified by its
            ' class name.
            Assert.Equal("JFaltasCompletaDocente", System.Windows.Forms.Application.OpenForms(abertas).GetType().Name)
        Finally
            ' Every form whose class name starts with "J" is closed whatever the assertions did.
            ' This keeps later Janela lookups from finding windows this test left open.
            For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Where(Function(x) x.GetType().Name.StartsWith("J")).ToList : f.Close() : Next
        End Try
    End Sub

    ''' <summary>JRegistoDocente: an authorised notice is registered on its row; the day is then taken, except for periods that still fit.</summary>
    <Fact>
    Public Sub Registo_PelaComunicacao_DiaOcupado()
        Dim pk = NovaPessoa(91003, True)
        ' An authorised ("A") notice of 3 periods is the starting point for registering a record
        ' on the same day.
        Dim id = sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {#2026-10-12#}, 3, Nothing, False, "Doença", 0, False, "A", "prof").Single
        Dim f1 = sF.DaIDFaltaPelaLetra("F1")
        ' The notice's group is read before the record is saved, so the last assertion can check
        ' that registering did not change it.
        Dim grupo = sF.DaGrupoRegistoFaltasPelaComunicacao(id)
        ' With only the notice present, the check for 3 periods on that day returns 0.
        Assert.Equal(0, sF.VerificaPodeGravarFaltaNoDia(pk, #2026-10-12#, True, 3, False, 0, False))
        ' The notice key and its group are passed along, so the new record is tied to the notice
        ' rather than listed as a second row.
        Dim ff = sF.GravaFaltasNormal(0, pk, "12-10-2026", 3, f1, False, 1, "123456", "12345", False, 0, "", "Doença", id, grupo, False, "001122", "Centro", "servicos", False)

        Dim linha = Pagina(pk).Single
        ' The page merges the notice and its record into one row that carries both keys.
        Assert.Equal(ff, linha.PK_FaltaFuncionario)
        Assert.Equal(id, linha.FK_ComunicacaoFalta)
        Assert.StartsWith("F1 - ", linha.NomeFalta)
        Assert.True(linha.JustificacaoWeb)
        ' The twelve-digit text is written as it stands; the medical licence number saved with the
        ' record is read back unchanged.
        Assert.Equal("12345", sF.GetFaltaFuncionario(ff).Cedula_Medico)
        ' Worked cases on a day now holding 3 periods: asking for 4 returns 1, for 5 returns 4,
        ' and for 0 also returns 4. These pin the boundary the summary describes.
        Assert.Equal(1, sF.VerificaPodeGravarFaltaNoDia(pk, #2026-10-12#, True, 4, False, 0, False))
        Assert.Equal(4, sF.VerificaPodeGravarFaltaNoDia(pk, #2026-10-12#, True, 5, False, 0, False))
        Assert.Equal(4, sF.VerificaPodeGravarFaltaNoDia(pk, #2026-10-12#, True, 0, False, 0, False))
        ' Registering through the notice must leave the notice's group as it was.
        Assert.Equal(grupo, sF.DaGrupoRegistoFaltasPelaComunicacao(id))
    End Sub

    ''' <summary>JRegistoNaoDocente over several days: a working-day type skips the weekend and holidays; days already taken are reported.</summary>
    <Fact>
    Public Sub Registo_EntreDatas_DiasUteis()
        Dim pk = NovaPessoa(91004, False)
        Dim f45 = sF.DaIDFaltaPelaLetra("F45")
        ' F45 must be a working-day type, or the end date below would count calendar days.
        Assert.True(sF.FaltaDeDiasUteis(f45))
        ' The holiday check is asserted first, because the expected end date depends on that day
        ' being skipped.
        Assert.True(sF.VerificaDataEFeriado(#2026-12-08#))
        ' Friday 4th + 3 working days: Mon 7th, (8th holiday), Wed 9th.
        Dim fim = sF.DaDataFimMarcacaoFaltas(#2026-12-04#, 3, f45, False)
        Assert.Equal(#2026-12-09#, fim)
        Dim registos As New List(Of DTOFaltasFuncionario)
        ' The registos list is filled by the call with one DTO per day written. The next assertion
        ' reads its dates in order.
        sF.GravaFaltasEntraDatas(#2026-12-04#, fim, pk, f45, 0, "", "", registos, False, "", "Serviço", 0, False, "servicos", False, "", "")
        ' The weekend and the holiday are skipped, so three records cover three working days
        ' across six calendar days.
        Assert.Equal({"04-12-2026", "07-12-2026", "09-12-2026"}, registos.Select(Function(r) r.Data_Falta).ToArray)
        ' Counting existing records for the month must find the same three.
        Assert.Equal(3, sF.VerificaJaExistemFaltasMarcadas(pk, #2026-12-01#, #2026-12-31#).Count)
        ' Taken from the first record's key, the method counts 2 for this three-record group
        ' before any ruling.
        Assert.Equal(2, sF.DaTotalFaltasComGrupoRegistoSemDataDeferimento(registos(0).PK_FaltaFuncionario))
    End Sub

    ''' <summary>JDespacharFaltasDocentes: one ruling for the group; the page and PE007/PE014 show it; a refused one leaves the yearly map.</summary>
    <Fact>
    Public Sub Despacho_Grupo_MapasPE007PE014()
        Dim pk = NovaPessoa(91005, True)
        Dim f1 = sF.DaIDFaltaPelaLetra("F1")
        Dim registos As New List(Of DTOFaltasFuncionario)
        ' Two consecutive days of F1 are written as one group, which the next line reads back
        ' through its first record.
        sF.GravaFaltasEntraDatas(#2026-11-02#, #2026-11-03#, pk, f1, 0, "", "", registos, False, "", "Gripe", 0, False, "servicos", False, "", "")
        ' Starting from either record, the group lookup must return both.
        Dim ids = sF.DaRegistosFaltasFuncionarioMesmoGrupo(registos(0).PK_FaltaFuncionario).Select(Function(r) r.PK_FaltaFuncionario).ToList
        Assert.Equal(2, ids.Count)

        ' A single call rules on every key in the list, so the group is deferred at once.
        sF.DespachaListaFaltas(ids, True, "Deferido", False, "direcao")
        ' After the ruling, no record of the group is left without a ruling date.
        Assert.Equal(0, sF.DaTotalFaltasComGrupoRegistoSemDataDeferimento(ids(0)))
        ' Every page row must show the ruling and a non-empty ruling date.
        Assert.All(Pagina(pk), Sub(l) Assert.True(l.Deferido AndAlso l.Data_Deferido <> ""))

        ' The yearly map is built for the person and the school year text "2026/2027".
        Dim mapa = New ImpressoesService().ImprimirMapa007020(pk, True, "2026/2027")
        ' The F1 rows' Dias values must add up to the two deferred days.
        Assert.Equal(2, mapa.Select("Motivo LIKE 'F1 - %'").Sum(Function(r) CInt(r("Dias"))))
        ' The map holds eleven rows with the "sem faltas" motive besides the F1 rows; this count
        ' is what the test pins.
        Assert.Equal(11, mapa.Select("Motivo = 'sem faltas'").Length)
        ' PE014 for the month must list the person twice, once per deferred day.
        Assert.Equal(2, New ImpressoesService().ImprimirMapa014(#2026-11-01#, #2026-11-30#).Select("Nome = 'Pessoa 91005' AND Despacho = 'Deferido'").Length)

        ' Refusing the first record leaves a single F1 row in the yearly map, so a refused day is
        ' no longer counted.
        sF.SaveDespachoFalta(ids(0), False, True, False, "Indeferido", "direcao")
        Assert.Equal(1, New ImpressoesService().ImprimirMapa007020(pk, True, "2026/2027").Select("Motivo LIKE 'F1 - %'").Length)
    End Sub

    ''' <summary>Manager flow: the notice is analysed and granted for its whole group, which becomes records.</summary>
    <Fact>
    Public Sub FluxoGestor_AnaliseDespachoCriaRegistos()
        Dim pk = NovaPessoa(91006, False)
        ' One past the last group used, so the two notices form a group no other data shares.
        Dim grupo = sF.DaUltimoGrupoComunicacao() + 1
        Dim f45 = sF.DaIDFaltaPelaLetra("F45")
        For Each d In {#2026-10-19#, #2026-10-20#}
            ' A key of 0 gives a blank notice for the person, which is then filled field by field.
            Dim dto = sN.GetComunicacaoFalta(0, pk)
            dto.Dia_Falta = d.ToString("dd-MM-yyyy")
            dto.Motivo_Falta = "Tribunal"
            dto.FK_Falta = f45
            ' Both days are saved with the same group number, which is what lets one analysis and
            ' one ruling cover both.
            sF.GravaComunicacaoFaltas(dto, False, grupo, "funcionario")
        Next
        ' The first page row's notice is the one analysed; the group call below reaches the other
        ' one through it.
        Dim primeiro = Pagina(pk).First.FK_ComunicacaoFalta
        ' Before analysis the person is listed by the False variant of the list.
        Assert.Contains(sN.GetComunicacoesFaltasPara_(#2026-10-01#, #2026-10-31#, False, 0), Function(t) t.Item1 = pk)

        Dim analise = sN.GetComunicacaoFalta(primeiro, pk)
        analise.Autorizacao_Falta = "A"
        ' The True passed here marks this save as the analysis; afterwards the person moves to the
        ' True variant of the list.
        sF.GravaComunicacaoFaltasDoGrupo(analise, True, "gestor", False)
        Assert.Contains(sN.GetComunicacoesFaltasPara_(#2026-10-01#, #2026-10-31#, True, 0), Function(t) t.Item1 = pk)

        analise.Despacho_Falta = "A"
        ' Saving the ruling returns a dictionary whose keys are handed on to create the records.
        ' The False and True arguments are the reverse of the analysis call.
        Dim dias = sF.GravaComunicacaoFaltasDoGrupo(analise, False, "diretor", True)
        ' One entry per day of the group.
        Assert.Equal(2, dias.Count)
        ' Records are created from the returned keys; every page row must then have a record key,
        ' the F45 type and the deferral.
        sN.GravaFaltasNormal_PeloGrupoComunicacao(dias.Keys.ToList, pk, False, "diretor")
        Assert.All(Pagina(pk), Sub(l) Assert.True(l.PK_FaltaFuncionario > 0 AndAlso l.FK_Falta = f45 AndAlso l.Deferido))
        ' Once the group has records, the person leaves the list of notices awaiting a ruling.
        Assert.DoesNotContain(sN.GetComunicacoesFaltasPara_(#2026-10-01#, #2026-10-31#, True, 0), Function(t) t.Item1 = pk)
    End Sub

    ''' <summary>TabRegistoDocente's delete buttons: deleted notices and records leave the page and are listed by JFaltasApagadas, each value under its heading.</summary>
    <Fact>
    Public Sub Apagar_ComunicacaoERegisto_ListaApagadas()
        Dim pk = NovaPessoa(91007, True)
        Dim id = sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {#2026-10-21#}, 0, Nothing, False, "Motivo", 0, False, "P", "prof").Single
        ' A separate F65 record on the next day, so that the page and the deleted list hold one
        ' notice and one record.
        Dim ff = sF.GravaFaltasNormal(0, pk, "22-10-2026", 0, sF.DaIDFaltaPelaLetra("F65"), False, 0, "", "", False, 0, "", "", 0, 1, False, "", "", "servicos", False)
        sF.ApagaComunicacaoFalta(id, "prof")
        ' The user text carries a network address in parentheses. The deleted list splits it into
        ' the Utilizador and IP columns, checked below.
        sF.ApagaFaltaFuncionario(pk, ff, "servicos (10.0.0.7)")
        ' Both the notice and the record must be gone from the page.
        Assert.Empty(Pagina(pk))
        Dim j As New JFaltasApagadas
        j.PopulateForm(pk)
        ' The listing's own date filter is set to the month and the search button clicked, as a
        ' user would.
        Controlo(Of DateTimePicker)(j, "dtpDataInicioFalta").Value = #2026-10-01#
        Controlo(Of DateTimePicker)(j, "dtpDataFimFalta").Value = #2026-10-31#
        Clica(j, "btProcurar")
        Dim grelha = Controlo(Of DataGridView)(j, "DGFaltas")
        ' One row for the deleted notice and one for the deleted record.
        Assert.Equal(2, grelha.Rows.Count)
        ' The record's row is found by its date in column 1.
        Dim linha = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) "22-10-2026".Equals(r.Cells(1).Value))
        ' The first five columns are mapped from heading to cell text, so the assertions read
        ' values by heading and do not depend on column order.
        Dim porTitulo = grelha.Columns.Cast(Of System.Windows.Forms.DataGridViewColumn).Where(Function(c) c.Index < 5).ToDictionary(Function(c) c.HeaderText, Function(c) CStr(linha.Cells(c.Index).Value))
        Assert.Equal("F65 - Injustificada", porTitulo("Falta"))
        ' The user part of the text passed at deletion appears after the "Falta apagada - "
        ' prefix, without the parenthesised address.
        Assert.Equal("Falta apagada - servicos", porTitulo("Utilizador"))
        Assert.Equal("10.0.0.7", porTitulo("IP"))
        ' Starts with today's date, so the check does not depend on the time of day that follows
        ' it.
        Assert.StartsWith(Date.Today.ToString("dd-MM-yyyy"), porTitulo("Dia Apagou"))
        j.Close()
    End Sub

    ''' <summary>The limit warnings count the year's records of the kind (art. 102: 7 days; F123: twice).</summary>
    <Fact>
    Public Sub Limites_Art102_F123()
        Dim pk = NovaPessoa(91008, True)
        Dim f51 = sF.DaIDFaltaPelaLetra("F51")
        ' F51 from Monday the 7th to Tuesday the 15th. Nothing means no list of written records is
        ' wanted.
        sF.GravaFaltasEntraDatas(#2026-09-07#, #2026-09-15#, pk, f51, 0, "", "", Nothing, False, "", "", 0, False, "s", False, "", "")
        ' Worked count: counting weekdays only, there are 6 days up to the 14th and 7 up to the
        ' 15th. This matches the "tem 6 dias" message and the 7-day limit of art. 102.
        Dim ate14 = sN.CheckFaltas102AtingiuLimite(pk, True, #2026-09-01#, #2026-09-14#)
        Assert.False(ate14.Item1)
        Assert.Contains("tem 6 dias", ate14.Item2)
        Assert.True(sN.CheckFaltas102AtingiuLimite(pk, True, #2026-09-01#, #2026-09-15#).Item1)

        Dim f123 = sF.DaIDFaltaPelaLetra("F123")
        ' Two F123 days in October are written first; the limit check does not report them as
        ' reaching the limit.
        sF.GravaFaltasEntraDatas(#2026-10-01#, #2026-10-02#, pk, f123, 0, "", "", Nothing, False, "", "", 0, False, "s", False, "", "")
        Assert.False(sN.CheckFaltasF123AtingiuLimite(pk, #2026-09-01#, #2027-08-31#).Item1)
        ' A further F123 day in November makes the check report the limit for the same school-year
        ' window.
        sF.GravaFaltasEntraDatas(#2026-11-05#, #2026-11-05#, pk, f123, 0, "", "", Nothing, False, "", "", 0, False, "s", False, "", "")
        Assert.True(sN.CheckFaltasF123AtingiuLimite(pk, #2026-09-01#, #2027-08-31#).Item1)
    End Sub

    ''' <summary>TabFaltasVencimentos / JEditarFaltaVencimento: the salary deductions of a type are saved and read back by the table's record.</summary>
    <Fact>
    Public Sub TabelaFaltasVencimentos_GravaELe()
        Dim f65 = sF.DaIDFaltaPelaLetra("F65")
        ' The deduction row of F65 is taken from the list for 1, changed in three flags and saved
        ' back.
        Dim dto = sF.DaListaFaltasDescontaVencimento(1).Single(Function(d) d.FK_Falta = f65)
        dto.RC_Vencimento = True
        dto.RSS_SS = True
        dto.RC_Doenca = False
        ' The row is saved through the service; the False and the user text are passed as they
        ' stand.
        sF.GravaFaltaDescontaVencimento(dto, "admin", False)
        Dim lido = sF.DaListaFaltasDescontaVencimento(1).Single(Function(d) d.FK_Falta = f65)
        Assert.True(lido.RC_Vencimento AndAlso lido.RSS_SS AndAlso Not lido.RC_Doenca)
        ' The DAL record opened by the same key must agree with the service's reading, so both
        ' paths see the saved flags.
        Dim registo As New InovarDal.DALPESSOAL.FaltasDescontaVencimento(lido.PK_FaltaDescontaVenc)
        Assert.True(registo.Rc_Vencimento)
        Assert.True(registo.Rss_Ss)
        ' With 0 the code F65 counts as taken. With F65's own key it does not, so editing a type
        ' can keep its own code.
        Assert.True(sF.VerificaJaExisteLetraFalta(0, "F65"))
        Assert.False(sF.VerificaJaExisteLetraFalta(f65, "F65"))
    End Sub

    ''' <summary>JValidarPedidoAusencia / JPedidoFerias: a holiday request is listed by group; approval registers its days, refusal lists them as refused.</summary>
    <Fact>
    Public Sub PedidoAusencia_AprovaRegistaRecusaLista()
        Dim pk = NovaPessoa(91009, False)
        Dim f56 = sF.DaIDFaltaPelaLetra("F56")
        ' The new group is one past the last one used; the 20th is given the next group, making
        ' one request of two days and one of a single day.
        Dim grupo = sF.DaUltimoGrupoComunicacao() + 1
        For Each d In {#2026-07-06#, #2026-07-07#, #2026-07-20#}
            Dim dto = sN.GetComunicacaoFalta(0, pk)
            dto.Dia_Falta = d.ToString("dd-MM-yyyy")
            dto.FK_Falta = f56
            dto.Motivo_Falta = "Pedido de Férias"
            sF.GravaComunicacaoFaltas(dto, False, If(d.Day = 20, grupo + 1, grupo), "funcionario")
        Next
        Dim sC As New ComunicacaoFaltaService
        Dim pedidos = sC.GetComunicacaoFaltaPorGrupo(pk, #2026-01-01#, #2026-12-31#, True)
        ' Requests are listed per group, so the sorted day counts are 1 and 2.
        Assert.Equal({1, 2}, pedidos.Select(Function(g) g._ListaDias.Count).OrderBy(Function(n) n).ToArray)

        Dim julho = pedidos.Single(Function(g) g._ListaDias.Count = 2)
        ' Approving the two-day request is expected to return empty text and to register both of
        ' its days.
        Assert.Equal("", New AutorizarAprovarValidarService().AprovaAusencias(pk, julho._ListaDias, f56, False, 0, "", "", "", "", False, "validador", False, 2025, 2026))
        ' Both approved days become records in July; the refused day never does.
        Assert.Equal(2, sF.VerificaJaExistemFaltasMarcadas(pk, #2026-07-01#, #2026-07-31#).Count)
        ' After approval only the single-day request is still listed.
        Assert.Single(sC.GetComunicacaoFaltaPorGrupo(pk, #2026-01-01#, #2026-12-31#, True))

        Dim resto = sC.GetComunicacaoFaltaPorGrupo(pk, #2026-01-01#, #2026-12-31#, True).Single._ListaDias.Single
        ' The remaining day is refused, with "Serviço" saved as the observation that the refused
        ' list shows.
        sF.SaveAutorizacaoFaltas(resto.PK_ComunicacaoFalta, False, False, "Serviço", "validador")
        Dim recusados = New AutorizarAprovarValidarService().GetListaPedidosFeriasRecusados(2026, pk)
        ' The refused list for the year holds exactly that day with its observation.
        Assert.Equal(#2026-07-20#, recusados.Single._DiaFalta)
        Assert.Equal("Serviço", recusados.Single._Observacoes)
    End Sub

    ''' <summary>JFaltasDocentesPorClassificar and the page's "Venc." column: a classified notice gets its record and leaves the list; a record marked as deducted shows so.</summary>
    <Fact>
    Public Sub Classificacao_CriaRegisto_MarcaVencimento()
        Dim pk = NovaPessoa(91010, True)
        ' An authorised notice of 3 periods with no record yet is what the unclassified list picks
        ' up.
        Dim id = sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {#2026-11-16#}, 3, Nothing, False, "Sem aviso", 0, False, "A", "prof").Single
        Dim porClassificar = sF.GetListaFaltasPorClassificar(#2026-11-01#, #2026-11-30#, 0).Single(Function(x) x._FKPessoal = pk)
        ' The unclassified entry has no record attached until it is classified.
        Assert.Null(porClassificar._dtoFaltaFuncionario)
        ' The classification row is looked up by its Sigla in the service's DataTable; its key
        ' drives both the type lookup and the save.
        Dim injust = sF.GetDataTableClassificaoFaltas.Select("Sigla = 'Injust'")(0)
        Dim f65 = sF.GetIDFaltaPelaClassificaoFalta(CInt(injust("PK_ClassificacaoFalta")))
        ' The "Injust" classification must map to the F65 type.
        Assert.Equal(sF.DaIDFaltaPelaLetra("F65"), f65)
        ' Saving the classification creates the record from the notice key, the type and the day,
        ' which removes the person from the unclassified list.
        sF.SaveClassificacaoRegistoFalta(pk, 0, id, CInt(injust("PK_ClassificacaoFalta")), f65, #2026-11-16#, 3, "Sem aviso", 0, "", "", "", "", "diretor")
        Assert.DoesNotContain(sF.GetListaFaltasPorClassificar(#2026-11-01#, #2026-11-30#, 0), Function(x) x._FKPessoal = pk)

        Dim linha = Pagina(pk).Single
        Assert.Equal("Injust", linha._ClassificacaoFaltaSigla)
        ' Before marking, the "Venc." column shows "--".
        Assert.Equal("--", linha.Descontou_Vencimento)
        ' Marking takes a list of record keys, so several records can be marked in one call.
        sF.MarcaDescontouVencimento(New List(Of Integer) From {linha.PK_FaltaFuncionario}, True, "vencimentos")
        Assert.Equal("Sim", Pagina(pk).Single.Descontou_Vencimento)
        ' The salary service must also see the record as tied to a deduction.
        Assert.True(New UtilVencimentosFaltasService().VerificaFaltaAssociadaVencimento(linha.PK_FaltaFuncionario))
    End Sub

    Private Shared Sub Sessao()
        ' A new HTTP context is installed first, because the next line writes into
        ' HttpContext.Current.Session.
        System.Web.HttpContext.Current = Programa.CriaContexto()
        System.Web.HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        ' Profile access and global variables are loaded after the session user is set, in this
        ' order.
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        ' UserHelper's members are Shared, so these years stay set for every later test in the
        ' process until something changes them.
        UserHelper.AnoLetivoAtivoNaSessao = 2026
        UserHelper.AnoCivilAtivoNaSessao = UserHelper.AnoCivilPrograma
    End Sub

    Private Shared Function Controlo(Of T)(Ecra As System.Windows.Forms.Control, Nome As String) As T
        ' Controls.Find with True searches all nested controls; Single fails on zero or several
        ' matches. CObj is needed because DirectCast cannot convert a Control to an unconstrained
        ' type parameter directly.
        Return DirectCast(CObj(Ecra.Controls.Find(Nome, True).Single()), T)
    End Function

    Private Shared Sub Dispara(Ecra As Object, Metodo As String, ParamArray Args As Object())
        ' The handler is private, so it is found by name among non-public instance methods and
        ' invoked with the given sender and event arguments. A misspelt name leaves GetMethod
        ' returning Nothing and the Invoke call fails.
        Ecra.GetType().GetMethod(Metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ecra, Args)
    End Sub

    ''' <summary>Handles the screen's messages until the condition holds (at most 20 s).</summary>
    Private Shared Function Espera(Condicao As Func(Of Boolean)) As Boolean
        ' The deadline is fixed once; the loop checks the condition before each wait.
        Dim ate = Date.Now.AddSeconds(20)
        Do Until Condicao() OrElse Date.Now > ate
            ' DoEvents lets the screen process queued messages; the 20 ms sleep keeps the loop
            ' from spinning.
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' The condition is evaluated once more, so a timeout returns False and the caller's
        ' Assert.True fails rather than hanging.
        Return Condicao()
    End Function

    ''' <summary>MenuPessoal opens a teacher's and a non-teaching staff member's record on the absence page of their year, with their notice.</summary>
    <Fact>
    Public Sub MenuPessoal_FichaMostraFaltasDocenteENaoDocente()
        Sessao()
        Dim doc = NovaPessoa(91011, True), nd = NovaPessoa(91012, False)
        ' The teacher's notice is dated inside the active school year and the non-teaching one
        ' inside the program's civil year, so each falls within its own page.
        sF.GravaComunicacaoFaltas(doc, New List(Of Date) From {New Date(UserHelper.AnoLetivoAtivoNaSessao, 10, 5)}, 0, Nothing, False, "Consulta", 0, False, "P", "prof")
        sF.GravaComunicacaoFaltas(nd, New List(Of Date) From {New Date(UserHelper.AnoCivilPrograma, 3, 4)}, 0, Nothing, False, "Tribunal", 0, False, "P", "func")
        ' The menu is placed in a form that is shown before PopulateForm, the order every screen
        ' test here keeps.
        Dim menu As New MenuPessoal With {.Dock = DockStyle.Fill}
        Dim janela As New Form
        janela.Controls.Add(menu)
        janela.Show()
        menu.PopulateForm()
        Dim lista = Controlo(Of DataGridView)(menu, "DGListaProfessores")
        For Each pk In {doc, nd}
            Dim linha = lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal = pk)
            ' A click on column 1 of the person's row opens that person's record in the menu.
            Dispara(menu, "DGListaProfessores_CellClick", lista, New DataGridViewCellEventArgs(1, linha.Index))
            ' Teachers and non-teaching staff get different page controls, each with its own grid
            ' name.
            Dim pagina As System.Windows.Forms.Control = If(pk = doc, menu.Controls.Find("TabRegistoDocente1", True).Single(), menu.Controls.Find("TabRegistoNaoDocente1", True).Single())
            ' Each page must list exactly the one notice saved above.
            Assert.Equal(1, Controlo(Of DataGridView)(pagina, If(pk = doc, "DGListaFaltasDocente", "DGListaFaltasNaoDocente")).Rows.Count)
        Next
        janela.Close()
    End Sub

    ''' <summary>TabRegistoNaoDocente: two absence records selected together are deleted together by Apagar ("Apagar Faltas selecionadas?").</summary>
    <Fact>
    Public Sub NaoDocente_ApagaFaltasSelecionadas()
        Sessao()
        Dim nd = NovaPessoa(91014, False)
        For Each dia In {4, 5}
            ' Two F65 records on consecutive days of the program's civil year, so both show on the
            ' non-teaching page.
            sF.GravaFaltasNormal(0, nd, New Date(UserHelper.AnoCivilPrograma, 3, dia).ToString("dd-MM-yyyy"), 0, sF.DaIDFaltaPelaLetra("F65"), False, 0, "", "", False, 0, "", "", 0, 1, False, "", "", "servicos", False)
        Next
        Dim menu As New MenuPessoal With {.Dock = DockStyle.Fill}
        Dim ecra As New Form
        ecra.Controls.Add(menu)
        ecra.Show()
        menu.PopulateForm()
        Dim lista = Controlo(Of DataGridView)(menu, "DGListaProfessores")
        Dispara(menu, "DGListaProfessores_CellClick", lista, New DataGridViewCellEventArgs(1, lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal = nd).Index))
        Dim pagina = menu.Controls.Find("TabRegistoNaoDocente1", True).Single()
        Dim grelha = Controlo(Of DataGridView)(pagina, "DGListaFaltasNaoDocente")
        Assert.Equal(2, grelha.Rows.Count)
        ' Row 0 becomes current and row 1 is added to the selection, giving the two selected rows
        ' the delete should act on.
        grelha.CurrentCell = grelha.Rows(0).Cells(3)
        grelha.Rows(1).Selected = True
        ' Clica raises Click as a user would; the confirmation box opens next.
        Clica(pagina, "btApagarFalta")
        ' The confirmation is accepted through its AcceptButton, the same as pressing Enter.
        Janela("MyYesOrNoMessageBox").AcceptButton.PerformClick()
        ' Both selected records are removed from the grid.
        Assert.Equal(0, grelha.Rows.Count)
        ecra.Close()
    End Sub

    ''' <summary>A teacher's own record (MenuPessoalDND opens it through TabsPessoal): the absence page is the notices-only one, with the notice.</summary>
    <Fact>
    Public Sub FichaPropria_DocenteSoComunicacoes()
        Sessao()
        Dim doc = NovaPessoa(91013, True)
        sF.GravaComunicacaoFaltas(doc, New List(Of Date) From {#2026-10-06#}, 0, Nothing, False, "Consulta", 0, False, "P", "prof")
        ' The years are set on the control before PopulateForm, so its pages load the matching
        ' periods.
        Dim fichas As New TabsPessoal With {.Dock = DockStyle.Fill, .AnoCivil = UserHelper.AnoCivilPrograma, .Anolectivo = UserHelper.AnoLetivoAtivoNaSessao}
        Dim janela As New Form
        janela.Controls.Add(fichas)
        janela.Show()
        ' PopulateForm is called with True for the teacher's own record.
        fichas.PopulateForm(doc, True)
        Dim propria = fichas.Controls.Find("TabRegistoDocente_SoMarcacao1", True).Single()
        ' The notice shows on the notices-only page.
        Assert.Equal(1, Controlo(Of DataGridView)(propria, "DGListaFaltasDocente").Rows.Count)
        ' The full teacher page on the same control stays empty.
        Assert.Equal(0, Controlo(Of DataGridView)(fichas.Controls.Find("TabRegistoDocente1", True).Single(), "DGListaFaltasDocente").Rows.Count)
        janela.Close()
    End Sub

    ''' <summary>The other school of this database; the session's school is the sending one.</summary>
    Private Shared Sub EscolaDestino()
        ' Insert or overwrite, so the receiving school has the same name and code on every run and
        ' a rerun does not fail on the existing key.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Escola (PK_Escola, NomeEscola, CodigoEscolaMISI) VALUES (91, 'Escola Destino', 'T2') ON DUPLICATE KEY UPDATE NomeEscola = 'Escola Destino', CodigoEscolaMISI = 'T2'")
        ' UserHelper values are Shared, so the session keeps these values for later tests until
        ' one changes them, as the receiving test does further down.
        UserHelper.EscolaCodigoEscolaMISI = "T1"
        UserHelper.EscolaNomeEscola = "Escola Origem"
    End Sub

    ''' <summary>JEnviarProcessos: the school found by its MISI code is a school of this database; the ticked record is sent and waits there.</summary>
    <Fact>
    Public Sub Transferencia_EnviadaAOutraEscolaDaBase()
        Sessao()
        EscolaDestino()
        Dim pk = NovaPessoa(91101, False)
        ' Earlier transfers of this person are removed, so the received list holds exactly one
        ' entry for the name.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM TransferenciasPessoal WHERE FK_Pessoal = @p", SQL.Parameter("p", pk))
        Dim j As New JEnviarProcessos
        j.PopulateForm()
        j.Show()
        Controlo(Of TextBox)(j, "txtCodigoMISI").Text = "T2"
        ' The Enter-key handler is invoked directly with no sender or arguments after the code has
        ' been typed.
        Dispara(j, "txtCodigoMISI_EnterKeyDown", Nothing, Nothing)
        ' The school lookup can finish after the handler returns, so the test waits up to 20 s for
        ' the staff panel instead of asserting at once.
        Assert.True(Espera(Function() Controlo(Of Panel)(j, "pnlFuncionarios").Visible))
        Assert.Equal("Escola Destino", Controlo(Of TextBox)(j, "txtEscolaMISI").Text)
        Dim grelha = Controlo(Of DataGridView)(j, "DGListaProfessores")
        ' Ticking the dgtExpImp cell of this person's row selects the one record to send.
        grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal = pk).Cells("dgtExpImp").Value = True
        Controlo(Of Button)(j, "btOk").PerformClick()
        ' The newest yes-or-no box is the confirmation raised by OK.
        Dim pergunta = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last()
        ' Buttons are searched among the box's controls and their direct children. The Concat with
        ' TryCast adds top-level controls that are buttons themselves, and the Nothing entries are
        ' skipped by the First predicate.
        pergunta.Controls.Cast(Of System.Windows.Forms.Control).SelectMany(Function(c) c.Controls.OfType(Of System.Windows.Forms.Button)().Concat({TryCast(c, System.Windows.Forms.Button)})).
            First(Function(b) b IsNot Nothing AndAlso b.Text.Contains("Sim")).PerformClick()
        ' The success message is awaited, since sending may complete after the click returns.
        Assert.True(Espera(Function() System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Any(Function(m) m.ConteudoMensagem.Contains("Processo recebido: Pessoa 91101"))))
        Dim recebidos = New TransferenciaDePessoal().GetTransferenciasRecebidas("T2").Rows.Cast(Of DataRow).Where(Function(r) CStr(r("Nome")) = "Pessoa 91101").ToList
        Assert.Single(recebidos)
        ' The origin school's name comes from the session value set in EscolaDestino.
        Assert.Equal("Escola Origem", recebidos(0)("NomeEscolaOrigem"))
        ' Message boxes are closed before the screen, so none is left for later tests.
        For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList : m.Close() : Next
        j.Close()
    End Sub

    ''' <summary>
    ''' The receiving school's transfer tab: the received record opens against its own record of the person (same NIF); the address
    ''' differs and is marked; with identification and qualifications accepted, its record takes them, and the transfer leaves the list.
    ''' </summary>
    <Fact>
    Public Sub Transferencia_RecebidaComparadaEAceite()
        Sessao()
        EscolaDestino()
        Dim origem = NovaPessoa(91102, False), atual = NovaPessoa(91103, False)
        ' Both people share one NIF but differ in Morada, and only the origin has a qualification.
        ' The comparison therefore has one differing field and one list to accept.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET NumContribuinte = '291102003', Morada = IF(PK_Pessoal = @o, 'Rua Nova 1', 'Rua Velha') WHERE PK_Pessoal IN (@o, @a);" &
              "DELETE FROM PessoalHabilitacoes WHERE IDFuncionario IN (@o, @a); INSERT INTO PessoalHabilitacoes (IDFuncionario, Habilitacao, Curso) VALUES (@o, 'Mestrado', 'Matemática');" &
              "DELETE FROM TransferenciasPessoal WHERE FK_Pessoal = @o", SQL.Parameter("o", origem), SQL.Parameter("a", atual))
        Dim t As New TransferenciaDePessoal
        ' CreateDirectory returns without error when the folder already exists, so reruns reuse
        ' it.
        Dim pasta = IO.Path.Combine(IO.Path.GetTempPath(), "faltastransf") : IO.Directory.CreateDirectory(pasta)
        ' The origin's record is generated, compressed into the temporary folder and read back as
        ' the bytes a transfer carries.
        Dim bytes = IO.File.ReadAllBytes(t.CompactaFicheiro(t.GeraFicheiro(New Dictionary(Of Integer, Boolean) From {{origem, False}}), pasta))
        ' Saved as sent to T2, which EscolaDestino registered as a school of this database.
        t.SaveTransferenciaPessoal(True, "T2", "Escola Destino", origem, "Pessoa 91102", "Colocação", bytes, "teste")

        ' The session switches to the receiving school, so its transfer tab lists what was sent to
        ' T2.
        UserHelper.EscolaCodigoEscolaMISI = "T2"
        Dim fichas As New TabsPessoal With {.Dock = DockStyle.Fill, .AnoCivil = UserHelper.AnoCivilPrograma, .Anolectivo = UserHelper.AnoLetivoAtivoNaSessao}
        Dim janela As New Form
        janela.Controls.Add(fichas)
        janela.Show()
        ' The receiving school's own record of the person is opened, since the comparison matches
        ' on NIF.
        fichas.PopulateForm(atual, False)
        Dim recebidos = Controlo(Of DataGridView)(fichas, "DGRecebidos")
        ' Column 1 holds the person's name and column 0 the sending school's name.
        Dim linha = recebidos.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "Pessoa 91102")
        Assert.Equal("Escola Origem", linha.Cells(0).Value)
        ' A double-click on the row opens the comparison control inside the record.
        Dispara(fichas, "DGRecebidos_CellDoubleClick", recebidos, New DataGridViewCellEventArgs(0, linha.Index))

        Dim comparacao = Controlo(Of ctrAtualizaDados_Transf)(fichas, "CtrTransf")
        Dim morada = Controlo(Of TextBox)(comparacao, "TxtMorada")
        Assert.Equal("Rua Nova 1", morada.Text)
        ' A left border width of 3 is how the differing address is marked.
        Assert.Equal(3, morada.BorderWidth.Left)
        Assert.Equal("Mestrado", Controlo(Of DataGridView)(comparacao, "DGHabilitacoesAcademicas").Rows(0).Cells(0).Value)
        Controlo(Of CheckBox)(comparacao, "chkAceitarIdentificacao").Checked = True
        Controlo(Of CheckBox)(comparacao, "chkAceitarHabilitacoes").Checked = True
        ' Accepting with both boxes ticked copies the identification and the qualifications into
        ' the receiving record.
        Dispara(comparacao, "btAceitarPedido_Click", Nothing, EventArgs.Empty)

        ' The receiving record now holds the incoming address and the incoming course.
        Assert.Equal("Rua Nova 1", SQL.Q(SQL.BdItem.Pessoal, "SELECT Morada FROM Pessoal WHERE PK_Pessoal = @a", SQL.Parameter("a", atual)).Rows(0)(0))
        Assert.Equal("Matemática", SQL.Q(SQL.BdItem.Pessoal, "SELECT Curso FROM PessoalHabilitacoes WHERE IDFuncionario = @a", SQL.Parameter("a", atual)).Rows(0)(0))
        ' After acceptance the comparison control is removed and the transfer leaves the received
        ' list.
        Assert.Empty(fichas.Controls.Find("CtrTransf", True))
        Assert.DoesNotContain(recebidos.Rows.Cast(Of System.Windows.Forms.DataGridViewRow), Function(r) CStr(r.Cells(1).Value) = "Pessoa 91102")
        janela.Close()
    End Sub

    ''' <summary>A received person the school has no record of: the whole record is added as its next process, without the sending school's user link.</summary>
    <Fact>
    Public Sub Transferencia_PessoaNovaNaEscolaFicaComProcessoProprio()
        Sessao()
        Dim origem = NovaPessoa(91104, True)
        ' Any other person with the same NIF is deleted, so the receiving side finds no match. A
        ' user link and one year of service time are set so that what happens to each on import
        ' can be checked.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET NumContribuinte = '291104005', Fk_TabelaUtilizadores = 990007 WHERE PK_Pessoal = @o;" &
              "DELETE FROM Pessoal WHERE NumContribuinte = '291104005' AND PK_Pessoal <> @o; DELETE FROM TransferenciasPessoal WHERE FK_Pessoal = @o;" &
              "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @o; INSERT INTO PessoalTempoServico (IDFuncionario, Ano, AnoDescricao, Antiguidade) VALUES (@o, 2025, '2025/2026', 365)",
              SQL.Parameter("o", origem))
        Dim t As New TransferenciaDePessoal
        Dim pasta = IO.Path.Combine(IO.Path.GetTempPath(), "faltastransf") : IO.Directory.CreateDirectory(pasta)
        t.SaveTransferenciaPessoal(True, "T2", "Escola Destino", origem, "Pessoa 91104", "",
                                   IO.File.ReadAllBytes(t.CompactaFicheiro(t.GeraFicheiro(New Dictionary(Of Integer, Boolean) From {{origem, False}}), pasta)), "teste")
        ' The received request's key is read from the T2 list by name.
        Dim pedido = CInt(t.GetTransferenciasRecebidas("T2").Select("Nome = 'Pessoa 91104'")(0)("PK"))
        Dim recebido = t.LeProcessoRecebido(pedido)
        ' Before acceptance, the request paired with Item2 yields 0.
        Assert.Equal(0, t.DaPessoalAtualTransferido(recebido.Item1._ImportarRegisto, recebido.Item2))
        ' The expected process number is computed before acceptance. For example, if the highest
        ' Numproc is 91104 the new record should get 91105.
        Dim proximo = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Numproc) + 1 FROM Pessoal").Rows(0)(0))

        ' A second argument of 0 means no existing record is matched, so acceptance returns the
        ' key of a newly added person.
        Dim novo = t.AceitaProcessoTransferido(pedido, 0, recebido.Item1._ImportarRegisto, New List(Of String), "teste")
        Dim r = SQL.Q(SQL.BdItem.Pessoal, "SELECT Numproc, Nome, Docente, Fk_TabelaUtilizadores FROM Pessoal WHERE PK_Pessoal = @n", SQL.Parameter("n", novo)).Rows(0)
        Assert.Equal(proximo, CInt(r("Numproc")))
        Assert.Equal("Pessoa 91104", r("Nome"))
        Assert.Equal("S", r("Docente"))
        ' The sending school's user link is not carried over, so the column is NULL.
        Assert.True(IsDBNull(r("Fk_TabelaUtilizadores")))
        Assert.Equal(365, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Antiguidade FROM PessoalTempoServico WHERE IDFuncionario = @n", SQL.Parameter("n", novo)).Rows(0)(0)))
        ' After acceptance, the same lookup with the new key gives back the origin person's key.
        Assert.Equal(origem, t.DaPessoalAtualTransferido(recebido.Item1._ImportarRegisto, novo))
        ' The added person and both people's service-time rows are removed, so reruns of the
        ' Numproc assertion start from the same state.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario IN (@o, @n); DELETE FROM Pessoal WHERE PK_Pessoal = @n", SQL.Parameter("o", origem), SQL.Parameter("n", novo))
    End Sub

    ''' <summary>Signs in through the login screen as a user of the profile, linked to the staff record when one is given.</summary>
    Private Shared Sub EntraComo(login As String, perfil As String, Optional pkPessoal As Integer = 0)
        System.Web.HttpContext.Current = Programa.CriaContexto()
        ' The user is created only when missing, so reruns sign in with the same account and
        ' password.
        If System.Web.Security.Membership.GetUser(login) Is Nothing Then
            Call New PessoalService().CreateUtilizador(login, "Segredo1!", login, New List(Of String) From {perfil}, login, "admin")
        End If
        ' Linking the staff record to the user lets the own-record screens find the person after
        ' sign-in.
        If pkPessoal <> 0 Then SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @u WHERE PK_Pessoal = @p",
                                     SQL.Parameter("u", InovarServices.InovarMembership.GetPkUtilizador(login)), SQL.Parameter("p", pkPessoal))
        ' Sign-in goes through the login screen's own method, which must succeed for the rest of
        ' the test to run as that profile.
        Assert.True(New frmLogin().Entrar(login, "Segredo1!"))
        ' The school year is taken from the first four characters of the year text. For example,
        ' "2026/2027" gives 2026.
        UserHelper.AnoLetivoAtivoNaSessao = CInt(Left(UserHelper.AnoLectivoTexto, 4))
    End Sub

    ''' <summary>The control's click, as the user's.</summary>
    Private Shared Sub Clica(Ecra As System.Windows.Forms.Control, Nome As String)
        ' OnClick is a protected member of Control, so it is reached by reflection. This raises
        ' Click on any control type, not only those offering PerformClick.
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(Ecra.Controls.Find(Nome, True).Single(), {EventArgs.Empty})
    End Sub

    ''' <summary>The text of the message box the screen opened, which is then closed.</summary>
    Private Shared Function Mensagem() As String
        ' The newest OK box's text is read first.
        Dim texto = DirectCast(Janela("MyOKMessageBox"), MyOKMessageBox).ConteudoMensagem
        ' Then every OK box is closed, so the next Mensagem call cannot pick up an older message.
        For Each c In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList : c.Close() : Next
        Return texto
    End Function

    Private Shared Function TextoPdf(nome As String) As String
        ' The file is looked for under the configured downloads folder by the report's name.
        Dim f = IO.Path.Combine(IO.Path.GetFullPath(Configuration.ConfigurationManager.AppSettings("PastaDownloads")), nome)
        ' The file must exist and have been written within the last minute. This stops a PDF left
        ' by an earlier run from being read.
        Assert.True(Espera(Function() IO.File.Exists(f) AndAlso IO.File.GetLastWriteTime(f) > Date.Now.AddMinutes(-1)))
        Using d = UglyToad.PdfPig.PdfDocument.Open(f)
            ' Text from all pages is joined and every space removed. Assertions therefore compare
            ' texts such as "Pessoa" & pk without a space.
            Return String.Join(" ", d.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
        End Using
    End Function

    ''' <summary>The newest open window of the class named.</summary>
    Private Shared Function Janela(Nome As String) As System.Windows.Forms.Form
        ' Last with a predicate throws when no open window has that class name, which fails the
        ' test at the lookup.
        Return System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Last(Function(f) f.GetType().Name = Nome)
    End Function

    ''' <summary>
    ''' A teacher (or non-teaching staff member) signed in opens the own record (MenuPessoalDND)
    ''' and communicates an absence (JComunicacaoDocente / NaoDocente); one dated in the past or on a day already
    ''' communicated is refused with the code's message, and the notice's e-mail lands in the pickup folder. The executive
    ''' authorises it (JAutorizacao*), the services register it (JRegisto*), the executive rules on it (JDespacho*), each
    ''' from the person's absence page in MenuPessoal; the services' PE014 and the person's own PE007 (PE020) show it.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub Fluxo_ComunicadaAutorizadaRegistadaDespachadaNosMapas(Docente As Boolean)
        ' Separate keys for the two InlineData cases, so the teacher and non-teaching runs do not
        ' share data.
        Dim pk = NovaPessoa(If(Docente, 91020, 91021), Docente)
        ' The suffix completes control and form names, such as DGListaFaltasDocente or
        ' JComunicacaoNaoDocente.
        Dim Tipo = If(Docente, "Docente", "NaoDocente")
        Dim dia = Date.Today.AddDays(1)
        ' Starts tomorrow and skips weekends and holidays, so the chosen day is always one a
        ' notice can be made for.
        Do While dia.DayOfWeek = DayOfWeek.Saturday OrElse dia.DayOfWeek = DayOfWeek.Sunday OrElse sF.VerificaDataEFeriado(dia) : dia = dia.AddDays(1) : Loop
        ' The school's settings: notices need the executive's authorisation and are e-mailed to the direction.
        Dim config = SQL.Q(SQL.BdItem.Pessoal, "SELECT AutorizacaoFaltasExecutivo, EmailsParaComunicacaoFaltas FROM Config WHERE Pk_Config = 1").Rows(0)
        ' The previous values were read just above, so the Finally block can put them back.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET AutorizacaoFaltasExecutivo = 1, EmailsParaComunicacaoFaltas = 'direcao@escola.example' WHERE Pk_Config = 1")
        Dim ecra As New Form
        ' The culture the program's Sub Main sets.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' With pt-PT set, the date concatenated into the expected duplicate message is formatted
        ' the way the screen formats it.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.GetCultureInfo("pt-PT")
        Dim proprio = If(Docente, "prof.faltas@escola.example", "func.faltas@escola.example")
        Try
            ' Signs in as the person, linking the account to pk, so MenuPessoalDND opens this
            ' person's own record.
            EntraComo(proprio, If(Docente, "Docente", "Não Docente"), pk)
            Dim ficha As New MenuPessoalDND With {.Dock = DockStyle.Fill}
            ecra.Controls.Add(ficha)
            ecra.Show()
            ficha.PopulateForm()
            ' Teachers get the notices-only page and non-teaching staff the full page.
            Dim propria = ficha.Controls.Find(If(Docente, "TabRegistoDocente_SoMarcacao1", "TabRegistoNaoDocente1"), True).Single()
            Dim grelha = Controlo(Of DataGridView)(propria, "DGListaFaltas" & Tipo)
            Dim pasta = IO.Path.GetFullPath(Configuration.ConfigurationManager.AppSettings("PastaEmails"))
            ' Mail files are counted before the attempts; only the accepted notice should add one.
            Dim antes = If(IO.Directory.Exists(pasta), IO.Directory.GetFiles(pasta).Length, 0)

            ' Three attempts: a week before the day is refused as past, the day itself is
            ' accepted, and the same day again is refused as already communicated.
            For Each d In {dia.AddDays(-7), dia, dia}
                Clica(propria, "btNovaComunicacao")
                Dim c = Janela("JComunicacao" & Tipo)
                Controlo(Of DateTimePicker)(c, "dtpDataInicioFalta").Value = d
                If Docente Then
                    Controlo(Of CheckBox)(c, "chkT1").Checked = True
                    ' Ticking two periods gives the Tempos of 2 expected for teachers below.
                    Controlo(Of CheckBox)(c, "chkT2").Checked = True
                End If
                Controlo(Of TextBox)(c, If(Docente, "txtDescricaoMotivo", "txtObservacoes")).Text = "Consulta médica"
                ' The row count before saving tells the first accepted save apart from the repeat.
                Dim linhas = grelha.Rows.Count
                Clica(c, "CmdGravar")
                If d < Date.Today Then
                    Assert.Equal("A data de início da falta não pode ser inferior ao dia de hoje.", Mensagem())
                    c.Close()
                ElseIf linhas = 0 Then
                    ' An accepted notice closes its dialog, so it is no longer visible.
                    Assert.False(c.Visible)
                Else
                    ' The message embeds the day through string concatenation, which uses the
                    ' current culture set above.
                    Assert.Equal("Já existe um pedido de Marcação para o dia '" & dia & "'.", Mensagem())
                    c.Close()
                End If
            Next
            ' Only one of the three attempts reached the page.
            Assert.Equal(1, grelha.Rows.Count)
            Assert.Equal("P", Pagina(pk).Single.Tipo_Autorizacao)
            ' Teachers carry the two ticked periods; non-teaching notices have none.
            Assert.Equal(If(Docente, 2, 0), Pagina(pk).Single.Tempos)
            ' The two refused attempts sent no mail.
            Assert.Equal(antes + 1, IO.Directory.GetFiles(pasta).Length)
            Dim email = IO.File.ReadAllText(IO.Directory.GetFiles(pasta).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last)
            Assert.Contains("direcao@escola.example", email)
            Dim corpo = email.Substring(email.IndexOf(vbCrLf & vbCrLf)).Trim
            If email.Contains("Content-Transfer-Encoding: base64") Then corpo = Text.Encoding.UTF8.GetString(Convert.FromBase64String(corpo))
            Assert.Contains("Pessoa " & pk, corpo)
            Assert.Contains(dia.ToString("dd-MM-yyyy"), corpo)

            ' The services' side: the person's absence page in MenuPessoal; a double-click opens the step of the profile.
            Dim passos As New List(Of Tuple(Of String, String, Action(Of System.Windows.Forms.Form))) From {
                Tuple.Create(Of String, String, Action(Of System.Windows.Forms.Form))("Executivo", "JAutorizacao",
                    Sub(f)
                        ' Each tuple holds the profile to sign in as, the dialog class prefix
                        ' expected from the double-click, and the action that completes that
                        ' dialog.
                        Controlo(Of RadioButton)(f, "rdbAutorizo").Checked = True
                        Clica(f, "CmdGravar")
                    End Sub),
                Tuple.Create(Of String, String, Action(Of System.Windows.Forms.Form))("Administrativo", "JRegisto",
                    Sub(f)
                        ' Code "65" selects F65, which the page and the maps are checked for
                        ' afterwards.
                        Controlo(Of TextBox)(f, "txtCodigoFalta").Text = "65"
                        Clica(f, If(Docente, "btGravar", "CmdGravar"))
                    End Sub),
                Tuple.Create(Of String, String, Action(Of System.Windows.Forms.Form))("Executivo", "JDespacho",
                    Sub(f)
                        Controlo(Of RadioButton)(f, "rdbDeferido").Checked = True
                        Clica(f, "CmdGravar")
                    End Sub)}
            ' Declared outside the loop, so the last step's menu and grid are still at hand for
            ' the final checks.
            Dim menu As MenuPessoal = Nothing
            Dim faltas As DataGridView = Nothing
            For Each passo In passos
                ' The previous screen is closed before signing in as a different user.
                ecra.Close()
                EntraComo(If(passo.Item1 = "Executivo", "executivo.faltas@escola.example", "servicos.faltas@escola.example"), passo.Item1)
                menu = New MenuPessoal With {.Dock = DockStyle.Fill}
                ecra = New Form
                ecra.Controls.Add(menu)
                ecra.Show()
                menu.PopulateForm()
                Dim lista = Controlo(Of DataGridView)(menu, "DGListaProfessores")
                Dispara(menu, "DGListaProfessores_CellClick", lista, New DataGridViewCellEventArgs(1,
                        lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal = pk).Index))
                ' The page control and its grid are found by names built from the kind of person.
                Dim tab = menu.Controls.Find("TabRegisto" & Tipo & "1", True).Single()
                faltas = Controlo(Of DataGridView)(tab, "DGListaFaltas" & Tipo)
                Dim separador = DirectCast(tab.Parent.Parent, System.Windows.Forms.TabPage)
                ' The page sits two levels below its TabPage; that tab is brought forward before
                ' the double-click.
                DirectCast(separador.Parent, System.Windows.Forms.TabControl).SelectedTab = separador
                faltas.CurrentCell = faltas.Rows(0).Cells(1)
                Dim abertas = System.Windows.Forms.Application.OpenForms.Count
                Dispara(tab, "DGListaFaltas" & Tipo & "_CellDoubleClick", faltas, New DataGridViewCellEventArgs(1, 0))
                ' The double-click must open exactly one new form, which is then found at the
                ' previous count's index.
                Assert.Equal(abertas + 1, System.Windows.Forms.Application.OpenForms.Count)
                Dim dialogo = System.Windows.Forms.Application.OpenForms(abertas)
                ' For example, the first step on a teacher expects a JAutorizacaoDocente dialog.
                Assert.Equal(passo.Item2 & Tipo, dialogo.GetType().Name)
                passo.Item3.Invoke(dialogo)
                ' Confirmation messages from each step are closed before the next sign-in.
                For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList : m.Close() : Next
            Next
            Dim linha = Pagina(pk).Single
            Assert.Equal("A", linha.Tipo_Autorizacao)
            Assert.StartsWith("F65 - ", linha.NomeFalta)
            Assert.True(linha.Deferido)
            ' The grid from the last step must show the ruling in one of the row's cells.
            Assert.Contains(faltas.Rows(0).Cells.Cast(Of System.Windows.Forms.DataGridViewCell), Function(c) "Deferido".Equals(c.Value))

            ' PE014 of the services' identification bar, for the day.
            EntraComo("servicos.faltas@escola.example", "Administrativo")
            ' The menu is populated again under the services sign-in before its PE141 report
            ' button is used.
            menu.PopulateForm()
            ' First is used because several controls can carry this name; the button inside is
            ' clicked.
            Clica(menu.Controls.Find("PE141", True).First(), "cmdReport")
            Dim datas = Janela("EscolherEntreDatas")
            Controlo(Of DateTimePicker)(datas, "dtpDataInicio").Value = dia
            Controlo(Of DateTimePicker)(datas, "dtpDataFim").Value = dia
            ' The date window is narrowed to the single day before printing, so PE014 covers only
            ' this absence.
            Clica(datas, "BtImprimir")
            Dim pe014 = TextoPdf("PE014.pdf")
            ' Spaces are removed by TextoPdf, hence "Pessoa" & pk with no space.
            Assert.Contains("Pessoa" & pk, pe014)
            Assert.Contains("Deferido", pe014)

            ' The person's own map (PE007 for teachers, PE020 for the others): the own row comes ticked.
            ecra.Close()
            ' The account is already linked to pk from the first sign-in, so no key is passed this
            ' time.
            EntraComo(proprio, If(Docente, "Docente", "Não Docente"))
            ficha = New MenuPessoalDND With {.Dock = DockStyle.Fill}
            ecra = New Form
            ecra.Controls.Add(ficha)
            ecra.Show()
            ficha.PopulateForm()
            ' Teachers print from PE071 and non-teaching staff from PE201; in both, the person's
            ' own row comes ticked.
            Clica(ficha.Controls.Find(If(Docente, "PE071", "PE201"), True).Single(), "cmdReport")
            Clica(Janela("EscolherFuncionariosP005"), "btImprimir")
            Dim mapa = TextoPdf(If(Docente, "PE007.pdf", "PE020.pdf"))
            Assert.Contains("Pessoa" & pk, mapa)
            ' The F65 record appears in the map under its type's description.
            Assert.Contains("Injustificada", mapa)
        Finally
            ' Culture, screen and Config are restored whatever failed, so the settings do not leak
            ' into other tests.
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            ecra.Close()
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET AutorizacaoFaltasExecutivo = @a, EmailsParaComunicacaoFaltas = @e WHERE Pk_Config = 1",
                  SQL.Parameter("a", config(0)), SQL.Parameter("e", config(1)))
        End Try
    End Sub

    ''' <summary>JRegistoNaoDocente in a mainland school: a sick-leave absence (F1) with the shipped SNS convention, whose number fills in, is saved.</summary>
    <Fact>
    Public Sub Registo_DoencaComConvencaoDoSNS()
        Sessao()
        ' A Shared setting that stays on for later tests unless something resets it.
        UserHelper.EscolaEscolaContinente = True
        Dim pk = NovaPessoa(91030, False)
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.GetCultureInfo("pt-PT")
        ' The key and year are set before PopulateForm, which loads the dialog for this person.
        Dim j As New JRegistoNaoDocente With {.PK_Pessoal = pk, .Ano_Lectivo = 2026}
        j.PopulateForm(Nothing, pk, "Pessoa 91030")
        j.Show()
        Try
            Controlo(Of DateTimePicker)(j, "dtpDataInicioFalta").Value = #2026-10-13#
            Controlo(Of TextBox)(j, "txtNumeroDias").Text = "1"
            Controlo(Of TextBox)(j, "txtCodigoFalta").Text = "1"
            ' Choosing convention 1 fills its number and disables the text box.
            Controlo(Of ComboBox)(j, "cmbConvencao").SelectedValue = 1
            Assert.False(Controlo(Of TextBox)(j, "txtConvencao").Enabled)
            Controlo(Of TextBox)(j, "txtCedulaMedica").Text = "12345"
            Controlo(Of TextBox)(j, "txtCodigoCS").Text = "1234"
            Controlo(Of TextBox)(j, "txtDescricaoCS").Text = "Centro de Saúde"
            Clica(j, "CmdGravar")
            ' "inválid" matches both inválido and inválida, so any validation message fails the
            ' test.
            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.ConteudoMensagem.Contains("inválid")))
            Dim linha = Pagina(pk).Single
            Assert.StartsWith("F1 - ", linha.NomeFalta)
            ' The convention number is saved with six zero-padded digits.
            Assert.Equal("000001", sF.GetFaltaFuncionario(linha.PK_FaltaFuncionario).Numero_Convencao)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList : m.Close() : Next
            j.Close()
        End Try
    End Sub

    ''' <summary>JRegistoNaoDocente registers a notice of 3 hours with its 3 hours (the Horas box, keyed by Integers, was
    ''' given the notice's Decimal and opened empty), and the record reopened for rectification shows them and is saved again.</summary>
    <Fact>
    Public Sub Registo_ComunicacaoDeHorasERetificacao()
        Sessao()
        Dim pk = NovaPessoa(91043, False)
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.GetCultureInfo("pt-PT")
        ' A notice of 3D hours, authorised ("A"), to be registered through the non-teaching
        ' dialog.
        sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {#2026-10-14#}, 0, Nothing, False, "Consulta", 3D, False, "A", "servicos")
        Try
            For i = 1 To 2 ' the notice registered, then its record rectified, with the ids the absence page hands on
                ' Each pass reloads the page row. The first pass carries only the notice key; the
                ' second also carries the record key created by the first save.
                Dim linha = New FaltasNaoDocenteLoader().LoadFrom(pk, 2026).Single()
                Dim j As New JRegistoNaoDocente With {.PK_Pessoal = pk, .Ano_Lectivo = 2026, .idComunicacaoFalta = linha.idComunicacaoFalta, .idFaltaFuncionario = linha.idFaltaFuncionario}
                j.PopulateForm(Nothing, pk, "Pessoa 91043")
                j.Show()
                ' The Horas combo must open showing 3 in both passes, from the notice and then
                ' from the record.
                Assert.Equal("3", Controlo(Of ComboBox)(j, "cmbHoras").Text)
                Controlo(Of TextBox)(j, "txtCodigoFalta").Text = "65"
                Clica(j, "CmdGravar")
                Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.ConteudoMensagem.Contains("inválid")))
                ' The hours are saved as 3 each time and are not lost on rectification.
                Assert.Equal(3D, Pagina(pk).Single.Horas)
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            ' Message boxes and any registration dialog still open are closed whatever the
            ' assertions did.
            For Each f In System.Windows.Forms.Application.OpenForms.OfType(Of System.Windows.Forms.Form)().Where(Function(x) TypeOf x Is MyOKMessageBox OrElse TypeOf x Is JRegistoNaoDocente).ToList : f.Close() : Next
        End Try
    End Sub

    ''' <summary>One's own record: double-clicking one's own pending notice opens it read-only (no authorisation, no Gravar), for a teacher and a non-teaching member.</summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub FichaPropria_ComunicacaoSoDeLeitura(Docente As Boolean)
        Dim pk = NovaPessoa(If(Docente, 91031, 91032), Docente)
        Dim Tipo = If(Docente, "Docente", "NaoDocente")
        ' A pending notice a week ahead, so it is still the person's own open notice.
        sF.GravaComunicacaoFaltas(pk, New List(Of Date) From {Date.Today.AddDays(7)}, 0, Nothing, False, "Consulta", 0, False, "P", "prof")
        EntraComo(If(Docente, "prof.faltas@escola.example", "func.faltas@escola.example"), If(Docente, "Docente", "Não Docente"), pk)
        Dim ficha As New MenuPessoalDND With {.Dock = DockStyle.Fill}
        Dim ecra As New Form
        ecra.Controls.Add(ficha)
        ecra.Show()
        Try
            ficha.PopulateForm()
            Dim propria = ficha.Controls.Find(If(Docente, "TabRegistoDocente_SoMarcacao1", "TabRegistoNaoDocente1"), True).Single()
            ' Double-clicking the first row of the own page opens the full notice window.
            Dispara(propria, "DGListaFaltas" & Tipo & "_CellDoubleClick", Controlo(Of DataGridView)(propria, "DGListaFaltas" & Tipo), New DataGridViewCellEventArgs(1, 0))
            Dim j = Janela("JFaltasCompleta" & Tipo)
            Dim Todos As Func(Of System.Windows.Forms.Control, IEnumerable(Of System.Windows.Forms.Control)) = Function(c) c.Controls.Cast(Of System.Windows.Forms.Control).SelectMany(Function(x) {x}.Concat(Todos(x)))
            ' The authorisation option is shown but disabled.
            Assert.False(Todos(j).Single(Function(c) c.Text = "Autorizo").Enabled)
            ' The save button is hidden rather than disabled.
            Assert.False(Todos(j).Single(Function(c) c.Text = "Gravar").Visible)
            j.Close()
        Finally
            ecra.Close()
        End Try
    End Sub

    ''' <summary>Diversos » Tabelas (TabTabelas) for a full-access user: "+" and "X" show; a type is added through JInserirFalta and deleted.</summary>
    <Fact>
    Public Sub TabelaTiposFalta_AdicionaEApaga()
        Sessao()
        ' Removes a leftover type from an earlier run, matched by description or by code, so the
        ' add can succeed.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Faltas WHERE Descr = 'Tipo de teste 91040' OR Letra = 'F91040'")
        Dim tab As New TabTabelas With {.Dock = DockStyle.Fill}
        Dim ecra As New Form
        ecra.Controls.Add(tab)
        ecra.Show()
        Try
            tab.PopulateForm()
            ' Under Sessao's user both buttons are visible.
            Assert.True(Controlo(Of Button)(tab, "btNovoTipoDeFalta").Visible)
            Assert.True(Controlo(Of Button)(tab, "btApagarTipoDeFalta").Visible)
            Clica(tab, "btNovoTipoDeFalta")
            Dim j = Janela("JInserirFalta")
            Assert.False(Controlo(Of TextBox)(j, "txtTipoFalta").ReadOnly)
            ' The code is typed, as the proposed next one depends on the types other tests left (and F142-F144 are not listed).
            Controlo(Of TextBox)(j, "txtCodigoFalta").Text = "91040"
            Controlo(Of TextBox)(j, "txtTipoFalta").Text = "Tipo de teste 91040"
            ' Message boxes already open are recorded, so only those raised by this save are
            ' inspected.
            Dim avisos = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList
            Clica(j, "CmdGravar")
            ' Except leaves the new boxes only; any message text after saving fails the test.
            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Except(avisos).Select(Function(m) m.ConteudoMensagem))
            Dim grelha = Controlo(Of DataGridView)(tab, "DGListaDeFaltas")
            ' The new type is found by its description in column 1; its code in column 0 is used
            ' after deletion.
            Dim linha = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) "Tipo de teste 91040".Equals(r.Cells(1).Value))
            grelha.CurrentCell = linha.Cells(1)
            Clica(tab, "btApagarTipoDeFalta")
            ' The confirmation's Sim handler is invoked directly on the newest yes-or-no box.
            Dispara(System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last, "btSim_Click", Nothing, EventArgs.Empty)
            Assert.DoesNotContain(grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow), Function(r) "Tipo de teste 91040".Equals(r.Cells(1).Value))
            ' Once deleted, looking up the type by its code returns 0.
            Assert.Equal(0, sF.DaIDFaltaPelaLetra(CStr(linha.Cells(0).Value)))
        Finally
            ecra.Close()
        End Try
    End Sub

    ''' <summary>Diversos » Tabelas (TabTabelas) for a profile without full access: a double-click on a type opens it in JInserirFalta
    ''' only when the profile may edit, whatever its right to create.</summary>
    <Theory>
    <InlineData(False, True)>
    <InlineData(True, False)>
    Public Sub TabelaTiposFalta_DuploCliqueSoQuemEdita(Criar As Boolean, Editar As Boolean)
        Sessao()
        ' The profile's access is replaced by one Tabelas entry granting the create and edit
        ' rights of the case.
        UserHelper.LPerfis_Acesso_ = New List(Of configuracaodeAcesso) From {New configuracaodeAcesso(0, "Tabelas", 0, "Diversos", "Teste", Criar, Editar)}
        Dim tab As New TabTabelas With {.Dock = DockStyle.Fill}
        Dim ecra As New Form
        ecra.Controls.Add(tab)
        ecra.Show()
        Try
            tab.PopulateForm()
            Dim abertas = System.Windows.Forms.Application.OpenForms.OfType(Of JInserirFalta)().Count
            ' The double-click helper from VencimentosTests is used on the first row of the types
            ' grid.
            VencimentosTests.DuploClique(Controlo(Of DataGridView)(tab, "DGListaDeFaltas"), Controlo(Of DataGridView)(tab, "DGListaDeFaltas").Rows(0))
            ' A new JInserirFalta opens only when Editar is True, whatever Criar is.
            Assert.Equal(abertas + If(Editar, 1, 0), System.Windows.Forms.Application.OpenForms.OfType(Of JInserirFalta)().Count)
        Finally
            For Each j In System.Windows.Forms.Application.OpenForms.OfType(Of JInserirFalta)().ToList : j.Close() : Next
            ecra.Close()
            ' The full access list is loaded again, so later tests do not run under this
            ' restricted profile.
            Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        End Try
    End Sub

    ''' <summary>The "R" summary (JResumoFaltas, from ImprimirMapa007020 as PE020): a half-day absence counts half a day.</summary>
    <Fact>
    Public Sub Resumo_MeioDiaContaMeioDia()
        Sessao()
        Dim pk = NovaPessoa(91041, False)
        ' The call differs from the other F65 records only in the True after the two empty texts,
        ' which makes this a half-day record.
        sF.GravaFaltasNormal(0, pk, New Date(UserHelper.AnoCivilAtivoNaSessao, 3, 3).ToString("dd-MM-yyyy"), 0, sF.DaIDFaltaPelaLetra("F65"), False, 0, "", "", True, 0, "", "", 0, 1, False, "", "", "servicos", False)
        Dim j As New JResumoFaltas
        j.PopulateForm(False, pk)
        ' The summary's grid is the window's first control; its first row is the F65 line.
        Dim linha = DirectCast(j.Controls(0), DataGridView).Rows(0)
        Assert.Equal("F65 - Injustificada", linha.Cells(0).Value)
        ' The half day counts as 0.5 in the summary's days column.
        Assert.Equal(0.5D, CDec(linha.Cells(1).Value))
        j.Close()
    End Sub

    ''' <summary>A record the executive sent back ("Rectificar"), corrected by the services in JRegistoDocente (F51 to F52), waits for a new ruling: the page shows "--" and PE007 counts the day.</summary>
    <Fact>
    Public Sub Registo_RectificadoAguardaNovoDespacho()
        Dim pk = NovaPessoa(91042, True)
        ' An F51 record of 2 periods with no ruling.
        Dim id = sF.GravaFaltasNormal(0, pk, "10-11-2026", 2, sF.DaIDFaltaPelaLetra("F51"), False, 0, "", "", False, 0, "", "", 0, 1, False, "", "", "servicos", False)
        ' The False, False, True arguments send the record back for rectification with the reason
        ' "Tipo errado".
        sF.SaveDespachoFalta(id, False, False, True, "Tipo errado", "direcao")
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.GetCultureInfo("pt-PT")
        Dim ecra As New Form
        Try
            EntraComo("servicos.faltas@escola.example", "Administrativo")
            Dim menu As New MenuPessoal With {.Dock = DockStyle.Fill}
            ecra.Controls.Add(menu)
            ecra.Show()
            menu.PopulateForm()
            Dim lista = Controlo(Of DataGridView)(menu, "DGListaProfessores")
            ' Abre reopens the person's record; it is reused after saving to reload the page.
            Dim Abre = Sub() Dispara(menu, "DGListaProfessores_CellClick", lista, New DataGridViewCellEventArgs(1,
                           lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal = pk).Index))
            Abre()
            Dim tab = menu.Controls.Find("TabRegistoDocente1", True).Single()
            Dim faltas = Controlo(Of DataGridView)(tab, "DGListaFaltasDocente")
            faltas.CurrentCell = faltas.Rows(0).Cells(1)
            Dispara(tab, "DGListaFaltasDocente_CellDoubleClick", faltas, New DataGridViewCellEventArgs(1, 0))
            Dim j = Janela("JRegistoDocente")
            ' Code "52" changes the type to F52.
            Controlo(Of TextBox)(j, "txtCodigoFalta").Text = "52"
            Clica(j, "btGravar")
            ' The dialog hides itself once the save succeeds.
            Assert.False(j.Visible)
            Abre()
            ' After rectification the ruling date column shows "--" again.
            Assert.Equal("--", faltas.Rows(0).Cells("dgtDataDespacho").Value)
            ' The yearly map counts the day under F52.
            Assert.Single(New ImpressoesService().ImprimirMapa007020(pk, True, "2026/2027").Select("Motivo LIKE 'F52 - %'"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            ecra.Close()
        End Try
    End Sub

    ''' <summary>JEditarFaltaVencimento: a base-type user's change of the working-days box is saved with the deductions.</summary>
    <Fact>
    Public Sub FaltaVencimento_GravaDiasUteis()
        Sessao()
        ' A Shared setting that stays set for later tests in the process.
        UserHelper.TipoUtilizadorProgramaInovar_Base = True
        Dim f65 = sF.DaIDFaltaPelaLetra("F65")
        ' The current deduction row is kept, so the Finally block can put it back.
        Dim original = sF.DaListaFaltasDescontaVencimento(1).Single(Function(d) d.FK_Falta = f65)
        Try
            ' A fresh copy is read for the dialog, so the kept original is not altered by the
            ' form; Using disposes the dialog after the save.
            Using j As New JEditarFaltaVencimento With {.Detalhe = sF.DaListaFaltasDescontaVencimento(1).Single(Function(d) d.FK_Falta = f65)}
                j.PopulateForm()
                j.Show()
                ' The working-days box is toggled from its current value, so the test works
                ' whatever the stored setting was.
                Controlo(Of System.Windows.Forms.CheckBox)(j, "chkDiasUteis").Checked = Not original._FaltaDiasUteis
                Controlo(Of System.Windows.Forms.Button)(j, "CmdGravar").PerformClick()
            End Using
            ' The type's working-days flag now reports the toggled value.
            Assert.Equal(Not original._FaltaDiasUteis, sF.FaltaDeDiasUteis(f65))
        Finally
            ' The original row is saved back whatever the assertion did; the True differs from the
            ' False used in the earlier save.
            sF.GravaFaltaDescontaVencimento(original, "admin", True)
        End Try
    End Sub

End Class
