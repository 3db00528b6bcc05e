Imports System.Web
Imports InovarMais.Core
Imports InovarDal.DALPESSOAL
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

' The screens' tests share one session (HttpContext.Current) and one database: the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The Gestão and Diversos menus' jobs, through the services their screens call.</summary>
Public Class GestaoTests

    ''' <summary>The user closes the message boxes left open, which hold their screen until then.</summary>
    Private Shared Sub FechaMensagens()
        ' Snapshot the boxes with ToList first. Closing a box removes it from OpenForms, and
        ' changing that collection while looping over it directly would break the loop. Only
        ' MyOKMessageBox boxes are closed; any yes/no box stays open.
        For Each m In Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList()
            m.Close()
        Next
    End Sub

    ''' <summary>
    ''' Diversos » Escola as the user works it: a school is opened, a wrong NIF is refused with the
    ''' code's message and nothing is saved; with a good NIF the record is saved, with the IBAN typed
    ''' and the postal code found by its parts, and a reopened screen shows them.
    ''' </summary>
    <Fact>
    Public Sub DadosEscola_EcraGravaERecarrega()
        ' All tests share HttpContext.Current, so each screen test starts from a fresh context
        ' made by Programa.CriaContexto. The user name put in the session is the logged-in user
        ' that the screens and services read.
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        ' The profile accesses and the global variables are loaded into the session before the
        ' screen is built, so they are in place when PopulateForm runs.
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        ' Each setup deletes before it inserts, so rows left by an interrupted run cannot collide
        ' with the fixed school key 901 or the postal code 9901. The school starts with the NIF
        ' that the first assertion reads back.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Escola WHERE PK_Escola = 901; INSERT INTO Escola (PK_Escola, NomeEscola, NomeEscolaImpressao, Nc, Nib) VALUES (901, 'Escola 901', 'Escola 901', '123456789', '003501230000000000026')")
        ' The postal codes are kept in the Misi database, not in Pessoal, so this row is set up
        ' and removed through its own BdItem.
        SQL.X(SQL.BdItem.Misi, "DELETE FROM T_Codigos_Postais WHERE Codigo = '9901'; INSERT INTO T_Codigos_Postais (Codigo, CP3, Localidade) VALUES ('9901', '123', 'Vila Nova Teste')")
        Try
            ' abre sets the school id before it builds the screen, hosts the screen in a shown
            ' form and only then calls PopulateForm. Every call therefore reads school 901 afresh
            ' from the database and gives a new screen that shares nothing with the last one.
            Dim abre = Function()
                           UserHelper.IDDaEscola = 901
                           Dim ecra As New DadosEscola
                           Dim janela As New Gizmox.WebGUI.Forms.Form
                           janela.Controls.Add(ecra)
                           janela.Show()
                           ecra.PopulateForm()
                           Return ecra
                       End Function
            ' caixa searches the whole control tree by name and takes the first match. A missing
            ' name throws an exception instead of returning Nothing.
            Dim caixa = Function(ecra As DadosEscola, nome As String) ecra.Controls.Find(nome, True)(0)

            Dim e1 = abre()
            Assert.Equal("123456789", caixa(e1, "txtNIF").Text)
            ' This NIF differs from the stored valid one only in its last digit, and ValidaNIF
            ' refuses it (see ValidaNIF_DigitoDeControlo).
            caixa(e1, "txtNIF").Text = "123456780"
            CType(caixa(e1, "btnGuardar"), Gizmox.WebGUI.Forms.Button).PerformClick()
            ' The refusal shows up as an open MyOKMessageBox carrying that exact text, not as an
            ' exception.
            Assert.Contains(Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)(), Function(m) m.ConteudoMensagem = "NIF inválido")
            ' An open message box holds its screen until it is closed, so it is closed here before
            ' the test goes on.
            FechaMensagens()
            ' New Escola(901) reads the database, so this shows that the refused NIF was never
            ' written.
            Assert.Equal("123456789", New Escola(901).Nc)

            caixa(e1, "txtNIF").Text = "501442600"
            ' The IBAN is typed exactly as it should come back; the reopened screen must show this
            ' same text.
            caixa(e1, "txtIban").Text = "PT50003501230000000000026"
            caixa(e1, "txt1ParteCodigoPostalEscola").Text = "9901"
            caixa(e1, "txt2ParteCodigoPostalEscola").Text = "123"
            caixa(e1, "txtCodigoPostalLocalidade").Text = "Vila Nova Teste"
            ' With a valid NIF the same button now saves, and a fresh Escola read from the
            ' database shows the new NIF.
            CType(caixa(e1, "btnGuardar"), Gizmox.WebGUI.Forms.Button).PerformClick()
            Assert.Equal("501442600", New Escola(901).Nc)

            ' A second screen is opened from scratch, so the values it shows come from the
            ' database and not from e1's boxes.
            Dim e2 = abre()
            Assert.Equal("501442600", caixa(e2, "txtNIF").Text)
            Assert.Equal("PT50003501230000000000026", caixa(e2, "txtIban").Text)
            Assert.Equal("Vila Nova Teste", caixa(e2, "txtCodigoPostalLocalidade").Text)

            ' The postal-code picker opens on the code typed, and the code picked fills the three boxes.
            caixa(e2, "txt2ParteCodigoPostalEscola").Text = ""
            ' Only the first part of the postal code is left, so the picker searches on that part
            ' alone. The single row inserted in setup is expected to be the one result.
            caixa(e2, "txtCodigoPostalLocalidade").Text = ""
            CType(caixa(e2, "btProcurarLocalidade"), Gizmox.WebGUI.Forms.Button).PerformClick()
            ' Single fails if the picker did not open, and also if an earlier picker was left
            ' open.
            Dim picker = Windows.Forms.Application.OpenForms.OfType(Of JLocalidades)().Single()
            Assert.Equal(1, picker.Controls.OfType(Of Gizmox.WebGUI.Forms.DataGridView)().Single().Rows.Count)
            ' OK on the one row writes that row's code, second part and locality back into the
            ' three boxes.
            picker.Controls.OfType(Of Gizmox.WebGUI.Forms.Button)().Single(Function(b) b.Text = "OK").PerformClick()
            Assert.Equal("9901", caixa(e2, "txt1ParteCodigoPostalEscola").Text)
            Assert.Equal("123", caixa(e2, "txt2ParteCodigoPostalEscola").Text)
            Assert.Equal("Vila Nova Teste", caixa(e2, "txtCodigoPostalLocalidade").Text)
        Finally
            ' Finally puts the shared school id back to 1 and removes both setup rows whichever
            ' assertion failed, so later tests see the usual school.
            UserHelper.IDDaEscola = 1
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Escola WHERE PK_Escola = 901")
            SQL.X(SQL.BdItem.Misi, "DELETE FROM T_Codigos_Postais WHERE Codigo = '9901'")
        End Try
    End Sub

    ''' <summary>btnGuardar_Click refuses a NIF whose check digit is wrong, and a non-numeric one (passed as 0).</summary>
    <Fact>
    Public Sub ValidaNIF_DigitoDeControlo()
        ' ValidaNIF takes the NIF as a number. Both valid NIFs are accepted, the first one with a
        ' changed last digit is refused, and 0 is refused; a non-numeric NIF becomes 0 before this
        ' call.
        Assert.True(UtilService.ValidaNIF(123456789))
        Assert.True(UtilService.ValidaNIF(501442600))
        Assert.False(UtilService.ValidaNIF(123456780))
        Assert.False(UtilService.ValidaNIF(0))
        ' An eight-digit number is refused, even though it is the start of a valid NIF.
        Assert.False(UtilService.ValidaNIF(12345678))
    End Sub

    ''' <summary>txtNIBEscola_EnterKeyDown: the IBAN check digits of a NIB, the SWIFT from a NIB or an IBAN, nothing for a short or unknown one.</summary>
    <Fact>
    Public Sub Bancos_IBANeSWIFTdoNIB()
        Dim s As New BancosService
        ' GetIBAN accepts a NIB whose groups are split by dots. It returns the IBAN with its
        ' country prefix and check digits and no separators.
        Assert.Equal("PT50000201231234567890154", s.GetIBAN("0002.0123.12345678901.54"))
        ' The same digits without the last two (nineteen digits instead of twenty-one) give an
        ' empty string, not an exception.
        Assert.Equal("", s.GetIBAN("0002012312345678901"))
        ' GetSwift works from an IBAN written with spaces. The next line shows that a bare number
        ' it does not know gives an empty string.
        Assert.Equal("BCOMPTPL", s.GetSwift("PT50 0033 0000 00000000000 00"))
        Assert.Equal("", s.GetSwift("9998000000000000000000"))
    End Sub


    ''' <summary>MenuConfiguracoes.btGravar: the settings saved are those read back when the row is reopened; the birthday attachment is replaced and removed.</summary>
    <Fact>
    Public Sub Configuracoes_GravaERele()
        ' The settings of row 1 are read into antes before anything changes, so that Finally can
        ' write every one of them back.
        Dim s As New ConfiguracoesService
        Dim antes As New Config(1)
        Try
            ' The SMTP host is passed with spaces around it, and the read-back expects it trimmed.
            ' The arguments are positional; Finally passes antes' values in the same order.
            s.GravaConfiguracoes(1, " smtp.teste ", "conta", "segredo", "2525", True, True, False, 0, "http://127.0.0.1/sige", "admin",
                                 "faltas@escola.example", True, "Secretaria", "", "bcc@escola.example", "Parabéns", "Texto", "", False,
                                 False, "", "", "", False, True, "09", 2, "resp@escola.example", 22)
            ' A new Config(1) reads the saved row, so each assertion below checks the database and
            ' not the values passed in.
            Dim c As New Config(1)
            Assert.Equal("smtp.teste", c.Smtp)
            Assert.Equal("2525", c.PortaSMTP)
            Assert.True(c.AutenticacaoMail)
            Assert.Equal(2, c.TipoTaxaIRSRetroativos)
            Assert.Equal(22, c.TemposDoHorarioCompl22Horas)
            Assert.Equal("09", c.EmailAniversarioHoraEnvio)
            ' The saved rate type must be one of the keys that
            ' GetConfigTiposTaxasParaIRSRetroativos offers, which is the list the screen picks
            ' from.
            Assert.True(s.GetConfigTiposTaxasParaIRSRetroativos().ContainsKey(c.TipoTaxaIRSRetroativos))
            ' A change-log row for the rate type is looked for only when the old value was not
            ' already 2, that is, only when this save really changed it.
            If antes.TipoTaxaIRSRetroativos <> 2 Then
                ' The newest log row for this key must hold the new value as text and the user
                ' name passed to GravaConfiguracoes.
                Dim log = SQL.Q(SQL.BdItem.Pessoal, "SELECT ValorNovo, Utilizador FROM ConfigLogAlteracoes WHERE Chave = 'TIPO_TAXA_IRS_RETROATIVOS' ORDER BY Pk_ConfigLogAlteracoes DESC LIMIT 1").Rows(0)
                Assert.Equal("2", CStr(log(0)))
                Assert.Equal("admin", CStr(log(1)))
            End If

            ' Two saves in a row: the second attachment replaces the first, so only its name and
            ' bytes are read back.
            s.SaveAnexoEmail({1, 2, 3}, "a.pdf", "admin")
            s.SaveAnexoEmail({4, 5}, "b.pdf", "admin")
            Dim an = s.GetDadosAnexoEmail()
            Assert.Equal("b.pdf", an.Nome_Anexo)
            Assert.Equal(New Byte() {4, 5}, an.Anexo)
            s.DeleteAnexoEmail("admin")
            ' After DeleteAnexoEmail the read still returns an object, with an empty name rather
            ' than Nothing.
            Assert.Equal("", s.GetDadosAnexoEmail().Nome_Anexo)
        Finally
            ' This runs even when an assertion fails. It writes the earlier values back, with
            ' admin recorded as the user.
            s.GravaConfiguracoes(1, antes.Smtp, antes.LoginContaMail, antes.PasswContaMail, antes.PortaSMTP, antes.AutenticacaoMail, antes.UtilizaGestaoProcessos,
                                 antes.UtilizaGestaoProcessosVenc, antes.Fk_FuncResponsavelVenc, antes.WebServerSige3, "admin", antes.EmailsParaComunicacaoFaltas,
                                 antes.TrataNumDiasSSHorIncompletos, antes.RemetenteAlternativoEmail, antes.PortalUnicardSIGE, antes.Aniversario_EmailCC,
                                 antes.Aniversario_Assunto, antes.Aniversario_Texto, "", antes.UsarEmailInstParaEnvio, antes.ExportaDadosParaSIGA,
                                 antes.EndPointSigaFaltas, antes.LoginSigaFaltas, antes.PasswSigaFaltas, antes.ComunFaltaGestorSupervisor,
                                 antes.EmailAniversarioConfigHora, antes.EmailAniversarioHoraEnvio, antes.TipoTaxaIRSRetroativos, antes.EmailResponderPara,
                                 antes.TemposDoHorarioCompl22Horas)
        End Try
    End Sub

    ''' <summary>MenuEmails: an e-mail with an attachment reaches the SMTP server; a server that is not there gives the error text, not an exception.</summary>
    <Fact>
    Public Sub Email_ComAnexoChegaAoServidorSMTP()
        ' The SMTP server object is created with 0. The port it then reports is passed to the
        ' service as text, which is the form SendEmailComAnexos_V2 takes.
        Dim srv As New SmtpStandIn.ServidorSmtp(0)
        Try
            ' One attachment of four bytes is sent; a later assertion expects those bytes,
            ' base64-encoded, inside the raw message.
            Dim anexos As New List(Of InovarServices.DALDTOs.DTOAnexoEmail) From {New InovarServices.DALDTOs.DTOAnexoEmail(0, 0, "recibo.pdf", {37, 80, 68, 70})}
            ' SendEmailComAnexos_V2 returns its error as a string; an empty string means the
            ' server accepted the message.
            Dim erro = New InovarServices.EMAIL.EmailService().SendEmailComAnexos_V2("Escola", "127.0.0.1", "", "", CStr(srv.Porta), False,
                          "Recibo", "escola@escola.example", "ana@escola.example", "Segue o recibo.", anexos, "Secretaria", "resp@escola.example", Nothing)
            ' The error text is passed as the assertion's message, so a failure shows why the send
            ' went wrong.
            Assert.True(erro = "", erro)
            Assert.Equal(1, srv.Mensagens.Count)
            Dim m = srv.Mensagens(0)
            ' The headers are checked as plain text of the message received: subject, recipient,
            ' and the reply-to address passed as the last argument but one.
            Assert.Contains("Subject: Recibo", m)
            Assert.Contains("To: ana@escola.example", m)
            Assert.Contains("Reply-To: resp@escola.example", m)
            Assert.Contains("recibo.pdf", m)
            Assert.Contains(Convert.ToBase64String({37, 80, 68, 70}), m)

            ' EnviarEmailNormal records each attempt; the "Emails Enviados" tab lists them for the person.
            Dim ps As New PessoalService
            ' Sent-mail records for the negative staff key are cleared first, so the Single below
            ' sees only the record written here.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM EmailsEnviados WHERE Fk_Pessoal = -55")
            ' Enviado is passed as erro = "", so the record counts as sent exactly when the send
            ' above returned no error. The attachments list is the same one that was sent.
            ps.GravaEmailEnviado(New InovarServices.DALDTOs.DTOEmailEnviado(0, "Administrador", 0, -55, 0, Date.Today, "escola@escola.example", "ana@escola.example",
                                 "Recibo", "Segue o recibo.", "Ana", erro = "", erro, anexos, 0), Nothing, 1, "Administrador (Supervisor)", "127.0.0.1")
            ' DaListaEmailsEnviados reads a person's records back together with their attachments,
            ' which is what the tab lists.
            Dim enviado = ps.DaListaEmailsEnviados(-55).Single()
            Assert.True(enviado.Enviado)
            Assert.Equal("recibo.pdf", enviado.Anexos.Single().Nome_Anexo)
            ' Attachment rows are deleted before their e-mail rows, because they point at them
            ' through Fk_EmailEnviado.
            SQL.X(SQL.BdItem.Pessoal, "DELETE a FROM EmailsEnviadosAnexos a JOIN EmailsEnviados e ON e.Pk_EmailEnviado = a.Fk_EmailEnviado WHERE e.Fk_Pessoal = -55; DELETE FROM EmailsEnviados WHERE Fk_Pessoal = -55")
        Finally
            ' The server is stopped in Finally, so it is shut down even when an assertion fails.
            srv.Stop()
        End Try
        ' Outside the try, a send to port 1 with no attachments is expected to fail. The failure
        ' must come back as a non-empty error string, not as an exception.
        Assert.NotEqual("", New InovarServices.EMAIL.EmailService().SendEmailComAnexos_V2("Escola", "127.0.0.1", "", "", "1", False,
                          "x", "escola@escola.example", "ana@escola.example", "", Nothing, "", "", Nothing))
    End Sub

    ''' <summary>MenuConfiguracoes: a new civil year follows the last one, inactive, with its school year; saving the grid keeps one active of each and is read back.</summary>
    <Fact>
    Public Sub AnosCivis_NovoAnoEAtivo()
        ' DaUltimoAnoCivil gives the highest civil year. The test adds the year after it and
        ' removes that year in Finally.
        Dim s As New AnoLectivoService
        Dim ultimo = s.DaUltimoAnoCivil()
        Try
            ' CriaNovoAnoCivil is called twice with the same year, and the second call must not
            ' add a row. For a last year N, the one row for N+1 gets the school year "N+1/N+2" and
            ' is inactive.
            s.CriaNovoAnoCivil(1, ultimo + 1, "N.A.-admin", True)
            s.CriaNovoAnoCivil(1, ultimo + 1, "N.A.-admin", True)
            Assert.Equal(ultimo + 1, s.DaUltimoAnoCivil())
            ' The rows are read straight from the table into the DTO the grid uses, in the order
            ' of that DTO's constructor arguments.
            Dim anos = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_VencimentosAnosCivis, AnoCivil, AnoActivo, AnoLectivo, AnoLectivoActivo FROM VencimentosAnosCivis").Rows.Cast(Of DataRow)().
                Select(Function(r) New InovarServices.DALDTOs.DTOAnoLectivoAnoCivil(CInt(r(0)), CInt(r(1)), CBool(r(2)), CStr(r(3)), CBool(r(4)))).ToList()
            Dim novo = anos.Single(Function(a) a.AnoCivil = ultimo + 1)
            Assert.Equal((ultimo + 1) & "/" & (ultimo + 2), novo.AnoLectivo)
            Assert.False(novo.AnoCivil_Activo)
            ' ativo reads the first row with AnoActivo = 1; the saves below are expected to keep
            ' exactly one such row.
            Dim ativo = Function() CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT AnoCivil FROM VencimentosAnosCivis WHERE AnoActivo = 1").Rows(0)(0))
            Dim antes = ativo()
            ' Every row is copied with only the new year marked active, as the grid holds it after
            ' the user ticks that year. Saving must then make the new year the one active year.
            s.GravaDadosAnosCivisLectivos(anos.Select(Function(a) New InovarServices.DALDTOs.DTOAnoLectivoAnoCivil(a.PK_AnoCivilVencimentos, a.AnoCivil,
                                              a.AnoCivil = ultimo + 1, a.AnoLectivo, a.AnoLectivo_Activo)).ToList(), "admin")
            Assert.Equal(ultimo + 1, ativo())
            ' Saving the list exactly as first read brings back the previously active year before
            ' Finally deletes the new row.
            s.GravaDadosAnosCivisLectivos(anos, "admin")
            Assert.Equal(antes, ativo())
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM VencimentosAnosCivis WHERE AnoCivil = @a", SQL.Parameter("a", ultimo + 1))
        End Try
    End Sub

    ''' <summary>
    ''' Diversos » Auxílios: the name buttons rewrite every staff name (capitals, small letters, a
    ''' capital per word); the process button moves a process to a free number and refuses a taken one.
    ''' </summary>
    <Fact>
    Public Sub Auxilios_NomesEProcessos()
        ' The test staff rows are keyed by negative process numbers, and rows left by an earlier
        ' run are deleted first.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc IN (-901, -902, -903)")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Numproc) VALUES ('joão da silva', -901), ('Ana Sá', -902)")
        Dim s As New AuxiliosService, p As New PessoalService
        Dim nome = Function(n As Integer) CStr(SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome FROM Pessoal WHERE Numproc = @n", SQL.Parameter("n", n)).Rows(0)(0))
        ' AlteraNomesPessoal rewrites every staff name in the table, not only the test rows. So
        ' every name is kept here and written back in Finally.
        Dim antes = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Nome FROM Pessoal WHERE Nome IS NOT NULL")
        Try
            ' Mode 1 writes all names in capitals and returns the number of rows changed, which is
            ' at least the two rows inserted here.
            Assert.True(s.AlteraNomesPessoal(1, "admin") >= 2)
            Assert.Equal("JOÃO DA SILVA", nome(-901))
            ' Mode 3 gives each word a capital, short joining words included. Mode 2, below, turns
            ' a name into small letters only, accented letters included.
            s.AlteraNomesPessoal(3, "admin")
            Assert.Equal("João Da Silva", nome(-901))
            s.AlteraNomesPessoal(2, "admin")
            Assert.Equal("ana sá", nome(-902))

            ' Moving a process to a number another person already has is refused with False.
            ' Moving it to the free number succeeds; the old number then finds no one (0) and the
            ' new number finds the record.
            Assert.False(s.AlteraNumeroProcesso(-901, -902, "admin"))
            Assert.True(s.AlteraNumeroProcesso(-901, -903, "admin"))
            Assert.Equal(0, p.GetPKPessoalPeloProcesso(-901))
            Assert.NotEqual(0, p.GetPKPessoalPeloProcesso(-903))
        Finally
            ' Names are written back by primary key, which the process-number move leaves
            ' unchanged.
            For Each r As DataRow In antes.Rows
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Nome = @n WHERE PK_Pessoal = @pk", SQL.Parameter("n", r(1)), SQL.Parameter("pk", r(0)))
            Next
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc IN (-901, -902, -903)")
        End Try
    End Sub

    ''' <summary>
    ''' Diversos » Utilizadores » Acessos: a profile's access edited in the grid and saved is what the
    ''' session's profile accesses hold afterwards; a manual profile is created and, with no users, deleted.
    ''' </summary>
    <Fact>
    Public Sub AcessoMenus_GravaAcessoDoPerfil()
        ' The test starts from the same fresh context and session user as the other screen tests.
        ' The profile accesses are loaded because this screen edits them.
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Dim ecra As New AcessoMenus
        Dim janela As New Gizmox.WebGUI.Forms.Form
        janela.Controls.Add(ecra)
        janela.Show()
        ecra.PopulateForm()
        ' The grid is bound to a DataTable, so editing the table's row is the same as the user
        ' ticking the cell.
        Dim grelha = CType(ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.DataGridView)().Single(), Gizmox.WebGUI.Forms.DataGridView)
        Dim dt = CType(grelha.DataSource, DataTable)
        Dim linha = dt.Rows(0)
        ' The row's key and its Criar value are kept so that Finally can write the original value
        ' back to AcessosPerfil.
        Dim pk = CInt(linha("Pk")), antes = CBool(linha("Criar"))
        Try
            linha("Criar") = Not antes
            ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.Button)().Single(Function(b) b.Text = "Gravar").PerformClick()
            ' After Gravar, the profile accesses held in UserHelper carry the flipped value; the
            ' entry is matched to the row by its key and compared on PCriar.
            Assert.Equal(Not antes, UserHelper.LPerfis_Acesso_.Single(Function(a) a.Pk_AcessosPerfil = pk).PCriar)
            ' The message box left by Gravar is closed before the next actions.
            FechaMensagens()

            ' The screen has exactly one TextBox, which takes the new profile's name.
            Dim novo = ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.TextBox)().Single()
            novo.Text = "Perfil Teste Gestao"
            ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.Button)().Single(Function(b) b.Text = "Novo perfil").PerformClick()
            Assert.Contains(UserHelper.LPerfis_Acesso_, Function(a) a.NomePerfil = "Perfil Teste Gestao")
            Dim combo = ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.ComboBox)().Single()
            ' The new profile is picked in the combo by its exact name before Apagar perfil. It
            ' has no users, so it is then removed from the list.
            combo.SelectedIndex = combo.FindStringExact("Perfil Teste Gestao")
            ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.Button)().Single(Function(b) b.Text = "Apagar perfil").PerformClick()
            Assert.DoesNotContain(UserHelper.LPerfis_Acesso_, Function(a) a.NomePerfil = "Perfil Teste Gestao")
        Finally
            ' The flag is restored straight in the Utilizadores database, using the value read
            ' before the change.
            SQL.X(SQL.BdItem.Utilizadores, "UPDATE AcessosPerfil SET PCriar = @c WHERE Pk_AcessosPerfil = @pk", SQL.Parameter("c", antes), SQL.Parameter("pk", pk))
            janela.Close()
        End Try
    End Sub

    ''' <summary>Diversos » Fotos: a photo stored for a staff member is kept at 200 pixels wide and shown when the person is picked.</summary>
    <Fact>
    Public Sub Fotos_GravaEMostra()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        ' The staff row is keyed by a negative process number, and its generated PK_Pessoal is
        ' read back for GravaFoto.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc = -911; INSERT INTO Pessoal (Nome, Numproc) VALUES ('Foto Teste', -911)")
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE Numproc = -911").Rows(0)(0))
        Try
            Dim ecra As New MenuFotos
            Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(700, 500)}
            janela.Controls.Add(ecra)
            janela.Show()
            ecra.PopulateForm()
            ' The image is 800 by 600 pixels and is handed over as PNG bytes. It is stored 200
            ' pixels wide with its proportions kept, so the expected height is 600 × 200 / 800 =
            ' 150.
            Using img As New Drawing.Bitmap(800, 600), ms As New IO.MemoryStream
                img.Save(ms, Drawing.Imaging.ImageFormat.Png)
                ecra.GravaFoto(pk, ms.ToArray())
            End Using
            Dim grelha = ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.DataGridView)().Single()
            ' Making a cell in the person's row current is what shows that person's photo in the
            ' PictureBox.
            grelha.CurrentCell = grelha.Rows.Cast(Of Windows.Forms.DataGridViewRow)().Single(Function(r) CInt(r.Cells("PK_Pessoal").Value) = pk).Cells("Nome")
            Dim foto = ecra.Controls.OfType(Of Gizmox.WebGUI.Forms.PictureBox)().Single().Image
            Assert.Equal(200, foto.Width)
            Assert.Equal(150, foto.Height)
            janela.Close()
        Finally
            ' The photo is kept in the Imagens database and is deleted by the staff key before the
            ' staff row itself.
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM ImagemPessoal WHERE FK_Pessoal = @p", SQL.Parameter("p", pk))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc = -911")
        End Try
    End Sub

    ''' <summary>
    ''' Diversos » Utilizadores: a user created by hand gets its profile and name and counts as manual;
    ''' the sync button (AtualizaUtilizadores) creates a user for a staff member with an e-mail, in the
    ''' teachers' profile, and links the record.
    ''' </summary>
    <Fact>
    Public Sub Utilizadores_CriaSincronizaPermissoes()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Dim s As New PessoalService
        ' Users with these logins are removed first, so CreateUtilizador and the sync start with
        ' neither login present.
        For Each l In {"manual.teste@escola.example", "docente.teste@escola.example"}
            If System.Web.Security.Membership.GetUser(l) IsNot Nothing Then System.Web.Security.Membership.DeleteUser(l)
        Next
        ' The record is a teacher (Docente 'S') with an e-mail address; the sync is expected to
        ' give it a user in the Docente role.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc = -921; INSERT INTO Pessoal (Nome, Numproc, Docente, Email) VALUES ('Docente Teste', -921, 'S', 'docente.teste@escola.example')")
        ' This is the highest user key before the test. At cleanup, every user above it was made
        ' here, including the users the sync makes for other staff.
        Dim ultimoUtilizador = CInt(SQL.Q(SQL.BdItem.Utilizadores, "SELECT IFNULL(MAX(PK_Utilizador), 0) FROM Utilizador").Rows(0)(0))
        Try
            ' The login is also passed as the e-mail. The user gets the Consulta role and is then
            ' recorded as made by hand.
            s.CreateUtilizador("manual.teste@escola.example", "Segredo1!", "Manual Teste", New List(Of String) From {"Consulta"}, "manual.teste@escola.example", "admin")
            Dim pkManual = InovarServices.InovarMembership.GetPkUtilizador("manual.teste@escola.example")
            Assert.True(System.Web.Security.Roles.IsUserInRole("manual.teste@escola.example", "Consulta"))
            Assert.True(s.CheckUtilizadorCriadoManual(pkManual))
            ' GetListaNomesUtilizadoresInseridoManual maps each user key to its name.
            Assert.Equal("Manual Teste", s.GetListaNomesUtilizadoresInseridoManual()(pkManual))

            ' AtualizaUtilizadores runs over all staff. Afterwards the teacher's login exists with
            ' the Docente role, and the teacher's staff record points at that user.
            s.AtualizaUtilizadores("admin")
            Dim pkDocente = InovarServices.InovarMembership.GetPkUtilizador("docente.teste@escola.example")
            Assert.True(System.Web.Security.Roles.IsUserInRole("docente.teste@escola.example", "Docente"))
            Dim pkPessoal = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE Numproc = -921").Rows(0)(0))
            Assert.Equal(pkPessoal, PessoalService.DaIDPessoalPeloIDUtilizador(pkDocente))
            ' For the user the sync created, CheckPodeMudarUtilizadorParaUmJaExistente is expected
            ' to return False.
            Assert.False(s.CheckPodeMudarUtilizadorParaUmJaExistente(pkDocente))

        Finally
            ' The sync works on every staff record: the users it made for others go too.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Utilizadores, "SELECT PK_Utilizador, Login FROM Utilizador WHERE PK_Utilizador > @u", SQL.Parameter("u", ultimoUtilizador)).Rows
                ' The staff link is cleared before the user is deleted, so no staff row is left
                ' pointing at a removed user.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = NULL WHERE Fk_TabelaUtilizadores = @u", SQL.Parameter("u", r(0)))
                System.Web.Security.Membership.DeleteUser(CStr(r(1)))
            Next
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc = -921")
        End Try
    End Sub

    ''' <summary>
    ''' Gestão » Min. Finanças: the month's collection keeps its SIOE code; the supplements saved are
    ''' read back for their staff member, and a paid staff member with none gets a blank line to fill.
    ''' </summary>
    <Fact>
    Public Sub MinFinancas_SuplementosGravadosERelidos()
        Dim s As New DGAEPService
        ' The collections for school 901 and their supplements are removed, supplements first,
        ' because they point at their collection.
        SQL.X(SQL.BdItem.Pessoal, "DELETE x FROM ExpMinSuplementos x JOIN ExpMinFinancas f ON f.Pk_ExpMinFinancas = x.Fk_ExpMinFinancas WHERE f.Fk_Escola = 901; DELETE FROM ExpMinFinancas WHERE Fk_Escola = 901")
        Try
            ' Saving twice for the same school, year and month returns the same key. The second
            ' call updates the SIOE code instead of adding a second collection.
            Dim pk = s.SaveExpMinFinancas(901, 2026, 2, "12345", "admin")
            Assert.Equal(pk, s.SaveExpMinFinancas(901, 2026, 2, "54321", "admin"))
            Assert.Equal("54321", s.GetExpFinancasCodigoSIOE(901, 2026, 2))
            ' Two paid staff members with negative keys are passed in, as the screen would pass
            ' them.
            Dim pagos As New List(Of InovarServices.DALDTOsPESSOAL.DTOFinancasRemuneracao) From {
                New InovarServices.DALDTOsPESSOAL.DTOFinancasRemuneracao With {._PKPessoal = -1, ._NumProcesso = 1, ._Nome = "Ana"},
                New InovarServices.DALDTOsPESSOAL.DTOFinancasRemuneracao With {._PKPessoal = -2, ._NumProcesso = 2, ._Nome = "Rui"}}
            ' Nothing has been saved yet, so every paid person gets a blank line with key 0.
            Dim linhas = s.GetFinancasSuplementos(901, 2026, 2, pagos)
            Assert.True(linhas.All(Function(l) l._PKExpMinSuplemento = 0))
            linhas(0)._DesignacaoSuplemento = "Direção"
            linhas(0)._Montante = 120.5
            ' Only the first line is saved under the collection's key. On the next read that
            ' person has a key and the saved values, while the second person still gets a blank
            ' line with key 0.
            s.SaveExpMinSuplementos(pk, {linhas(0)}.ToList(), "admin")
            Dim lidas = s.GetFinancasSuplementos(901, 2026, 2, pagos)
            Assert.Equal("Direção", lidas.Single(Function(l) l._PKPessoal = -1)._DesignacaoSuplemento)
            Assert.Equal(120.5, lidas.Single(Function(l) l._PKPessoal = -1)._Montante)
            Assert.NotEqual(0, lidas.Single(Function(l) l._PKPessoal = -1)._PKExpMinSuplemento)
            Assert.Equal(0, lidas.Single(Function(l) l._PKPessoal = -2)._PKExpMinSuplemento)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE x FROM ExpMinSuplementos x JOIN ExpMinFinancas f ON f.Pk_ExpMinFinancas = x.Fk_ExpMinFinancas WHERE f.Fk_Escola = 901; DELETE FROM ExpMinFinancas WHERE Fk_Escola = 901")
        End Try
    End Sub

    ''' <summary>
    ''' Gestão » Balanço Social, table 2 as the user sees it: the staff made in a category are counted
    ''' in their age brackets by sex, and a double-click on the category lists them.
    ''' </summary>
    <Fact>
    Public Sub BalancoSocial_Quadro2ContaEListaOPessoal()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        ' A category and two staff are set up. At the reference month, the woman's age falls in
        ' the 45–49 bracket and the man's in the 25–29 bracket, which are the counts asserted
        ' below.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc IN (-941, -942); DELETE FROM CategoriasProfissionais WHERE PK_Categoria = 9941; " &
              "INSERT INTO CategoriasProfissionais (PK_Categoria, Categoria) VALUES (9941, 'Categoria Teste Gestão'); " &
              "INSERT INTO Pessoal (Nome, Numproc, Sexo, DataNascimento, FK_CategoriaProfissional) VALUES ('Ana Teste', -941, 'F', '1980-05-01', 9941), ('Rui Teste', -942, 'M', '1999-05-01', 9941)")
        Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1200, 700)}
        Try
            Dim ecra As New TabBalSocQ2
            janela.Controls.Add(ecra)
            janela.Show()
            ecra.PopulateForm(2026, 12, False, Date.MinValue)
            Dim grelha = ecra.Controls.Find("DGPessoal", True).OfType(Of Gizmox.WebGUI.Forms.DataGridView)().Single()
            ' Each grid row carries its DTOMapaDGAEPQuadro4 in Tag, and the counts are read from
            ' there.
            Dim linha = grelha.Rows.Cast(Of Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOMapaDGAEPQuadro4).Nome_Categoria = "Categoria Teste Gestão")
            Dim q = CType(linha.Tag, InovarServices.DALDTOsPESSOAL.DTOMapaDGAEPQuadro4)
            Assert.Equal(1, q.I4549_F)
            Assert.Equal(1, q.I2529_M)
            Assert.Equal(2, q.Total_Total)
            grelha.CurrentCell = linha.Cells(0)
            ' The double-click handler is not public, so it is invoked through reflection with the
            ' grid and the row's cell, as the event itself would pass them.
            ecra.GetType().GetMethod("DGPessoal_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ecra, {grelha, New Gizmox.WebGUI.Forms.DataGridViewCellEventArgs(0, linha.Index)})
            Dim lista = Windows.Forms.Application.OpenForms.OfType(Of JRelFuncionarios)().Single()
            ' The list's second column holds the names; both test staff are expected, in this
            ' order.
            Assert.Equal({"Ana Teste", "Rui Teste"}, lista.Controls.Find("DGFuncionarios", True).OfType(Of Gizmox.WebGUI.Forms.DataGridView)().Single().Rows.Cast(Of Windows.Forms.DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
            lista.Close()
        Finally
            ' The window is closed before the data behind it is deleted.
            janela.Close()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc IN (-941, -942); DELETE FROM CategoriasProfissionais WHERE PK_Categoria = 9941")
        End Try
    End Sub

    ''' <summary>
    ''' Gestão » SIOE, map 3.1 as the user sees it: the month's salaries of the staff made are summed
    ''' per category (staff, the base-pay lines paid, hours; the base-pay rubric is no regular supplement) and the totals show under the grid;
    ''' Gestão » Min. Finanças shows each one's base-pay lines paid as pay.
    ''' </summary>
    <Fact>
    Public Sub SIOE_Quadro31SomaOsVencimentosDoMes()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        ' Two non-teaching staff are put into a new category for the map.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Numproc IN (-951, -952); DELETE FROM CategoriasProfissionais WHERE PK_Categoria = 9951; " &
              "INSERT INTO CategoriasProfissionais (PK_Categoria, Categoria) VALUES (9951, 'Categoria SIOE Teste'); " &
              "INSERT INTO Pessoal (Nome, Numproc, Sexo, Docente, FK_CategoriaProfissional) VALUES ('Eva Teste', -951, 'F', 'N', 9951), ('Luís Teste', -952, 'M', 'N', 9951)")
        ' Each gets one salary header with base pay 1000.5 and 35 weekly hours.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, VencimentoBase, HorarioSemanal, DataCriacao) " &
              "SELECT 1, PK_Pessoal, 2031, 3, 111, 1, 1000.5, 35, NOW() FROM Pessoal WHERE Numproc IN (-951, -952)")
        ' Each salary holds its base pay as a salary saved holds it: the base-pay rubric (ND10), paid at half the header's base (15 days).
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) SELECT v.PK_Vencimento, r.Pk_TabelaRubrica, v.VencimentoBase / 2 " &
              "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal, TabelaRubrica r WHERE p.Numproc IN (-951, -952) AND r.CodigoInterno = 'ND10'")
        ' and Eva a holiday subsidy (ND1050, type 3), which the map shows under "Sub. Férias Natal", not as another supplement.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) SELECT v.PK_Vencimento, r.Pk_TabelaRubrica, 500 " &
              "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal, TabelaRubrica r WHERE p.Numproc = -951 AND r.CodigoInterno = 'ND1050'")
        Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1200, 700)}
        Try
            Dim ecra As New TabQuadro31
            janela.Controls.Add(ecra)
            janela.Show()
            ' The map is filled for the same year and month as the salaries inserted above.
            ecra.PopulateForm(2031, 3, 1)
            Dim grelha = ecra.Controls.Find("DGPessoal", True).OfType(Of Gizmox.WebGUI.Forms.DataGridView)().Single()
            Dim q = grelha.Rows.Cast(Of Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOMapaDGAEPQuadro31)).Single(Function(x) x.Nome_Categoria = "Categoria SIOE Teste")
            Assert.Equal(2, q.Numero_Func)
            ' The base pay summed comes from the ND10 lines, not from the header: each line is
            ' 1000.5 / 2 = 500.25, and two lines give 1000.5.
            Assert.Equal(1000.5, q.Total_RemunBase)
            ' ND10 counts as base pay, so regular supplements are 0. The 500 holiday subsidy goes
            ' to Total_SFN, and nothing is left for other supplements.
            Assert.Equal({0.0, 500.0, 0.0}, {q.Total_SuplRemunRegul, q.Total_SFN, q.Total_OutrosSupl})
            ' The hours are compared to two decimal places.
            Assert.Equal(303.34, q.Total_HorasRemun, 2)
            ' The total under the grid shows the staff count as text.
            Assert.Equal("2", ecra.Controls.Find("txtTotalFunc", True)(0).Text)
            ' Gestão » Min. Finanças shows each one's pay by the same rule.
            Dim financas As New MenuRemunSuplementos
            ' The Min. Finanças screen is hosted in the same window and filled for the same year
            ' and month.
            janela.Controls.Add(financas)
            financas.PopulateForm(2031, 3)
            Dim remuneracoes = financas.Controls.Find("DGRemuneracoes", True).OfType(Of Gizmox.WebGUI.Forms.DataGridView)().Single().Rows.Cast(Of Windows.Forms.DataGridViewRow)()
            ' Rows whose first column is below -950 are the two test staff. Each shows 500.25, the
            ' ND10 line, and not the header's base pay or the holiday subsidy.
            Assert.Equal({500.25, 500.25}, remuneracoes.Where(Function(r) CInt(r.Cells(0).Value) < -950).Select(Function(r) CDbl(r.Cells(2).Value)))
        Finally
            janela.Close()
            ' The delete order follows the keys: rubric lines, then salaries, then staff, then the
            ' category.
            SQL.X(SQL.BdItem.Pessoal, "DELETE a FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE p.Numproc IN (-951, -952); " &
                  "DELETE v FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE p.Numproc IN (-951, -952); DELETE FROM Pessoal WHERE Numproc IN (-951, -952); DELETE FROM CategoriasProfissionais WHERE PK_Categoria = 9951")
        End Try
    End Sub

    ''' <summary>Gestão as the user opens it: the menu loads its first tables, and the Documentos tab, opened, holds the documents' screens.</summary>
    <Fact>
    Public Sub MenuGestao_AbreEOsDocumentos()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        UserHelper.AnoCivilAtivoNaSessao = UserHelper.AnoCivilPrograma   ' as the window's header sets it
        UserHelper.EscolaEscolaContinente = False   ' a mainland school has no Documentos tab
        Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1200, 700)}
        Try
            Dim menu As New MenuGestao
            janela.Controls.Add(menu)
            janela.Show()
            menu.PopulateForm()
            Dim separadores = menu.Controls.Find("TabGestao", True).OfType(Of Gizmox.WebGUI.Forms.TabControl)().Single()
            Dim documentos = menu.Controls.Find("tabDocumentos", True).OfType(Of Windows.Forms.TabPage)().Single()
            ' Selecting the tab is what fills it. A MenuDocumentos must then be inside the tab,
            ' holding a Categorias control.
            separadores.SelectedTab = documentos
            Dim hub = documentos.Controls.OfType(Of MenuDocumentos)().Single()
            Assert.NotEmpty(hub.Controls.Find("Categorias", True))
        Finally
            janela.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Gestão » Documentos: a document saved in a category (GestorDocumentos.btnSave) takes the next
    ''' number, is listed under its category and found by SearchDocumentos by title, number and issuer;
    ''' a personal document is found by its recipient; a deleted one is gone.
    ''' </summary>
    <Fact>
    Public Sub Documentos_GravaPesquisaApaga()
        Dim cats As New CategoriasRepository, repo As New DocumentosRepository, priv As New DocumentosPrivadosRepository
        ' The root category is saved first, so that its Id can be the parent of the second
        ' category.
        Dim raiz = cats.Save(New Categoria("Actas Teste"))
        Dim cat = cats.Save(New Categoria("Conselho Pedagógico Teste", raiz.Id))
        Dim doc As Documento = Nothing, dp As DocumentoPrivado = Nothing
        Try
            Assert.Equal(cat.Id, cats.LoadChildren(raiz).Single().Id)
            ' A category that has a child cannot be deleted. Once the child is empty, a later
            ' assertion shows the child can be.
            Assert.False(cats.CanDelete(raiz))
            Dim numero = repo.GetLastDocNumber()
            ' The document takes the current last number, and after saving, the last number is one
            ' higher.
            doc = repo.Save(New Documento With {.Categoria = cat, .Numero = numero, .Titulo = "Acta zqxw da reunião", .Emissor = "Direção Zqxw", .DataSubmissao = Date.Today})
            ' The Url includes the Id, which exists only after the first save, so the document is
            ' saved a second time. The Url's extension is what ExtensaoFicheiro reports as "pdf".
            doc.Url = "/DocumentRepository/" & doc.Id & "_acta.pdf"
            repo.Save(doc)
            Assert.Equal(numero + 1, repo.GetLastDocNumber())
            Assert.Equal("pdf", repo.LoadAllFrom(cat).Single().ExtensaoFicheiro)
            ' FindPublicos matches part of the title, the number as text, and the issuer. The word
            ' that appears in both the title and the issuer is expected to give two results.
            Assert.Equal(doc.Id, SearchDocumentos.FindPublicos("zqxw da").Single().Id)
            Assert.Contains(SearchDocumentos.FindPublicos(CStr(numero)), Function(d) d.Id = doc.Id)
            Assert.Equal(2, SearchDocumentos.FindPublicos("Zqxw").Count)

            ' A private document dated yesterday is saved for a recipient's NIF, and
            ' LoadAllFromPast finds it by that NIF.
            dp = priv.Save(New DocumentoPrivado With {.Titulo = "Recibo zqxw", .Emissor = "Secretaria", .DataSubmissao = Date.Today.AddDays(-1), .NifDestinatario = 123456789})
            Assert.Equal(dp.Id, priv.LoadAllFromPast(123456789).Single(Function(d) d.Id = dp.Id).Id)
            Assert.Equal(dp.Id, SearchDocumentos.FindPrivados("Recibo zqxw").Single().Id)

            ' After the delete, the title search finds nothing and the child category can be
            ' deleted.
            repo.Delete(doc)
            Assert.Empty(SearchDocumentos.FindPublicos("zqxw da"))
            Assert.True(cats.CanDelete(cat))
        Finally
            ' Finally deletes whatever was made, removing the child category before its root.
            If doc IsNot Nothing Then repo.Delete(doc)
            If dp IsNot Nothing Then priv.Delete(dp)
            cats.Delete(cat)
            cats.Delete(raiz)
        End Try
    End Sub

    ''' <summary>
    ''' Gestão » Documentos as the administrator works it: in a category of GestorDocumentos a document is added with the
    ''' file picked (kept as DocumentRepository/&lt;Id&gt;_&lt;name&gt;), edited, found by FrmDocumentos' search box, opened
    ''' (its file lands in the downloads folder) and, confirmed, deleted.
    ''' </summary>
    <Fact>
    Public Sub Documentos_AdicionaComFicheiroProcuraAbreApaga()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        Dim cats As New CategoriasRepository, repo As New DocumentosRepository
        ' A new top-level category is created, and a small text file in the temp folder is used as
        ' the file to upload.
        Dim cat = cats.Save(New Categoria("Regulamentos Teste"))
        Dim origem = IO.Path.Combine(IO.Path.GetTempPath(), "regulamento_qwzx.pdf")
        IO.File.WriteAllText(origem, "%PDF regulamento qwzx")
        Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1200, 700)}
        Dim doc As Documento = Nothing
        Try
            Dim gestor As New GestorDocumentos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            janela.Controls.Add(gestor)
            janela.Show()
            Dim combo = CType(gestor.Controls.Find("cmbCategorias", True)(0), Windows.Forms.ComboBox)
            combo.SelectedItem = combo.Items.Cast(Of Object)().Single(Function(i) combo.GetItemText(i) = "Regulamentos Teste")
            gestor.Controls.Find("txtTitulo", True)(0).Text = "Regulamento qwzx interno"
            gestor.Controls.Find("txtEmissor", True)(0).Text = "Direção"
            ' The user picks the file in the upload dialog (its choice, as the dialog keeps it).
            Dim picker = CType(GetType(GestorDocumentos).GetProperty("FilePickerForNewDocument", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(gestor), Gizmox.WebGUI.Forms.OpenFileDialog)
            picker.Files.GetType().GetMethod("Add", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(picker.Files, {New Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle(origem)})
            picker.DialogResult = Windows.Forms.DialogResult.OK
            ' The file-name box is filled as the dialog would leave it.
            gestor.Controls.Find("txtFicheiro", True)(0).Text = "regulamento_qwzx.pdf"
            ' Saving copies the file into DocumentRepository, named by the new Id and the file's
            ' name.
            CType(gestor.Controls.Find("btnSave", True)(0), Windows.Forms.Button).PerformClick()

            doc = repo.LoadAllFrom(cat).Single()
            Assert.Equal("Regulamento qwzx interno", doc.Titulo)
            Assert.Equal("/DocumentRepository/" & doc.Id & "_regulamento_qwzx.pdf", doc.Url)
            ' The stored copy is found at the physical web path plus the Url without its leading
            ' slash, and it must hold the temp file's text.
            Assert.Equal("%PDF regulamento qwzx", IO.File.ReadAllText(Utils.GetPhysicalWebPath() & doc.Url.TrimStart("/"c)))

            ' Edited from its line of the list (frmAdicionarDocumento): the new title is saved and shown.
            Dim naLista = gestor.Controls.Find("FlowLayoutPanel1", True)(0).Controls.OfType(Of DetalheDocumento)().Single()
            ' OnClick is not public, so the link's click is raised through reflection. It opens
            ' frmAdicionarDocumento filled with this document.
            GetType(Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(naLista.Controls.OfType(Of Windows.Forms.LinkLabel)().Single(Function(l) l.Text = "Editar"), {EventArgs.Empty})
            Dim edicao = Windows.Forms.Application.OpenForms.OfType(Of frmAdicionarDocumento)().Single()
            Assert.Equal("Regulamento qwzx interno", edicao.Controls.Find("txtAssunto", True)(0).Text)
            edicao.Controls.Find("txtAssunto", True)(0).Text = "Regulamento qwzx revisto"
            CType(edicao.Controls.Find("CmdGravar", True)(0), Windows.Forms.Button).PerformClick()
            ' The edit changes the title but keeps the Url, and the first plain label of the list
            ' line shows the new title.
            Assert.Equal("Regulamento qwzx revisto", repo.LoadById(doc.Id).Titulo)
            Assert.Equal(doc.Url, repo.LoadById(doc.Id).Url)
            Assert.Contains("Regulamento qwzx revisto", naLista.Controls.OfType(Of Windows.Forms.Label)().First(Function(l) TypeOf l IsNot Windows.Forms.LinkLabel).Text)

            Dim consulta As New FrmDocumentos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            janela.Controls.Add(consulta)
            ' Typing in the search box filters the list straight away, and only the edited
            ' document is expected.
            consulta.Controls.Find("txtSearch", True)(0).Text = "qwzx revisto"
            Dim achado = consulta.Controls.Find("FlowPanelDocumentos", True)(0).Controls.OfType(Of DetalheDocumento)().Single()
            Dim abrir = achado.Controls.OfType(Of Windows.Forms.LinkLabel)().Single(Function(l) l.Text = "Abrir")
            GetType(Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(abrir, {EventArgs.Empty})
            ' The downloads folder is the PastaDownloads setting, or "downloads" when that is not
            ' set. A relative folder is taken under the physical web path, and opening a document
            ' copies its file there under the same Id_name.
            Dim pasta = If(System.Configuration.ConfigurationManager.AppSettings("PastaDownloads"), "downloads")
            Dim aberto = IO.Path.Combine(If(IO.Path.IsPathRooted(pasta), pasta, IO.Path.Combine(Utils.GetPhysicalWebPath(), pasta)), doc.Id & "_regulamento_qwzx.pdf")
            Assert.Equal("%PDF regulamento qwzx", IO.File.ReadAllText(aberto))

            naLista.Controls.OfType(Of Windows.Forms.Button)().Single(Function(b) b.Text = "Apagar").PerformClick()
            Dim pergunta = Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last()
            ' The Sim button is looked for among the box's direct children and their children.
            ' TryCast gives Nothing for controls that are not buttons, and the filter drops those.
            pergunta.Controls.OfType(Of Windows.Forms.Control)().SelectMany(Function(c) c.Controls.OfType(Of Windows.Forms.Button)().Concat({TryCast(c, Windows.Forms.Button)})).
                First(Function(b) b IsNot Nothing AndAlso b.Text = "Sim").PerformClick()
            ' After the confirmed delete, the document is gone from both the repository and the
            ' list.
            Assert.Null(repo.LoadById(doc.Id))
            Assert.Empty(gestor.Controls.Find("FlowLayoutPanel1", True)(0).Controls.OfType(Of DetalheDocumento)())
            ' doc is set to Nothing so that Finally does not delete it a second time.
            doc = Nothing
        Finally
            janela.Close()
            If doc IsNot Nothing Then repo.Delete(doc)
            cats.Delete(cat)
            ' The temp file is removed last.
            IO.File.Delete(origem)
        End Try
    End Sub

End Class
