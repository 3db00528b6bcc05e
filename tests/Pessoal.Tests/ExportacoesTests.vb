Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports ICSharpCode.SharpZipLib.Zip
Imports InovarMais.Core
Imports ServidoresLocais

''' <summary>The exports and the outside services they reach, each through the local stand-in the settings name.</summary>
Public Class ExportacoesTests

    ''' <summary>A session as the start gives one, with the school's print name and the civil year the screens read.</summary>
    Private Shared Sub Sessao(escola As String)
        ' The session values and the loaders below need an HttpContext with a session, which
        ' CriaContexto supplies before anything reads Session.
        HttpContext.Current = Programa.CriaContexto()
        ' The user name goes into the session before the profile accesses and the global variables
        ' are loaded.
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        ' Set after the global load, so the loaded values cannot replace them. The print name also
        ' shapes download file names, with a space becoming an underscore: "Escola Municipio"
        ' gives Escola_Municipio.zip.
        UserHelper.EscolaNomeEscolaImpressao = escola
        UserHelper.AnoCivilAtivoNaSessao = 2026
    End Sub

    ''' <summary>
    ''' Reads a property, public or not, by name and converts it to T. An unknown name makes
    ''' GetProperty return Nothing, and the call then fails with a NullReferenceException.
    ''' </summary>
    Private Shared Function Membro(Of T)(o As Object, nome As String) As T
        Return CType(o.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o), T)
    End Function

    Private Shared Sub Chama(o As Object, metodo As String)
        ' Calls a non-public instance method as an event handler, with sender Nothing and
        ' EventArgs.Empty. It fits only handlers of (sender, e) shape, and a public method is not
        ' found.
        o.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function Download(nome As String) As String
        ' Downloads land under the PastaDownloads setting, taken relative to the working
        ' directory. If the setting is an absolute path, Path.Combine returns it as it stands.
        Return Path.Combine(Environment.CurrentDirectory, ConfigurationManager.AppSettings("PastaDownloads"), nome)
    End Function

    ''' <summary>The screen's background work ends on the screen's thread: messages are pumped until the download is there.</summary>
    Private Shared Sub EsperaDownload(f As String)
        ' Waits at most 30 seconds and returns quietly on timeout, so the caller's next read of
        ' the file is what fails.
        Dim limite = Date.Now.AddSeconds(30)
        While Not File.Exists(f) AndAlso Date.Now < limite
            ' DoEvents lets the screen's queued work run on this thread, and the short sleep keeps
            ' the loop from spinning.
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>MenuSIOE's connection test: the public service's ListAmbitos goes to the stand-in at the setting's address, for the reference date asked, and its answer comes back as the list of messages.</summary>
    <Fact>
    Public Sub SIOE_ListAmbitosChegaAoServicoDaDefinicao()
        ' Only an HttpContext is needed here; no session value is read.
        HttpContext.Current = Programa.CriaContexto()
        ' The local server listens at the address in the same setting the service reads, and it
        ' records each request it receives.
        Dim s As New ServidorSIOE(ConfigurationManager.AppSettings("SIOEPublicServiceUrl"))
        s.Start()
        Try
            ' The request must reach the server as ListAmbitos. An empty answer from the server
            ' becomes an empty message list.
            Dim msgs = SIOEPublicService.GetDetalheFichaTrabalhador("123456789", "chave", "041", "2025-01-01")
            Assert.Empty(msgs)
            Dim p = Assert.Single(s.Recebidos)
            ' The SOAPAction header keeps its surrounding quotes.
            Assert.Equal("""https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitos""", p.Cabecalhos("SOAPAction"))
            ' The date passed as the last argument is sent as dataPesquisa.
            Assert.Contains("<dataPesquisa>2025-01-01", p.Texto)
        Finally
            ' Stopping in Finally frees the listener for the next test, even after a failure.
            s.Stop()
        End Try
    End Sub

    ''' <summary>MenuFuncionariosMunicipios' export: the ticked staff member goes into Pessoal.xls of the school's zip, the unticked one does not, and each keeps the tick.</summary>
    <Fact>
    Public Sub Municipio_ZipComOsFuncionariosMarcados()
        Sessao("Escola Municipio")
        ' Matching on the name prefix lets the cleanup find this test's rows whatever keys earlier
        ' runs left behind.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteMun %'")
        ' The stored ticks are the reverse of those set in the grid below (Ana 0, Rui 1), so the
        ' final check proves the grid's ticks are written back.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumeroFuncionarioMunicipio, ExportarParaMunicipio) VALUES (9101, 'TesteMun Ana', 'S', '77', 0), (9102, 'TesteMun Rui', 'N', '78', 1)")
        Dim zip = Download("Escola_Municipio.zip")
        ' A stale zip from an earlier run would end the wait at once, so it is deleted first.
        File.Delete(zip)
        Using ecra As New MenuFuncionariosMunicipios
            ecra.PopulateForm()
            Dim grelha = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGFuncionarios")
            Dim coluna = Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtExpImp").Index
            For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In grelha.Rows
                ' Each row's Tag carries the staff DTO. Only the matching name is ticked, and
                ' every other row is unticked.
                r.Cells(coluna).Value = (CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).Nome = "TesteMun Ana")
            Next
            ' The click only starts the work; the zip appears once EsperaDownload has pumped the
            ' screen's messages.
            Chama(ecra, "btOk_Click")
            EsperaDownload(zip)
        End Using
        Using z As New ZipFile(zip)
            ' The zip holds exactly three workbooks, compared in name order.
            Assert.Equal({"Pessoal.xls", "Pessoal_Descendentes.xls", "Pessoal_Descontos.xls"}, z.Cast(Of ZipEntry).Select(Function(e) e.Name).OrderBy(Function(n) n).ToArray)
            Dim folha = New NPOI.HSSF.UserModel.HSSFWorkbook(z.GetInputStream(z.GetEntry("Pessoal.xls"))).GetSheetAt(0)
            ' LastRowNum is zero-based, so 1 means a header plus one staff row: the unticked
            ' member was left out.
            Assert.Equal(1, folha.LastRowNum)
            Dim linha = folha.GetRow(1).Cells.Select(Function(c) c.ToString).ToList
            Assert.Contains("TesteMun Ana", linha)
            Assert.Contains("77", linha)
        End Using
        ' ORDER BY Nome puts Ana before Rui, so row 0 is the ticked member and row 1 the unticked
        ' one.
        Dim marcas = SQL.Q(SQL.BdItem.Pessoal, "SELECT ExportarParaMunicipio FROM Pessoal WHERE Nome LIKE 'TesteMun %' ORDER BY Nome")
        Assert.True(CBool(marcas.Rows(0)(0)))
        Assert.False(CBool(marcas.Rows(1)(0)))
    End Sub

    ''' <summary>The open dialogs of a type (the program's dialogs return at once and stay open).</summary>
    Private Shared Function Abertos(Of T As System.Windows.Forms.Form)() As List(Of T)
        ' Returns a copy, so later opening or closing of forms does not change the list the caller
        ' holds.
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T).ToList
    End Function

    Private Shared Sub FechaTudo()
        ' ToList copies OpenForms before the loop, because closing a form removes it from that
        ' collection.
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList
            f.Close()
        Next
    End Sub

    ''' <summary>A school of its own with a payroll month (March 2026), a funds request of FF 111 and the month's bank file of two staff.</summary>
    Private Shared Sub EscolaDeTeste()
        ' Sessao reloads the globals first, then the school key is set, so every screen opened
        ' afterwards works on school 9650.
        Sessao("Escola SEPA")
        UserHelper.IDDaEscola = 9650
        ' Deletes run before inserts, children before parents: bank lines before bank files, log
        ' rows before exports. The funds-request delete is not limited to this school; it removes
        ' every request of that month. The bank lines take their parent key by selecting it from
        ' FicheiroBanco. Their amounts, 1200.5 and 1000, both on FF 111, give the SEPA total of
        ' 2200.50.
        For Each s In {"DELETE FROM Escola WHERE PK_Escola = 9650", "DELETE FROM VencimentosMeses WHERE Fk_Escola = 9650",
                       "DELETE FROM RequisicaoFundos WHERE Ano_Requisicao = 2026 AND Mes_Requisicao = 3",
                       "DELETE l FROM LinhaFicheiroBanco l JOIN FicheiroBanco f ON f.PK_FicheiroBanco = l.FK_FicheiroBanco WHERE f.FK_Escola = 9650",
                       "DELETE FROM FicheiroBanco WHERE FK_Escola = 9650",
                       "DELETE l FROM ExportacaoIGEFESepaLOG l JOIN ExportacaoIGEFESepa x ON x.PK_ExportacaoIGEFESepa = l.FK_ExportacaoIGEFESepa WHERE x.FK_Escola = 9650",
                       "DELETE FROM ExportacaoIGEFESepa WHERE FK_Escola = 9650", "DELETE FROM Feriados WHERE DataFeriado = '2026-04-03'",
                       "INSERT INTO Feriados (DataFeriado, NomeFeriado) VALUES ('2026-04-03', 'Sexta-feira Santa')",
                       "INSERT INTO Escola (PK_Escola, NomeEscola, CodigoEscolaMISI, Iban, Swift_Bic) VALUES (9650, 'Escola SEPA', '165000', 'PT50003506510000000000133', 'CGDIPTPL')",
                       "INSERT INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (9650, 2026, 3, 1)",
                       "INSERT INTO RequisicaoFundos (Ano_Requisicao, Mes_Requisicao, Numero_Requisicao, FF_Requisicao, Valor_Requisicao) VALUES (2026, 3, 1, 111, 2500)",
                       "INSERT INTO FicheiroBanco (FK_Escola, Ano_Ficheiro, Mes_Ficheiro) VALUES (9650, 2026, 3)",
                       "INSERT INTO LinhaFicheiroBanco (FK_FicheiroBanco, Nome_Funcionario, _IBANFuncionario, _BICSWIFTFuncionario, Fonte_Financiamento, Valor_Receber, Valor_111Receber) " &
                       "SELECT PK_FicheiroBanco, 'Ana Sepa', 'PT50001800000000000000011', 'BCOMPTPL', 111, 1200.5, 1200.5 FROM FicheiroBanco WHERE FK_Escola = 9650 UNION ALL " &
                       "SELECT PK_FicheiroBanco, 'Rui Sepa', 'PT50003300000000000000022', 'BCOMPTPL', 111, 1000, 1000 FROM FicheiroBanco WHERE FK_Escola = 9650"}
            ' Statements run one at a time in list order, so each INSERT … SELECT finds the rows
            ' inserted before it.
            SQL.X(SQL.BdItem.Pessoal, s)
        Next
    End Sub

    ''' <summary>The SEPA screen of the test school on March 2026, with the school's NIF that the file's initiating party needs (school 1's may be empty).</summary>
    Private Shared Function EcraSEPA() As MenuIGEFESEPA
        EscolaDeTeste()
        ' Set after EscolaDeTeste, so nothing loaded there comes after it. The initiating party of
        ' the generated file reads this value.
        UserHelper.EscolaNIFEscola = "600000001"
        ' Dialogs left open by earlier tests are closed, so the Single and Empty checks see only
        ' this screen's dialogs.
        FechaTudo()
        Dim ecra As New MenuIGEFESEPA
        ecra.PopulateForm()
        ' Year and month are chosen through the combos' values: the period the bank file was
        ' inserted for.
        Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAno").SelectedValue = 2026
        Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbMes").SelectedValue = 3
        Return ecra
    End Function

    ''' <summary>The transfer date of a SEPA file: a Saturday and a holiday are refused with the code's message; a working day goes on to the confirmation.</summary>
    <Fact>
    Public Sub SEPA_DataDeTransferenciaNaoPodeSerFimDeSemanaNemFeriado()
        Using ecra = EcraSEPA()
            ' The MISI code shown comes from the Escola row inserted for school 9650.
            Assert.Equal("165000", Membro(Of Gizmox.WebGUI.Forms.TextBox)(ecra, "txtCodigoEscola_Agrupamento").Text)
            Dim data = Membro(Of Gizmox.WebGUI.Forms.DateTimePicker)(ecra, "dtpDiaTransferencia")
            ' A Saturday, then the holiday the fixture inserted. Each must give the invalid-date
            ' message and open no confirmation.
            For Each recusada In {#4/4/2026#, #4/3/2026#}
                data.Value = recusada
                Chama(ecra, "BtEnviar_Click")
                Assert.Contains(Abertos(Of MyOKMessageBox)(), Function(m) m.ConteudoMensagem.Contains("Data para transferência inválida"))
                Assert.Empty(Abertos(Of MyYesOrNoMessageBox)())
                ' Closing everything between tries keeps the next try's checks from counting the
                ' earlier message.
                FechaTudo()
            Next
            ' The following Monday, a working day, passes the check and reaches the confirmation
            ' with no error box.
            data.Value = #4/6/2026#
            Chama(ecra, "BtEnviar_Click")
            Assert.Empty(Abertos(Of MyOKMessageBox)())
            Assert.Equal("Gerar e Gravar Ficheiro SEPA para o IGEFE", Assert.Single(Abertos(Of MyYesOrNoMessageBox)()).ConteudoMensagem)
            FechaTudo()
        End Using
    End Sub

    ''' <summary>MenuIGEFESEPA's send: the month's bank file becomes a pain.001 file of FF 111 that reaches the IGEFE stand-in, and the log row keeps IGEFE's answer and the zip.</summary>
    <Fact>
    Public Sub SEPA_FicheiroEnviadoAoIGEFE()
        Dim igefe As New ServidorIGEFE(ConfigurationManager.AppSettings("IGEFEUrl"))
        igefe.Start()
        Try
            Using ecra = EcraSEPA()
                Membro(Of Gizmox.WebGUI.Forms.DateTimePicker)(ecra, "dtpDiaTransferencia").Value = #4/6/2026#
                ' With the export box ticked, the generated file is sent to IGEFE as well as
                ' built.
                Membro(Of Gizmox.WebGUI.Forms.CheckBox)(ecra, "ckbExportar").Checked = True
                Chama(ecra, "BtEnviar_Click")
                ' Yes on the confirmation opens JIGEFESepaDetails, whose Gravar starts the send.
                Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
                Chama(Assert.Single(Abertos(Of JIGEFESepaDetails)()), "BtGravar_Click")
                ' The send ends in the background, so messages are pumped until this school's log
                ' row appears or 30 seconds pass.
                Dim limite = Date.Now.AddSeconds(30)
                While SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM ExportacaoIGEFESepaLOG l JOIN ExportacaoIGEFESepa x ON x.PK_ExportacaoIGEFESepa = l.FK_ExportacaoIGEFESepa WHERE x.FK_Escola = 9650").Rows.Count = 0 AndAlso Date.Now < limite
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
            End Using
            ' Exactly one request reached the server, on path /sepa.
            Dim p = Assert.Single(igefe.Recebidos)
            Assert.Equal("/sepa", p.Caminho)
            Dim log = SQL.Q(SQL.BdItem.Pessoal, "SELECT l.EnviouFicheiro, l.EnvioSucesso, l.RelatorioEnvio, l.FF, l.NomeFicheiro, l.Ficheiro FROM ExportacaoIGEFESepaLOG l " &
                            "JOIN ExportacaoIGEFESepa x ON x.PK_ExportacaoIGEFESepa = l.FK_ExportacaoIGEFESepa WHERE x.FK_Escola = 9650").Rows(0)
            Assert.True(CBool(log("EnviouFicheiro")))
            ' The report text is the assertion message, so a failed send shows IGEFE's answer.
            Assert.True(CBool(log("EnvioSucesso")), log("RelatorioEnvio").ToString)
            ' The report counts both bank lines, 1200.50 + 1000 = 2200.50, with the chosen
            ' transfer day as the execution date.
            Assert.Contains("2 transferências, total 2200.50 EUR, execução 2026-04-06", log("RelatorioEnvio").ToString)
            Assert.Equal("111", log("FF").ToString)
            ' The name is SEPA_, the MISI code, _, year and month as yyyyMM, _FF and the fund:
            ' SEPA_165000_202603_FF111.zip.
            Assert.Equal("SEPA_165000_202603_FF111.zip", log("NomeFicheiro").ToString)
            ' The stored zip matches, byte for byte, the body the server received.
            Assert.Equal(p.Corpo, CType(log("Ficheiro"), Byte()))
        Finally
            igefe.Stop()
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuMunicipioSIGA_V2's send, in the school's culture (pt-PT dates): the chosen staff member's absence of the year goes to SIGA (token, absence) through the stand-in, the log keeps the success and the spreadsheet is downloaded; a second search finds nothing left to send.</summary>
    <Fact>
    Public Sub SIGA_FaltaEnviadaERegistada()
        Dim siga As New ServidorSIGA(ConfigurationManager.AppSettings("SIGA_UrlBase"))
        siga.Start()
        ' The screens read and write dates in the school's culture. Both the thread's culture and
        ' the default for new threads are switched, and Finally restores them, setting the default
        ' back to Nothing.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-PT")
        System.Globalization.CultureInfo.DefaultThreadCurrentCulture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Sessao("Escola SIGA")
            ' The MISI code and the SIGA sign-in are set after Sessao, in UserHelper, where the
            ' send reads them.
            UserHelper.EscolaCodigoEscolaMISI = "165000"
            UserHelper.Escola_LoginFaltasSIGA = "escola"
            UserHelper.Escola_PasswFaltasSIGA = "segredo"
            ' Deletes go child first: SIGA send log, absences, staff, then the year's export log.
            ' After that one staff member gets one absence.
            For Each s In {"DELETE e FROM LogFaltasEnviadasSIGA e JOIN FaltasFuncionario ff ON ff.PK_FaltaFuncionario = e.FKFaltaFuncionario JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario WHERE p.Nome LIKE 'TesteSiga %'",
                           "DELETE ff FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario WHERE p.Nome LIKE 'TesteSiga %'",
                           "DELETE FROM Pessoal WHERE Nome LIKE 'TesteSiga %'", "DELETE FROM LogMunicipioExpFaltas WHERE Ano = 2026",
                           "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte, NumeroFuncionarioMunicipio) VALUES (9241, 'TesteSiga Eva', 'N', '245678901', '501')",
                           "INSERT INTO FaltasFuncionario (Id_Funcionario, Data_Falta, Horas) SELECT PK_Pessoal, '2026-03-10', 0 FROM Pessoal WHERE Nome = 'TesteSiga Eva'"}
                SQL.X(SQL.BdItem.Pessoal, s)
            Next
            FechaTudo()
            ' The absence key is how the local SIGA server indexes what it received.
            Dim ff = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT ff.PK_FaltaFuncionario FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario WHERE p.Nome = 'TesteSiga Eva'").Rows(0)(0))
            ' The file name carries the end date typed below, in dd-MM-yyyy form.
            Dim xls = Download("Exp_Faltas_Ate_31-03-2026.xls")
            File.Delete(xls)
            Using ecra As New MenuMunicipioSIGA_V2
                ecra.PopulateForm()
                ' dd-MM-yyyy, the form the masked box takes under pt-PT.
                Membro(Of Gizmox.WebGUI.Forms.MaskedTextBox)(ecra, "txtDataFim").Text = "31-03-2026"
                Dim func = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGFuncionarios")
                Dim colF = Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtExpImp").Index
                For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In func.Rows
                    r.Cells(colF).Value = (CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).Nome = "TesteSiga Eva")
                Next
                ' The search lists only the ticked member's unsent absences: one row here.
                Chama(ecra, "btProcuraFaltas_Click")
                Dim faltas = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGFaltas")
                Dim linha = Assert.Single(faltas.Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow))
                ' Only ticked absence rows are sent.
                linha.Cells(Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtEnviarFalta").Index).Value = True
                Chama(ecra, "btEnviarFaltas_Click")
                Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
                ' The spreadsheet's download marks the end of the background send.
                EsperaDownload(xls)
                Assert.True(File.Exists(xls))
                ' A second search finds no row, because the sent absence is now logged and
                ' excluded.
                Chama(ecra, "btProcuraFaltas_Click")
                Assert.Empty(faltas.Rows)
            End Using
            ' The received body carries the NIF, the date as yyyy-MM-dd, the school's MISI code,
            ' and the municipality number as mechanographicNumber.
            Dim recebida = siga.Faltas(ff)
            Assert.Equal("245678901", CStr(recebida("nif")))
            Assert.Equal("2026-03-10", CStr(recebida("faultDate")))
            Assert.Equal("165000", CStr(recebida("schoolMISI")))
            Assert.Equal("501", CStr(recebida("mechanographicNumber")))
            ' Both the run's header row and the absence's own row record success, and Info names
            ' the member and the date in pt-PT form.
            Dim log = SQL.Q(SQL.BdItem.Pessoal, "SELECT l.Sucesso, e.Sucesso, e.Info FROM LogMunicipioExpFaltas l JOIN LogFaltasEnviadasSIGA e ON e.FK_LogMunicipioExpFaltas = l.PK_LogMunicipioExpFaltas WHERE e.FKFaltaFuncionario = @ff", SQL.Parameter("ff", ff)).Rows(0)
            Assert.True(CBool(log(0)))
            Assert.True(CBool(log(1)))
            Assert.Contains("TesteSiga Eva em 10-03-2026 registada", log(2).ToString)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            System.Globalization.CultureInfo.DefaultThreadCurrentCulture = Nothing
            siga.Stop()
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuIGEFE's send: the month's files (staff, and absences of the month before, one of tempos as no day) go to the IGEFE stand-in with the GesEdu sign-in typed; the log keeps IGEFE's answer and which files carried the staff member.</summary>
    <Fact>
    Public Sub IGEFE_FicheirosDoMesEnviados()
        Dim igefe As New ServidorIGEFE(ConfigurationManager.AppSettings("IGEFEUrl"))
        igefe.Start()
        Try
            EscolaDeTeste()
            ' Fixture: a teacher with two absences in the month before the export month, one full
            ' day and one of 3 tempos.
            For Each s In {"DELETE l FROM ExportacaoIGEFELOG l JOIN ExportacaoIGEFE x ON x.PK_ExportacaoIGEFE = l.FK_ExportacaoIGEFE WHERE x.FK_Escola = 9650",
                           "DELETE FROM ExportacaoIGEFE WHERE FK_Escola = 9650",
                           "DELETE ff FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario WHERE p.Nome LIKE 'TesteIgefe %'",
                           "DELETE FROM Pessoal WHERE Nome LIKE 'TesteIgefe %'",
                           "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte, NumeroSS_DescontaCGA, IBAN) VALUES (9301, 'TesteIgefe Rui', 'S', '234567890', '12345678901', 'PT50000700000000000000033')",
                           "INSERT INTO FaltasFuncionario (Id_Funcionario, Data_Falta, Horas, Tempo) SELECT PK_Pessoal, d, 0, t FROM Pessoal, (SELECT '2026-02-10' AS d, 0 AS t UNION SELECT '2026-02-11', 3) x WHERE Nome = 'TesteIgefe Rui'"}
                SQL.X(SQL.BdItem.Pessoal, s)
            Next
            FechaTudo()
            Using ecra As New MenuIGEFE
                ecra.PopulateForm()
                Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAno").SelectedValue = 2026
                Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbMes").SelectedValue = 3
                ' Export is ticked and the GesEdu sign-in is typed; the send uses them as its
                ' credentials.
                Membro(Of Gizmox.WebGUI.Forms.CheckBox)(ecra, "ckbExportar").Checked = True
                Membro(Of Gizmox.WebGUI.Forms.TextBox)(ecra, "txtLoginGesEdu").Text = "gesedu"
                Membro(Of Gizmox.WebGUI.Forms.TextBox)(ecra, "txtSenhaGesEdu").Text = "senha"
                Chama(ecra, "BtEnviar_Click")
                Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
                ' The send runs in the background; the loop waits for this school's log row for up
                ' to 30 seconds.
                Dim limite = Date.Now.AddSeconds(30)
                While SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM ExportacaoIGEFELOG l JOIN ExportacaoIGEFE x ON x.PK_ExportacaoIGEFE = l.FK_ExportacaoIGEFE WHERE x.FK_Escola = 9650").Rows.Count = 0 AndAlso Date.Now < limite
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
            End Using
            Dim p = Assert.Single(igefe.Recebidos)
            ' One request, on path /pessoal.
            Assert.Equal("/pessoal", p.Caminho)
            ' Basic authentication: the Base64 of "login:password" in UTF-8.
            Assert.Equal("Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("gesedu:senha")), p.Cabecalhos("Authorization"))
            Using z As New ZipFile(New MemoryStream(p.Corpo))
                ' Le reads a zip entry as text with StreamReader's default UTF-8 decoding.
                Dim Le = Function(n As String) New StreamReader(z.GetInputStream(z.GetEntry(n))).ReadToEnd()
                ' Each line of Pessoal.txt starts with NIF, process number, name and the teacher
                ' flag.
                Assert.Contains("234567890;9301;TesteIgefe Rui;S;", Le("Pessoal.txt"))
                ' The absences sent are those of the month before the chosen month.
                Assert.Contains("234567890;2026-02-10;", Le("Assiduidade.txt"))
                ' The 3-tempos absence goes out with 0 days and 0 hours.
                Assert.Contains("234567890;2026-02-11;;0;0", Le("Assiduidade.txt"))
            End Using
            ' The per-staff log row tells which files carried this member: the staff and absences
            ' files did, the termination file did not.
            Dim log = SQL.Q(SQL.BdItem.Pessoal, "SELECT l.EnvioSucesso, l.RelatorioEnvio, g.FichPessoal, g.FichFaltas, g.FichCessacao FROM ExportacaoIGEFELOG l JOIN ExportacaoIGEFE x ON x.PK_ExportacaoIGEFE = l.FK_ExportacaoIGEFE " &
                            "JOIN ExportacaoIGEFELOGPessoal g ON g.FK_ExportacaoIGEFELOG = l.PK_ExportacaoIGEFELOG WHERE x.FK_Escola = 9650 AND g.Nome = 'TesteIgefe Rui'").Rows(0)
            Assert.True(CBool(log(0)), log(1).ToString)
            ' The report starts with the server's answer for Assiduidade.txt.
            Assert.StartsWith("Recebido: Assiduidade.txt:", log(1).ToString)
            Assert.True(CBool(log(2)))
            Assert.True(CBool(log(3)))
            Assert.False(CBool(log(4)))
        Finally
            igefe.Stop()
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuSIOE's workers' register: the staff in functions at the month's end with their pay of the month's bank file; one who left before is not in it.</summary>
    <Fact>
    Public Sub SIOE_RegistoDeTrabalhadoresDoMes()
        EscolaDeTeste()
        ' One member still in functions, and one whose functions ended in the month before.
        For Each s In {"DELETE FROM Pessoal WHERE Nome LIKE 'TesteSioe %'",
                       "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte) VALUES (9401, 'TesteSioe Ana', 'S', '212345678')",
                       "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte, Data_CessacaoFuncao) VALUES (9402, 'TesteSioe Luis', 'N', '223456789', '2026-02-15')",
                       "UPDATE LinhaFicheiroBanco l JOIN FicheiroBanco b ON b.PK_FicheiroBanco = l.FK_FicheiroBanco SET l.FK_Pessoal = (SELECT PK_Pessoal FROM Pessoal WHERE Nome = 'TesteSioe Ana'), l.Valor_Abonos = 1500 " &
                       "WHERE b.FK_Escola = 9650 AND l.Nome_Funcionario = 'Ana Sepa'"}
            SQL.X(SQL.BdItem.Pessoal, s)
        Next
        ' Deleted first, so EsperaDownload waits for this run's file.
        Dim xlsx = Download("SIOE_RegistoTrabalhadores.xlsx")
        File.Delete(xlsx)
        Using ecra As New MenuSIOE
            ecra.PopulateForm()
            Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAno").SelectedValue = 2026
            Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbMes").SelectedValue = 3
            Chama(ecra, "btnExportarExcel_Click")
            EsperaDownload(xlsx)
        End Using
        Dim folha = New NPOI.XSSF.UserModel.XSSFWorkbook(New MemoryStream(File.ReadAllBytes(xlsx))).GetSheetAt(0)
        ' Row 0 is the header; rows 1 to LastRowNum are staff.
        Dim linhas = Enumerable.Range(1, folha.LastRowNum).Select(Function(i) folha.GetRow(i).Cells.Select(Function(c) c.ToString).ToList).ToList
        Dim ana = Assert.Single(linhas, Function(l) l.Contains("TesteSioe Ana"))
        ' The columns start with NIF, process number and name, and the last is the month's pay
        ' from the bank line.
        Assert.Equal({"212345678", "9401", "TesteSioe Ana"}, ana.Take(3))
        Assert.Equal("1500", ana.Last)
        ' A termination before the month's end leaves the member out.
        Assert.DoesNotContain(linhas, Function(l) l.Contains("TesteSioe Luis"))
    End Sub

    ''' <summary>MenuFSE03 on an axis: the month's line of the assigned staff member comes from the month's pay, the entity's SS rate and the month's React hours; once saved it goes into the Excel of the chosen months, with the account chosen in the grid as its code and the member's React hours.</summary>
    <Fact>
    Public Sub React_FSE03DoMesGravadoEExportado()
        EscolaDeTeste()
        ' The school year text feeds the exported file's name.
        UserHelper.AnoLectivoTexto = "2025/2026"
        UserHelper.EscolaCodigoEscolaMISI = "165000"
        ' Deletes go child first: FSE03 lines, assignments, then axis. INSERT IGNORE keeps account
        ' 6421 if it already exists. The member has an SS rate of 23.75 and an assignment of 100
        ' hours with 20 in Marco, and the first bank line gives 1200 in allowances.
        For Each s In {"DELETE f FROM PessoalReactFSE03 f JOIN ReactEixo e ON e.PK_ReactEixo = f.FK_ReactEixo WHERE e.FK_Escola = 9650",
                       "DELETE r FROM PessoalReact r JOIN ReactEixo e ON e.PK_ReactEixo = r.FK_ReactEixo WHERE e.FK_Escola = 9650",
                       "DELETE FROM ReactEixo WHERE FK_Escola = 9650", "DELETE FROM Pessoal WHERE Nome LIKE 'TesteReact %'",
                       "INSERT IGNORE INTO ReactContasContab VALUES ('6421', 'Remunerações pessoal docente', 'Vencimento')",
                       "INSERT INTO ReactEixo (FK_Escola, Descricao) VALUES (9650, 'Eixo Teste')",
                       "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte, DescontoEntidade_SS) VALUES (9501, 'TesteReact Ana', 'S', '256789012', 23.75)",
                       "INSERT INTO PessoalReact (AnoLetivo, FK_ReactEixo, FK_Pessoal, TotalHoras, Marco) SELECT 2025, e.PK_ReactEixo, p.PK_Pessoal, 100, 20 FROM ReactEixo e, Pessoal p WHERE e.FK_Escola = 9650 AND p.Nome = 'TesteReact Ana'",
                       "UPDATE LinhaFicheiroBanco l JOIN FicheiroBanco b ON b.PK_FicheiroBanco = l.FK_FicheiroBanco SET l.FK_Pessoal = (SELECT PK_Pessoal FROM Pessoal WHERE Nome = 'TesteReact Ana'), l.Valor_Abonos = 1200 " &
                       "WHERE b.FK_Escola = 9650 AND l.Nome_Funcionario = 'Ana Sepa'"}
            SQL.X(SQL.BdItem.Pessoal, s)
        Next
        ' The axis key generated for school 9650.
        Dim eixo = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_ReactEixo FROM ReactEixo WHERE FK_Escola = 9650").Rows(0)(0))
        ' The name is the MISI code, the axis description with spaces as underscores, and the
        ' school year with its slash as an underscore.
        Dim xls = Download("165000_Eixo_Teste_2025_2026.xls")
        File.Delete(xls)
        ' MenuFSE03 is a control, so it is docked in a form that is shown before PopulateForm.
        Using janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1400, 700)}, ecra As New MenuFSE03 With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            janela.Controls.Add(ecra)
            janela.Show()
            ecra.PopulateForm(eixo, "Eixo Teste")
            ' Month values take the form year##month.
            Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAnoMes").SelectedValue = "2026##3"
            Dim grelha = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGPessoal")
            Dim linha = Assert.Single(grelha.Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow))
            ' ((1200 + 23,75 % of it) x 14) / (35 h x 48) = 12,38 an hour, 20 hours in March.
            Assert.Equal(12.38, CDbl(linha.Cells(Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtPOCH").Index).Value))
            ' 1200 × 1.2375 = 1485; × 14 = 20790; / 1680 = 12.375, shown as 12.38. Then 12.38 × 20
            ' = 247.6, so the total comes from the rounded rate; the unrounded rate would give
            ' 247.5.
            Assert.Equal(247.6, CDbl(linha.Cells(Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtTotalImputado").Index).Value))
            ' The account chosen in the grid's combo, then another cell.
            grelha.CurrentCell = linha.Cells(Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtCmbConta").Index)
            ' The combo is the grid's editing control only while the cell is in edit mode. Moving
            ' the current cell away commits the choice.
            grelha.BeginEdit(True)
            CType(grelha.EditingControl, System.Windows.Forms.ComboBox).SelectedValue = "6421"
            grelha.CurrentCell = linha.Cells(0)
            Chama(ecra, "btnGravar_Click")
            ' Gravar stores the chosen account as ContaContabGeral on the axis' line.
            Assert.Equal("6421", SQL.Q(SQL.BdItem.Pessoal, "SELECT ContaContabGeral FROM PessoalReactFSE03 WHERE FK_ReactEixo = @e", SQL.Parameter("e", eixo)).Rows(0)(0))
            Chama(ecra, "btExportar_Click")
            ' Export opens JExportaExcelFSE03, which lists one month, the only one saved.
            Dim j = Assert.Single(Abertos(Of JExportaExcelFSE03)())
            Dim meses = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(j, "DGMeses")
            Dim mes = Assert.Single(meses.Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow))
            ' Ticking the Excel column picks the months that are exported.
            mes.Cells(Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(j, "dgtExcel").Index).Value = True
            Chama(j, "btImprimir_Click")
        End Using
        FechaTudo()
        Dim folha = New NPOI.HSSF.UserModel.HSSFWorkbook(New MemoryStream(File.ReadAllBytes(xls))).GetSheetAt(0)
        Dim l = folha.GetRow(1).Cells.Select(Function(c) c.ToString).ToList
        ' The first cells are the month and year, the MISI code, the name of school row 1, the NIF
        ' and the name.
        Assert.Equal({"Março/2026", "165000", CStr(SQL.Q(SQL.BdItem.Pessoal, "SELECT NomeEscola FROM Escola WHERE PK_Escola = 1").Rows(0)(0)), "256789012", "TesteReact Ana"}, l.Take(5))
        Assert.Contains("247.6", l)
        Assert.Contains("6421", l)
        ' Credito Horario Atribuido and Horas Dadas CH: the hours and March's hours, as the Horas screen shows them.
        Assert.Equal({"100", "20"}, l.Skip(16).Take(2))
    End Sub

    ''' <summary>JControloAcessosSIGE (municipal portal): the staff member's accesses of the period, as the school's access control (the stand-in the setting names) received them from the readers, fill the grid; one outside the period does not.</summary>
    <Fact>
    Public Sub SIGE_AcessosDoPeriodo()
        Dim sige As New ServidorSIGE(ConfigurationManager.AppSettings("SIGEUrl"))
        sige.Start()
        Try
            Sessao("Escola SIGE")
            ' The portal address is the same setting the local server listens on.
            UserHelper.PortalUnicardSIGE = ConfigurationManager.AppSettings("SIGEUrl")
            ' Posts three accesses to the server's api/acessos as the readers would: two in March
            ' and one on the first of April.
            Using c As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                c.Headers("Content-Type") = "application/json"
                For Each a In {"{""nif"":""267890123"",""data"":""2026-03-09T08:15:00"",""pontoAcesso"":""Portaria"",""sentido"":""Entrada""}",
                               "{""nif"":""267890123"",""data"":""2026-03-09T17:40:00"",""pontoAcesso"":""Portaria"",""sentido"":""Saída""}",
                               "{""nif"":""267890123"",""data"":""2026-04-01T08:00:00"",""pontoAcesso"":""Portaria"",""sentido"":""Entrada""}"}
                    c.UploadString(ConfigurationManager.AppSettings("SIGEUrl") & "api/acessos", a)
                Next
            End Using
            FechaTudo()
            Using j As New JControloAcessosSIGE
                ' The member is handed over in a DTO list, with the same NIF the posted accesses
                ' carry.
                j.PopulateForm(New List(Of InovarServices.DALDTOs.DTOListaPessoal) From {New InovarServices.DALDTOs.DTOListaPessoal With {.PK_Pessoal = 1, .NumProcesso = 9601, .Nome = "TesteSige Rita", .NIF_Funcionario = "267890123"}})
                Membro(Of Gizmox.WebGUI.Forms.DateTimePicker)(j, "dtpDataInicioFalta").Value = #3/1/2026#
                Membro(Of Gizmox.WebGUI.Forms.DateTimePicker)(j, "dtpDataFimFalta").Value = #3/31/2026#
                Chama(j, "btProcurar_Click")
                Dim grelha = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(j, "DGAcessos")
                ' Rows arrive in the background; the loop waits for up to 20 seconds.
                Dim limite = Date.Now.AddSeconds(20)
                While grelha.Rows.Count = 0 AndAlso Date.Now < limite
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
                ' Each row is flattened to its cell texts joined by "|".
                Dim linhas = grelha.Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of Gizmox.WebGUI.Forms.DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToList
                ' The April access falls outside the March period and is left out.
                Assert.Equal(2, linhas.Count)
                Assert.StartsWith("9601|TesteSige Rita|", linhas(0))
                ' The exit, the later access, comes first, so rows run from newest to oldest.
                Assert.EndsWith("|Portaria|Saída", linhas(0))
                Assert.EndsWith("|Portaria|Entrada", linhas(1))
            End Using
        Finally
            sige.Stop()
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuFuncionariosEVVOTOR's staff export: the ticked staff go into the V08 and ADM workbooks of the school's zip; a ticked one with no municipality number stops it with the list of such staff.</summary>
    <Fact>
    Public Sub EVVOTOR_LivrosV08EADM()
        Sessao("Escola EVVOTOR")
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteEvv %'")
        ' One member with a municipality number and one without.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte, NumeroFuncionarioMunicipio) VALUES (9701, 'TesteEvv Ines', 'N', '278901234', '812'), (9702, 'TesteEvv Joao', 'N', '289012345', NULL)")
        Dim zip = Download("Escola_EVVOTOR.zip")
        File.Delete(zip)
        FechaTudo()
        Using ecra As New MenuFuncionariosEVVOTOR
            ecra.PopulateForm()
            Dim grelha = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGFuncionarios")
            Dim coluna = Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtExpImp").Index
            ' Two passes: first with both members ticked (sem True), then with only the one that
            ' has a number.
            For Each sem In {True, False}
                For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In grelha.Rows
                    Dim n = CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).Nome
                    r.Cells(coluna).Value = (n = "TesteEvv Ines" OrElse (sem AndAlso n = "TesteEvv Joao"))
                Next
                Chama(ecra, "btListagemFunc_Click")
                Dim limite = Date.Now.AddSeconds(20)
                ' Waits until the zip appears or a message box opens, whichever comes first, for
                ' up to 20 seconds.
                While Not File.Exists(zip) AndAlso Abertos(Of MyOKMessageBox)().Count = 0 AndAlso Date.Now < limite
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
                If sem Then
                    ' The refusal names the member with no number, and no zip is written.
                    Assert.Contains("Sem número de município: TesteEvv Joao", Assert.Single(Abertos(Of MyOKMessageBox)()).ConteudoMensagem)
                    Assert.False(File.Exists(zip))
                    FechaTudo()
                End If
            Next
        End Using
        Using z As New ZipFile(zip)
            Dim nomes = z.Cast(Of ZipEntry).Select(Function(e) e.Name).OrderBy(Function(n) n).ToList
            ' Two workbooks, ADM and V08, whose names begin with a prefix followed by the entity.
            Assert.Equal(2, nomes.Count)
            Assert.StartsWith("ADM_Entidade_", nomes(0))
            Assert.StartsWith("V08_Entidade_", nomes(1))
            Dim v08 = New NPOI.XSSF.UserModel.XSSFWorkbook(z.GetInputStream(z.GetEntry(nomes(1)))).GetSheetAt(0)
            ' One data row under the header, because the member without a number was not ticked on
            ' the second pass.
            Assert.Equal(1, v08.LastRowNum)
            ' A V08 row starts with municipality number, name and NIF.
            Assert.Equal({"812", "TesteEvv Ines", "278901234"}, v08.GetRow(1).Cells.Take(3).Select(Function(c) c.ToString))
        End Using
    End Sub

    ''' <summary>The LORRIRIA absences file (MenuFuncionariosMunicipios): each absence goes with the code the link table gives its type, the Social Security one for staff with an 11-digit SS number and the CGA one for the others; an absence of tempos counts no day.</summary>
    <Fact>
    Public Sub LORRIRIA_FaltasComCodigoSSouCGA()
        Sessao("Escola LORRIRIA")
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' pt-PT governs the dates typed in the screen and those written to the file.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-PT")
        Try
            ' Fixture: absence type 56 for both members on one day, and type 52, by tempos, for
            ' the CGA member. The link table maps 56 to an SS code and a CGA code; type 52 has no
            ' link.
            For Each s In {"DELETE ff FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario WHERE p.Nome LIKE 'TesteLor %'",
                           "DELETE FROM Pessoal WHERE Nome LIKE 'TesteLor %'",
                           "INSERT INTO Pessoal (Numproc, Nome, Docente, NumeroFuncionarioMunicipio, NumeroSS_DescontaCGA) VALUES (9801, 'TesteLor SS', 'N', '901', '12345678901'), (9802, 'TesteLor CGA', 'S', '902', '7654321')",
                           "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Horas) SELECT PK_Pessoal, 56, '2026-03-10', 0 FROM Pessoal WHERE Nome LIKE 'TesteLor %'",
                           "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Tempo, Horas) SELECT PK_Pessoal, 52, '2026-03-11', 2, 0 FROM Pessoal WHERE Nome = 'TesteLor CGA'",
                           "REPLACE INTO LigacaoFaltasLORRIRIA (FK_Falta, CodigoSS, CodigoCGA) VALUES (56, 'SS-FER', 'CGA-FER')"}
                SQL.X(SQL.BdItem.Pessoal, s)
            Next
            ' The name is the print name with an underscore, then _Faltas_ and the period in
            ' yyyy-MM-dd.
            Dim txt = Download("Escola_LORRIRIA_Faltas_2026-03-01_2026-03-31.txt")
            File.Delete(txt)
            FechaTudo()
            Using ecra As New MenuFuncionariosMunicipios
                ecra.PopulateForm()
                Dim grelha = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGFuncionarios")
                Dim coluna = Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtExpImp").Index
                For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In grelha.Rows
                    r.Cells(coluna).Value = CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).Nome.StartsWith("TesteLor ")
                Next
                Membro(Of Gizmox.WebGUI.Forms.MaskedTextBox)(ecra, "txtDataInicioLORRIRIA").Text = "01-03-2026"
                Membro(Of Gizmox.WebGUI.Forms.MaskedTextBox)(ecra, "txtDataFimLORRIRIA").Text = "31-03-2026"
                Chama(ecra, "btListagemFaltasLORRIRIA_Click")
                Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
            End Using
            ' Each line holds the municipality number, the date in dd-MM-yyyy, the code, the days
            ' and a last field of 0. The 11-digit SS number gets SS-FER and the 7-digit one gets
            ' CGA-FER. Type 52, with no link, falls back to F52 with 0 days because it is by
            ' tempos. The lines are sorted, so their order in the file is not checked.
            Assert.Equal({"901;10-03-2026;SS-FER;1;0", "902;10-03-2026;CGA-FER;1;0", "902;11-03-2026;F52;0;0"}, File.ReadAllText(txt).Split({vbCrLf}, StringSplitOptions.None).OrderBy(Function(l) l))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuIGEFESEPA for a month whose bank file was not saved: the code's message names the month and nothing is built or logged.</summary>
    <Fact>
    Public Sub SEPA_SemFicheiroDoBancoNaoExporta()
        Using ecra = EcraSEPA()
            ' The bank file is removed after the screen opened, so only the send's own check can
            ' catch its absence.
            SQL.X(SQL.BdItem.Pessoal, "DELETE l FROM LinhaFicheiroBanco l JOIN FicheiroBanco f ON f.PK_FicheiroBanco = l.FK_FicheiroBanco WHERE f.FK_Escola = 9650")
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroBanco WHERE FK_Escola = 9650")
            Membro(Of Gizmox.WebGUI.Forms.DateTimePicker)(ecra, "dtpDiaTransferencia").Value = #4/6/2026#
            Chama(ecra, "BtEnviar_Click")
            Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
            ' The month is named through Utils.DaNomeMes(3, False), the same call the expected
            ' text is built with.
            Assert.Equal("Ainda não gravou o ficheiro para o banco do mês " & Utils.DaNomeMes(3, False) & " (verifique o menu 'Banco')", Assert.Single(Abertos(Of MyOKMessageBox)()).ConteudoMensagem)
            ' Nothing was built: no details dialog opened.
            Assert.Empty(Abertos(Of JIGEFESepaDetails)())
        End Using
        ' No export row was written either.
        Assert.Equal(0, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM ExportacaoIGEFESepa WHERE FK_Escola = 9650").Rows(0)(0)))
        FechaTudo()
    End Sub

    ''' <summary>MenuIGEFE's service time validation: the school's active teachers go to IGEFE (the stand-in) for the year and its answer opens in JIGEFEValidPessoalDetails; a teacher whose NIF IGEFE refuses shows its message.</summary>
    <Fact>
    Public Sub IGEFE_ValidacaoDoTempoDeServico()
        Dim igefe As New ServidorIGEFE(ConfigurationManager.AppSettings("IGEFEUrl"))
        igefe.Start()
        Try
            EscolaDeTeste()
            UserHelper.EscolaNIFEscola = "600000001"
            UserHelper.EscolaCodigoEscolaMISI = "165000"
            ' One teacher with a 9-digit NIF and one with a 5-digit NIF that IGEFE rejects.
            For Each s In {"DELETE FROM Pessoal WHERE Nome LIKE 'TesteVal %'",
                           "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte) VALUES (9901, 'TesteVal Sara', 'S', '290123456'), (9902, 'TesteVal Tiago', 'S', '12345')"}
                SQL.X(SQL.BdItem.Pessoal, s)
            Next
            FechaTudo()
            Using ecra As New MenuIGEFE
                ecra.PopulateForm()
                Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAno").SelectedValue = 2026
                ' Validation runs in the background; the loop waits for the details dialog for up
                ' to 20 seconds.
                Chama(ecra, "btValidacao_Click")
                Dim limite = Date.Now.AddSeconds(20)
                While Abertos(Of JIGEFEValidPessoalDetails)().Count = 0 AndAlso Date.Now < limite
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
                Dim j = Assert.Single(Abertos(Of JIGEFEValidPessoalDetails)())
                Dim linhas = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(j, "DGPessoal").Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow).Select(
                    Function(r) String.Join("|", r.Cells.Cast(Of Gizmox.WebGUI.Forms.DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToList
                ' The accepted teacher's row carries IGEFE's status for the year.
                Assert.Contains("9901|TesteVal Sara|||Ano: 2026 - Em análise|", linhas)
                ' The rejected NIF's row carries the NIF and IGEFE's message.
                Assert.Contains("0|12345|NIF inválido|||", linhas)
            End Using
            ' The request's JSON carries the school's MISI code, its NIF and the year chosen in
            ' the combo.
            Dim pedido = Newtonsoft.Json.Linq.JObject.Parse(Assert.Single(igefe.Recebidos).Texto)
            Assert.Equal("165000", CStr(pedido("codigoEscola")))
            Assert.Equal("600000001", CStr(pedido("nifEscola")))
            Assert.Equal(2026, CInt(pedido("ano")))
        Finally
            igefe.Stop()
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuIGEFE's pre-export checks: a staff member to export with no NIF and no IBAN is reported in Erros_Validação_IGEFE.pdf.</summary>
    <Fact>
    Public Sub IGEFE_ValidadorAntesDaExportacao()
        EscolaDeTeste()
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteVld %'")
        ' A member with an SS number but no NIF and no IBAN.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumeroSS_DescontaCGA) VALUES (9951, 'TesteVld Bruno', 'N', '11111111111')")
        Dim pdf = Download("Erros_Validação_IGEFE.pdf")
        File.Delete(pdf)
        FechaTudo()
        Using ecra As New MenuIGEFE
            ecra.PopulateForm()
            Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAno").SelectedValue = 2026
            Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbMes").SelectedValue = 3
            ' The PDF is read straight after, with no wait, so the validator writes it before
            ' returning.
            Chama(ecra, "btValidador_Click")
        End Using
        Using d = UglyToad.PdfPig.PdfDocument.Open(pdf)
            Dim texto = String.Join(" ", d.GetPages().Select(Function(p) p.Text))
            ' Spaces are removed from the page text and from the expected words, so the check does
            ' not depend on where breaks fall in the extracted text.
            Assert.Contains("TesteVldBruno", texto.Replace(" ", ""))
            Assert.Contains("NIFemfaltaouinválido", texto.Replace(" ", ""))
            Assert.Contains("IBANemfalta", texto.Replace(" ", ""))
        End Using
        FechaTudo()
    End Sub

    ''' <summary>JNumMunicipio: a municipality number another staff member holds is refused naming that person; a free one is saved on confirmation.</summary>
    <Fact>
    Public Sub NumMunicipio_RecusaNumeroDeOutroEGravaLivre()
        Sessao("Escola NumMun")
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteNum %'")
        ' One member already holds 4401; the other has no number.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumeroFuncionarioMunicipio) VALUES (9961, 'TesteNum Vera', 'N', '4401'), (9962, 'TesteNum Hugo', 'N', NULL)")
        Dim hugo = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE Nome = 'TesteNum Hugo'").Rows(0)(0))
        FechaTudo()
        Using j As New JNumMunicipio
            j.PopulateForm(New InovarServices.DALDTOs.DTOListaPessoal With {.PK_Pessoal = hugo, .Nome = "TesteNum Hugo", .NumProcesso = 9962})
            Dim numero = Membro(Of Gizmox.WebGUI.Forms.TextBox)(j, "txtNumero")
            numero.Text = "4401"
            Chama(j, "CmdGravar_Click")
            ' Typing the held number gives a refusal naming its holder and no confirmation.
            Assert.Equal("Este número já está associado a 'TesteNum Vera'", Assert.Single(Abertos(Of MyOKMessageBox)()).ConteudoMensagem)
            Assert.Empty(Abertos(Of MyYesOrNoMessageBox)())
            FechaTudo()
            ' A free number asks for confirmation, and Yes saves it.
            numero.Text = "4402"
            Chama(j, "CmdGravar_Click")
            Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
        End Using
        FechaTudo()
        ' ToString compares the stored value as text, whatever type the column returns.
        Assert.Equal("4402", SQL.Q(SQL.BdItem.Pessoal, "SELECT NumeroFuncionarioMunicipio FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", hugo)).Rows(0)(0).ToString)
    End Sub

    ''' <summary>The Medidata import (MenuFuncionariosMunicipios): each line "x;SS;mechanographic nº;municipality nº" sets the number of the staff member found by SS or mechanographic number; the result lists the ones not found.</summary>
    <Fact>
    Public Sub Medidata_ImportaNumerosDeMunicipio()
        Sessao("Escola Medidata")
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteMed %'")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumeroSS_DescontaCGA, Numero_Mecanografico) VALUES (9971, 'TesteMed Luz', 'N', '19283746501', NULL), (9972, 'TesteMed Rosa', 'N', NULL, 'M-9972')")
        Dim csv = Path.Combine(Path.GetTempPath(), "medidata_teste.csv")
        File.WriteAllLines(csv, {"Linha;SS;Mecanografico;Municipio", "1;19283746501;;7701", "2;0;M-9972;7702", "3;55555555555;;7703"})
        FechaTudo()
        Using ecra As New MenuFuncionariosMunicipios
            ecra.PopulateForm()
            ' Calls the private file handler with the path directly, without the upload dialog.
            ecra.GetType().GetMethod("AbreFicheiroMedidata", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ecra, {csv})
            Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
            Dim resultado = Assert.Single(Abertos(Of MyOKMessageBox)()).ConteudoMensagem
            ' The unmatched line is reported by its SS number.
            Assert.Contains("Não encontrado: SS 55555555555", resultado)
        End Using
        FechaTudo()
        Dim numeros = SQL.Q(SQL.BdItem.Pessoal, "SELECT NumeroFuncionarioMunicipio FROM Pessoal WHERE Nome LIKE 'TesteMed %' ORDER BY Nome").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList
        ' Sorted by name: the SS match, then the mechanographic match.
        Assert.Equal({"7701", "7702"}, numeros)
    End Sub
    ''' <summary>Ticks, in the screen's grid, the rows whose staff member's name the condition picks, and unticks the others (rows of no staff member: name "").</summary>
    Private Shared Sub Marca(ecra As Object, grelha As String, coluna As String, Escolhe As Func(Of String, Boolean))
        ' Rows whose Tag holds no staff DTO get "", so the picker decides them too; Function(n)
        ' True ticks every row.
        Dim c = Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, coluna).Index
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, grelha).Rows
            ' TryCast gives Nothing for any other kind of Tag instead of throwing.
            Dim d = TryCast(r.Tag, InovarServices.DALDTOs.DTOListaPessoal)
            r.Cells(c).Value = Escolhe(If(d Is Nothing, "", d.Nome))
        Next
    End Sub

    ''' <summary>MenuFuncionariosMunicipios' "Exportar Dados Iniciais" (Medidata): the ticked staff member's row of sheet Modelo_V1 carries the record's data, followed by the child's row.</summary>
    <Fact>
    Public Sub Medidata_DadosIniciaisDoFuncionarioEFilho()
        Sessao("Escola Medidata Inicial")
        SQL.X(SQL.BdItem.Pessoal, "DELETE d FROM PessoalDescendentes d JOIN Pessoal p ON p.PK_Pessoal = d.IDFuncionario WHERE p.Nome LIKE 'TesteMdi %'")
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteMdi %'")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte, DataNascimento, Morada) VALUES (9981, 'TesteMdi Olga', 'N', '298765432', '1980-05-04', 'Rua A')")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalDescendentes (IDFuncionario, Nome_Descendente, Data_Nascimento, Abono_Familia) SELECT PK_Pessoal, 'TesteMdi Filho', '2015-02-03', 1 FROM Pessoal WHERE Nome = 'TesteMdi Olga'")
        ' The name is the print name with underscores, followed by _Medidata.xls.
        Dim xls = Download("Escola_Medidata_Inicial_Medidata.xls")
        File.Delete(xls)
        FechaTudo()
        Using ecra As New MenuFuncionariosMunicipios
            ecra.PopulateForm()
            Marca(ecra, "DGFuncionarios", "dgtExpImp", Function(n) n = "TesteMdi Olga")
            Chama(ecra, "btMedidata_Click")
            EsperaDownload(xls)
        End Using
        FechaTudo()
        Using f As New FileStream(xls, FileMode.Open, FileAccess.Read)
            Dim folha = New NPOI.HSSF.UserModel.HSSFWorkbook(f).GetSheet("Modelo_V1")
            ' GetRow returns Nothing for empty rows, and those are dropped before their cells are
            ' read.
            Dim linhas = Enumerable.Range(0, folha.LastRowNum + 1).Select(Function(n) folha.GetRow(n)).Where(Function(r) r IsNot Nothing).
                Select(Function(r) r.Cells.Select(Function(c) c.ToString).ToList).ToList
            Dim i = linhas.FindIndex(Function(l) l.Contains("TesteMdi Olga"))
            ' The member's row starts with process number, NIF, name and address; the birth date
            ' appears in dd-MM-yyyy.
            Assert.Equal({"9981", "298765432", "TesteMdi Olga", "Rua A"}, linhas(i).Take(4))
            Assert.Contains("04-05-1980", linhas(i))
            ' The child follows on the very next row.
            Assert.Contains("TesteMdi Filho", linhas(i + 1))
            Assert.Contains("03-02-2015", linhas(i + 1))
        End Using
    End Sub

    ''' <summary>MenuMunicipioSIGA_V2's send: an absence of 3.5 hours goes to SIGA as 3.5 hours and a half day as 3.5 hours (half of the 7-hour day), neither as a whole day.</summary>
    <Fact>
    Public Sub SIGA_HorasEMeioDiaEnviados()
        Dim siga As New ServidorSIGA(ConfigurationManager.AppSettings("SIGA_UrlBase"))
        siga.Start()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-PT")
        Try
            Sessao("Escola SIGA Horas")
            UserHelper.EscolaCodigoEscolaMISI = "165000"
            UserHelper.Escola_LoginFaltasSIGA = "escola"
            UserHelper.Escola_PasswFaltasSIGA = "segredo"
            ' One absence of 3.5 hours and one half day with 0 hours, on consecutive days.
            For Each s In {"DELETE ff FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario WHERE p.Nome = 'TesteSigaH Lia'",
                           "DELETE FROM Pessoal WHERE Nome = 'TesteSigaH Lia'",
                           "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte) VALUES (9211, 'TesteSigaH Lia', 'N', '256789012')",
                           "INSERT INTO FaltasFuncionario (Id_Funcionario, Data_Falta, Horas, MeioDia) SELECT PK_Pessoal, '2026-03-11', 3.5, 0 FROM Pessoal WHERE Nome = 'TesteSigaH Lia' UNION ALL " &
                           "SELECT PK_Pessoal, '2026-03-12', 0, 1 FROM Pessoal WHERE Nome = 'TesteSigaH Lia'"}
                SQL.X(SQL.BdItem.Pessoal, s)
            Next
            ' The absence keys in date order, the keys the local SIGA server records them under.
            Dim ids = SQL.Q(SQL.BdItem.Pessoal, "SELECT ff.PK_FaltaFuncionario FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario WHERE p.Nome = 'TesteSigaH Lia' ORDER BY ff.Data_Falta").
                Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
            FechaTudo()
            Using ecra As New MenuMunicipioSIGA_V2
                ecra.PopulateForm()
                Membro(Of Gizmox.WebGUI.Forms.MaskedTextBox)(ecra, "txtDataFim").Text = "31-03-2026"
                Marca(ecra, "DGFuncionarios", "dgtExpImp", Function(n) n = "TesteSigaH Lia")
                Chama(ecra, "btProcuraFaltas_Click")
                ' Ticks every absence row, whatever its Tag.
                Marca(ecra, "DGFaltas", "dgtEnviarFalta", Function(n) True)
                Chama(ecra, "btEnviarFaltas_Click")
                Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
                Dim limite = Date.Now.AddSeconds(30)
                ' Waits until both absences have reached the server.
                While Not ids.All(Function(i) siga.Faltas.ContainsKey(i)) AndAlso Date.Now < limite
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
            End Using
            For Each i In ids
                ' Each is sent as 0 days and 3.5 hours; for the half day that is half of a 7-hour
                ' day.
                Assert.Equal(0, CInt(siga.Faltas(i)("days")))
                Assert.Equal(3.5, CDbl(siga.Faltas(i)("hours")))
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            siga.Stop()
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuIGEFE: a staff member unticked in "Lista de pessoal a exportar" (JIGEFEPessoalExportar) leaves Vencimentos.txt as well as Pessoal.txt; the ticked one stays in both.</summary>
    <Fact>
    Public Sub IGEFE_VencimentosSoDoPessoalAExportar()
        Dim igefe As New ServidorIGEFE(ConfigurationManager.AppSettings("IGEFEUrl"))
        igefe.Start()
        Try
            EscolaDeTeste()
            ' Bank lines are linked to members by the first word of the line's name: "Ana Sepa"
            ' goes to "TesteIgv Ana".
            For Each s In {"DELETE FROM Pessoal WHERE Nome LIKE 'TesteIgv %'",
                           "INSERT INTO Pessoal (Numproc, Nome, Docente, NumContribuinte) VALUES (9311, 'TesteIgv Ana', 'S', '231111111'), (9312, 'TesteIgv Rui', 'N', '232222222')",
                           "UPDATE LinhaFicheiroBanco l JOIN FicheiroBanco b ON b.PK_FicheiroBanco = l.FK_FicheiroBanco JOIN Pessoal p ON p.Nome = CONCAT('TesteIgv ', SUBSTRING_INDEX(l.Nome_Funcionario, ' ', 1)) " &
                           "SET l.FK_Pessoal = p.PK_Pessoal WHERE b.FK_Escola = 9650"}
                SQL.X(SQL.BdItem.Pessoal, s)
            Next
            FechaTudo()
            Using lista As New JIGEFEPessoalExportar
                lista.PopulateForm()
                ' Unticks only the member to leave out, then saves the list.
                Marca(lista, "DGListaProfessores", "dgtExportar", Function(n) n <> "TesteIgv Rui")
                Chama(lista, "btGravar_Click")
            End Using
            Using ecra As New MenuIGEFE
                ecra.PopulateForm()
                Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAno").SelectedValue = 2026
                Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbMes").SelectedValue = 3
                Membro(Of Gizmox.WebGUI.Forms.CheckBox)(ecra, "ckbExportar").Checked = True
                Membro(Of Gizmox.WebGUI.Forms.TextBox)(ecra, "txtLoginGesEdu").Text = "gesedu"
                Membro(Of Gizmox.WebGUI.Forms.TextBox)(ecra, "txtSenhaGesEdu").Text = "senha"
                Chama(ecra, "BtEnviar_Click")
                Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
                Dim limite = Date.Now.AddSeconds(30)
                ' Waits for the request itself, not for a log row.
                While igefe.Recebidos.Count = 0 AndAlso Date.Now < limite
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
            End Using
            Using z As New ZipFile(New MemoryStream(Assert.Single(igefe.Recebidos).Corpo))
                Dim Le = Function(n As String) New StreamReader(z.GetInputStream(z.GetEntry(n))).ReadToEnd()
                Assert.Contains("231111111;", Le("Pessoal.txt"))
                Assert.DoesNotContain("232222222;", Le("Pessoal.txt"))
                ' A Vencimentos line holds the NIF, the bank line's name and fund 111.
                Assert.Contains("231111111;Ana Sepa;111;", Le("Vencimentos.txt"))
                Assert.DoesNotContain("Rui Sepa", Le("Vencimentos.txt"))
            End Using
        Finally
            igefe.Stop()
            ' Removes these members in Finally, even after a failure.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteIgv %'")
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuFuncionariosMunicipios' absences file, in the school's culture (pt-PT, dates with slashes): it is downloaded as &lt;escola&gt;_Faltas_Ate_dd_MM_yyyy.xls.</summary>
    <Fact>
    Public Sub Municipio_FicheiroDeFaltasComADataFimNoNome()
        Sessao("Escola Faltas")
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-PT")
        Try
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome = 'TesteMunF Rita'")
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumeroFuncionarioMunicipio) VALUES (9121, 'TesteMunF Rita', 'N', '79')")
            ' The pt-PT date uses slashes, which cannot go in a file name, so the expected name
            ' has underscores: the end date 30-11-2026 gives _Faltas_Ate_30_11_2026.
            Dim xls = Download("Escola_Faltas_Faltas_Ate_30_11_2026.xls")
            File.Delete(xls)
            FechaTudo()
            Using ecra As New MenuFuncionariosMunicipios
                ecra.PopulateForm()
                Marca(ecra, "DGFuncionarios", "dgtExpImp", Function(n) n = "TesteMunF Rita")
                Membro(Of Gizmox.WebGUI.Forms.MaskedTextBox)(ecra, "txtDataInicioOutros").Text = "01-11-2026"
                Membro(Of Gizmox.WebGUI.Forms.MaskedTextBox)(ecra, "txtDataFimOutros").Text = "30-11-2026"
                Chama(ecra, "btListagemFaltas_Click")
                Chama(Assert.Single(Abertos(Of MyYesOrNoMessageBox)()), "btSim_Click")
            End Using
            Assert.True(File.Exists(xls))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            FechaTudo()
        End Try
    End Sub

    ''' <summary>The "Ajuda ?" links (Exportações » Município's Medidata, ELO and LORRIRIA, the termination editor's, the retroactive-pay aid's) each send their guide, shipped in MISI_Util, into the downloads folder.</summary>
    <Fact>
    Public Sub Guias_CadaLigacaoEnviaOSeuGuia()
        Sessao("Escola Guias")
        FechaTudo()
        Dim municipio As New MenuFuncionariosMunicipios
        ' Each tuple holds the screen, the name of its link member and the file expected in the
        ' downloads folder.
        For Each guia In {Tuple.Create(Of Object, String, String)(municipio, "linkLMedidata", "Medidata.pdf"), Tuple.Create(Of Object, String, String)(municipio, "linkLElo", "Elo.pdf"),
                          Tuple.Create(Of Object, String, String)(municipio, "linkLAIRC", "LORRIRIA.pdf"),
                          Tuple.Create(Of Object, String, String)(New JIndemnizacaoPorCessacaoFuncoes, "linkL", "Alterações código do trabalho.pdf"),
                          Tuple.Create(Of Object, String, String)(New JAuxilioRetroativosTaxaReducao, "linkL", "Vencimentos_Outubro_2014.pdf")}
            ' Deleted first, so the file found afterwards comes from this click.
            File.Delete(Download(guia.Item3))
            Dim ligacao = Membro(Of System.Windows.Forms.LinkLabel)(guia.Item1, guia.Item2)
            ' OnLinkClicked is protected, so reflection raises LinkClicked with the label's first
            ' link, as a real click would.
            GetType(System.Windows.Forms.LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(ligacao, {New System.Windows.Forms.LinkLabelLinkClickedEventArgs(ligacao.Links(0))})
            ' No error box may open.
            Assert.Empty(Abertos(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            ' Every PDF file starts with "%PDF", so this confirms the download is a PDF.
            Assert.StartsWith("%PDF", File.ReadAllText(Download(guia.Item3)))
        Next
        FechaTudo()
    End Sub

    ''' <summary>React » Funcionários: with the non-teaching filter on, Gravar keeps the axis' assigned teacher that the filter hides, and the ticked non-teacher stays too.</summary>
    <Fact>
    Public Sub React_FuncionariosFiltroGuardaOsAfetosEscondidos()
        Sessao("Escola React")
        UserHelper.AnoLectivoTexto = "2025/2026"
        ' An axis key used only by this test, cleaned up in Finally.
        Const eixo As Integer = 99061
        For Each s In {"DELETE FROM PessoalReact WHERE FK_ReactEixo = 99061", "DELETE FROM Pessoal WHERE Nome LIKE 'TesteAfeto %'",
                       "INSERT INTO Pessoal (Numproc, Nome, Docente) VALUES (9611, 'TesteAfeto Doc', 'S'), (9612, 'TesteAfeto Nao', 'N')"}
            SQL.X(SQL.BdItem.Pessoal, s)
        Next
        Dim pks = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE Nome LIKE 'TesteAfeto %' ORDER BY Nome").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
        Dim servico As New InovarServices.Pessoal.PessoalReactService
        ' Both members are assigned to the axis before the screen opens.
        servico.SavePessoalReact_Afeto(2025, eixo, pks, "teste")
        Try
            Using janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1000, 600)}, ecra As New MenuFuncionariosReact With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
                janela.Controls.Add(ecra)
                janela.Show()
                ecra.PopulateForm(eixo)
                ' Setting Checked does not raise Click, so the handler is called explicitly to
                ' apply the filter.
                Membro(Of Gizmox.WebGUI.Forms.CheckBox)(ecra, "chkPND").Checked = True
                Chama(ecra, "chkPND_Click")
                ' The non-teaching filter hides the teacher.
                Assert.DoesNotContain(Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGFuncionarios").Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow), Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = pks(0))
                Chama(ecra, "btnGravar_Click")
            End Using
            ' After Gravar both assignments remain: the hidden teacher's and the visible ticked
            ' member's.
            Assert.Equal(pks, servico.GetPessoalReact(2025, eixo, False).Select(Function(d) d._FKPessoal).OrderBy(Function(x) x).ToList)
        Finally
            FechaTudo()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalReact WHERE FK_ReactEixo = 99061")
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteAfeto %'")
        End Try
    End Sub

    ''' <summary>MenuSIOE's send with a year and a month chosen: the screen's key box is never filled (it is disabled), and the call goes to the service all the same.</summary>
    <Fact>
    Public Sub SIOE_EnviarComAnoEMesChegaAoServico()
        ' EscolaDeTeste gives a school with a bank file for the month chosen below.
        EscolaDeTeste()
        Dim s As New ServidorSIOE(ConfigurationManager.AppSettings("SIOEPublicServiceUrl"))
        s.Start()
        Try
            Using ecra As New MenuSIOE
                ecra.PopulateForm()
                Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbAno").SelectedValue = 2026
                Membro(Of Gizmox.WebGUI.Forms.ComboBox)(ecra, "cmbMes").SelectedValue = 3
                ' The key box is left empty, yet the call still reaches the server.
                Chama(ecra, "BtEnviar_Click")
            End Using
            ' Exactly one request arrives.
            Assert.Single(s.Recebidos)
        Finally
            s.Stop()
            FechaTudo()
        End Try
    End Sub
End Class
