Imports System.Reflection
Imports System.Web
Imports Pessoal

''' <summary>The start: sign-in through frmLogin, then the main window's header and menu bar as Inicial uses them.</summary>
<Collection("Sessao")>
Public Class InicioTests

    ''' <summary>
    ''' The administrator's sign-in name. The tests also expect it as the session's MyUserName and
    ''' at the start of LogUtilizadorIP.
    ''' </summary>
    Private Const Admin As String = "admin@escola.example"

    ''' <summary>The start's session, signed in through the sign-in form as the shipped administrator.</summary>
    Private Shared Function Entrar(password As String) As Boolean
        ' Each call builds a new HTTP context, so no session from an earlier test carries over.
        ' The result is returned rather than asserted, so a caller can test a refused password.
        HttpContext.Current = Programa.CriaContexto()
        Return New frmLogin().Entrar(Admin, password)
    End Function

    ''' <summary>The header as Inicial builds it: in the window, filled for the signed-in user.</summary>
    Private Shared Function NovoCabecalho() As Cabecalho
        ' The header is placed in a form before PopulateForm, as Inicial holds it. This lets later
        ' tests reach the window through FindForm.
        Dim c As New Cabecalho
        Dim janela As New Gizmox.WebGUI.Forms.Form
        janela.Controls.Add(c)
        c.IdentificaPessoal.PopulateForm()
        Return c
    End Function

    ''' <summary>A control of a screen by its name in the screen's code.</summary>
    Friend Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        ' The member is looked up as an instance non-public property first, then as a field.
        ' Public-only members are not found. A name that is neither makes GetField return Nothing,
        ' and the call throws NullReferenceException.
        Dim p = ecra.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic)
        Return DirectCast(If(p IsNot Nothing, p.GetValue(ecra), ecra.GetType().GetField(nome, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(ecra)), T)
    End Function

    Private Shared Sub Clica(ecra As Object, nome As String)
        ' Same reflection call as in ImpressoesTests: the named control's Click handlers run
        ' within this call.
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub frmLogin_RecusaPasswordErradaEAceitaACerta()
        ' Only the password box is filled; the user box keeps whatever the form puts there. The
        ' wrong password must produce exactly one warning titled "Entrar", or Single throws.
        HttpContext.Current = Programa.CriaContexto()
        Dim login As New frmLogin
        Campo(Of Gizmox.WebGUI.Forms.TextBox)(login, "TxtPassword").Text = "errada"
        Clica(login, "BtEntrar")
        Dim aviso = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Single(Function(m) m.TituloMensagem = "Entrar")
        ' The warning is closed so it stays out of later OpenForms lookups that use Single.
        aviso.Close()
        Assert.Null(HttpContext.Current.Session("MyUserName"))
        Assert.False(UserHelper.TipoUtilizadorProgramaAdministrador)

        ' The second attempt goes through Entrar and so gets a new context. The checks that follow
        ' are about that new session only.
        Assert.True(Entrar("admin"))
        Assert.Equal(Admin, HttpContext.Current.Session("MyUserName"))
        Assert.True(UserHelper.TipoUtilizadorProgramaAdministrador)
        ' PK 1 is the administrator's user key, the same key the other tests use in Utilizador and
        ' DPO.
        Assert.Equal(1, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
        Assert.NotNull(UserHelper.AcessoMenuVM)
        Assert.False(UserHelper.PortaIGEFE OrElse UserHelper.PortalMunicipio)
        Assert.StartsWith(Admin, UserHelper.LogUtilizadorIP)
    End Sub

    <Fact>
    Public Sub Cabecalho_AnosDoCabecalhoEMudancaDePerfil()
        Assert.True(Entrar("admin"))
        Dim c = NovoCabecalho()
        ' Inicial reads the years from the header when it opens a menu.
        Assert.Equal(2026, c.Anolectivo)
        Assert.Equal(2026, c.AnoCivil)

        Dim perfil As String = Nothing
        ' MudouPerfil hands the chosen profile's name to its handlers when the profiles box
        ' changes. Setting SelectedItem is enough to raise it.
        AddHandler c.MudouPerfil, Sub(p) perfil = p
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(c.IdentificaPessoal, "CmbPerfis").SelectedItem = "Docente"
        Assert.Equal("Docente", perfil)

        Dim ano As Integer
        AddHandler c.AnoLectivoChanged, Sub(a) ano = a
        ' Changing the year box must both raise AnoLectivoChanged with 2025 and update Anolectivo.
        ' Inicial reads the year from Anolectivo.
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(c.IdentificaPessoal, "CmbAnoLetivo").SelectedValue = 2025
        Assert.Equal(2025, ano)
        Assert.Equal(2025, c.Anolectivo)
    End Sub

    <Fact>
    Public Sub BarraMenu_CadaEtiquetaAbreOSeuMenu()
        Assert.True(Entrar("admin"))
        Dim c = NovoCabecalho()
        Dim clicados As New List(Of BarraMenu.MenuItem)
        AddHandler c.MenuClicked, Sub(item) clicados.Add(item)
        ' Each menu label raises MenuClicked with its own item. ClicaNoBotaoDoMenu_Pessoal raises
        ' Pessoal again, so the joined item names must come out as five entries in this order.
        Clica(c.MenuProfessor, "LblPessoal")
        Clica(c.MenuProfessor, "lblVencimentos")
        Clica(c.MenuProfessor, "lblGestao")
        Clica(c.MenuProfessor, "lblDiversos")
        c.MenuProfessor.ClicaNoBotaoDoMenu_Pessoal()
        Assert.Equal("Pessoal Vencimentos Gestao Diversos Pessoal", String.Join(" ", clicados))
    End Sub

    <Fact>
    Public Sub SairDoPrograma_FechaOMenuELimpaASessao()
        Assert.True(Entrar("admin"))
        Dim c = NovoCabecalho()
        Dim clicados As New List(Of BarraMenu.MenuItem)
        AddHandler c.MenuClicked, Sub(item) clicados.Add(item)
        ' The header's window is shown so that leaving the program has an open window to close.
        ' FindForm works because NovoCabecalho placed the header in a form.
        c.FindForm().Show()
        c.MenuProfessor.SairDoPrograma()
        Assert.Equal("Sair", String.Join(" ", clicados))
        ' The caller's event still reads the session; it is emptied once the event is over.
        Assert.Equal(Admin, HttpContext.Current.Session("MyUserName"))
        ' Processing the pending messages lets the session clearing run. After that the session,
        ' the administrator flag and the profiles list are all empty.
        System.Windows.Forms.Application.DoEvents()
        Assert.Null(HttpContext.Current.Session("MyUserName"))
        Assert.False(UserHelper.TipoUtilizadorProgramaAdministrador)
        Assert.Null(UserHelper.LPerfis_Acesso_)
        c.FindForm().Close()
    End Sub

    ''' <summary>Inicial as the start opens it: the sign-in form's button redirects to it once the password is right.</summary>
    Friend Shared Function AbreInicial() As Inicial
        ' The sign-in form is shown and only the password is typed. A right password on BtEntrar
        ' must open Inicial within the click, because the newest open Inicial is returned straight
        ' after it.
        HttpContext.Current = Programa.CriaContexto()
        Dim login As New frmLogin
        login.Show()
        Campo(Of Gizmox.WebGUI.Forms.TextBox)(login, "TxtPassword").Text = "admin"
        Clica(login, "BtEntrar")
        Return System.Windows.Forms.Application.OpenForms.OfType(Of Inicial)().Last()
    End Function

    ''' <summary>The screen Inicial shows in front, in its right-hand panel.</summary>
    Private Shared Function EmFrente(inicial As Inicial) As System.Windows.Forms.Control
        ' Panel2 of the split container holds the screens. Single requires exactly one of them to
        ' be visible, so each check also proves the other screens were hidden.
        Return Campo(Of Gizmox.WebGUI.Forms.SplitContainer)(inicial, "SplitContainer1").Panel2.Controls.Cast(Of System.Windows.Forms.Control).Single(Function(c) c.Visible)
    End Function

    Friend Shared Sub FechaTudo()
        ' ToList takes a snapshot first, because closing a form removes it from OpenForms while
        ' the loop is still running. Each form is also disposed.
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList()
            f.Close()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub Entrar_AbreInicialComCabecalhoECadaMenu()
        ' A DPO row for user 1 is added for this test and deleted again in Finally. The RGPD
        ' button below opens the log viewer.
        InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.RGPD, "INSERT IGNORE INTO DPO (FK_Utilizador) VALUES (1)")
        Try
            Dim inicial = AbreInicial()
            Dim c = Campo(Of Cabecalho)(inicial, "C")
            Assert.Equal(UserHelper.EscolaNomeEscolaImpressao, Campo(Of Gizmox.WebGUI.Forms.Label)(c.IdentificaEscola, "lblNomeEscola").Text)
            Assert.NotEqual("", UserHelper.EscolaNomeEscolaImpressao)
            Assert.StartsWith(UserHelper.TipoUtilizadorProgramaNome, Campo(Of Gizmox.WebGUI.Forms.Label)(c.IdentificaEscola, "LblUtilizador").Text)
            Assert.Equal(2026, c.Anolectivo)
            ' db/ ships the year's IRS tables: no "Existem atualizações das tabelas de IRS" message.
            Assert.DoesNotContain(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)(), Function(m) m.TituloMensagem = "Tabelas de IRS")
            ' Signed in as administrator, all four menu labels must be visible.
            Assert.True({"LblPessoal", "lblVencimentos", "lblGestao", "lblDiversos"}.All(Function(n) Campo(Of Gizmox.WebGUI.Forms.Label)(c.MenuProfessor, n).Visible))

            Clica(c.MenuProfessor, "LblPessoal")
            Assert.IsType(Of MenuPessoal)(EmFrente(inicial))
            Clica(c.MenuProfessor, "lblVencimentos")
            Assert.IsType(Of MenuVencimentos)(EmFrente(inicial))
            Clica(c.MenuProfessor, "lblGestao")
            Assert.IsType(Of MenuGestao)(EmFrente(inicial))
            Clica(c.MenuProfessor, "lblDiversos")
            Assert.IsType(Of MenuDiversos)(EmFrente(inicial))
            Dim barra = Campo(Of i9.SingleSession.UI.BarraCabecalho)(inicial, "_barraCabecalho")
            ' The RGPD button sits on the bar held in the _barraCabecalho field, not on the menu
            ' bar, and opens the log viewer as the screen in front.
            Clica(barra, "btnRGPD")
            Assert.IsType(Of RGPD_UI.LogsMainViewer)(EmFrente(inicial))

            ' Sair: the session is closed and the sign-in form is back.
            Clica(barra, "btnSair")
            ' Leaving clears the session while messages are processed. Only afterwards is
            ' MyUserName expected to be empty and a visible sign-in form expected.
            System.Windows.Forms.Application.DoEvents()
            Assert.Null(HttpContext.Current.Session("MyUserName"))
            Assert.Contains(System.Windows.Forms.Application.OpenForms.OfType(Of frmLogin)(), Function(f) f.Visible)
        Finally
            FechaTudo()
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.RGPD, "DELETE FROM DPO WHERE FK_Utilizador = 1")
        End Try
    End Sub

    ''' <summary>The header's "Último acesso" is the sign-in before this one.</summary>
    <Fact>
    Public Sub Cabecalho_UltimoAcessoEOEntrarAnterior()
        Assert.True(Entrar("admin"))
        ' UltimoLogin is set before the new sign-in in AbreInicial. The header must then show this
        ' earlier value, formatted dd-MM-yyyy HH:mm: 2026-01-02 03:04:00 becomes "02-01-2026
        ' 03:04".
        InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Utilizadores, "UPDATE Utilizador SET UltimoLogin = '2026-01-02 03:04:00' WHERE PK_Utilizador = 1")
        Try
            Dim c = Campo(Of Cabecalho)(AbreInicial(), "C")
            Assert.EndsWith("Último acesso 02-01-2026 03:04", Campo(Of Gizmox.WebGUI.Forms.Label)(c.IdentificaEscola, "LblUtilizador").Text)
        Finally
            FechaTudo()
        End Try
    End Sub

    ''' <summary>A user of the maker's support staff (INOVAR profile, the maker's domain) signs in as such: Inicial opens in the INOVAR profile with its access.</summary>
    <Fact>
    Public Sub Entrar_SuporteDoFabricanteNoPerfilINOVAR()
        Const suporte = "suporte@empresa.example"
        HttpContext.Current = Programa.CriaContexto()
        ' INSERT IGNORE leaves an existing INOVAR profile as it is. Finally deletes it in either
        ' case.
        InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Utilizadores, "INSERT IGNORE INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES ('INOVAR', 1)")
        ' An account left by an earlier run is removed, so creating the user starts from none.
        If System.Web.Security.Membership.GetUser(suporte) IsNot Nothing Then System.Web.Security.Membership.DeleteUser(suporte)
        Try
            ' VB needs Call to invoke a method directly on a New expression. The service object is
            ' used once and not kept.
            Call New InovarServices.Pessoal.PessoalService().CreateUtilizador(suporte, "suporte", "Suporte", New List(Of String) From {"INOVAR"}, suporte, "admin")
            Dim login As New frmLogin
            login.Show()
            Campo(Of Gizmox.WebGUI.Forms.TextBox)(login, "TxtUtilizador").Text = suporte
            Campo(Of Gizmox.WebGUI.Forms.TextBox)(login, "TxtPassword").Text = "suporte"
            Clica(login, "BtEntrar")
            Dim inicial = System.Windows.Forms.Application.OpenForms.OfType(Of Inicial)().Last()
            Dim c = Campo(Of Cabecalho)(inicial, "C")
            Assert.Equal("INOVAR", Campo(Of Gizmox.WebGUI.Forms.ComboBox)(c.IdentificaPessoal, "CmbPerfis").SelectedItem)
            Assert.True(UserHelper.TipoUtilizadorProgramaInovar_Base AndAlso UserHelper.TipoUtilizadorProgramaInovar)
            ' The menus open with the support strip of the maker's staff.
            Clica(c.MenuProfessor, "lblGestao")
            ' The Gestão screen must hold exactly one PanelInovar, and it must be visible for this
            ' profile.
            Assert.True(EmFrente(inicial).Controls.OfType(Of PanelInovar)().Single().Visible)
            Clica(c.MenuProfessor, "lblDiversos")
            Assert.IsType(Of MenuDiversos)(EmFrente(inicial))
        Finally
            FechaTudo()
            System.Web.Security.Membership.DeleteUser(suporte)
            ' The LEFT JOIN deletes the profile even when it has no AcessosPerfil rows, together
            ' with any access rows it does have.
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Utilizadores, "DELETE a, p FROM PerfilDaAplicacao p LEFT JOIN AcessosPerfil a ON a.FK_PerfilDaAplicacao = p.PK_PerfilDaAplicacao WHERE p.Nome = 'INOVAR'")
        End Try
    End Sub

    ''' <summary>Inicial opened from a portal: signed in, with the portal's entry (what the portal's sign-in gives frmLogin through the settings) in the session.</summary>
    Private Shared Function AbrePortal(entrada As Action) As Inicial
        ' The portal entry runs after sign-in but before Inicial is built and shown. Inicial
        ' therefore starts with the portal flags already in the session.
        Assert.True(Entrar("admin"))
        entrada()
        Dim inicial As New Inicial
        inicial.Show()
        Return inicial
    End Function

    Private Shared Function NovoFuncionario(nome As String, docente As String, nif As String, email As String) As Integer
        ' The next Numproc is taken as MAX + 1, or 1 when Pessoal is empty. LAST_INSERT_ID in the
        ' same batch returns the new key.
        Return CInt(InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Numproc, Docente, NumContribuinte, Email) SELECT @n, COALESCE(MAX(Numproc), 0) + 1, @d, @nif, @e FROM Pessoal; SELECT LAST_INSERT_ID()",
            InovarMais.Core.SQL.Parameter("n", nome), InovarMais.Core.SQL.Parameter("d", docente), InovarMais.Core.SQL.Parameter("nif", nif), InovarMais.Core.SQL.Parameter("e", email)).Rows(0)(0))
    End Function

    ''' <summary>Runs a test with a new staff member, then closes the windows and deletes the person with what the test made.</summary>
    Private Shared Sub ComFuncionario(nome As String, docente As String, nif As String, email As String, teste As Action(Of Integer))
        ' The test runs inside Try, so the windows are closed and the rows removed even when an
        ' assertion fails.
        Dim pk = NovoFuncionario(nome, docente, nif, email)
        Try
            teste(pk)
        Finally
            FechaTudo()
            ' Child rows are deleted before their parents: mobilised steps before their
            ' evaluation, and salary allowances before their salaries. All rows are matched by the
            ' person's key @p.
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "DELETE m FROM PessoalAvalDesempenhoMobilizaEsc m JOIN PessoalAvaliacaoDesempenho a ON a.Pk_PessoalAvalDesempenho = m.Fk_PessoalAvalDesempenho WHERE a.IDFuncionario = @p; " &
                "DELETE FROM PessoalAvaliacaoDesempenho WHERE IDFuncionario = @p; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p; DELETE FROM FaltasFuncionario WHERE Id_Funcionario = @p; " &
                "DELETE FROM ComunicacaoFalta WHERE Fk_Funcionario = @p; DELETE FROM EmailsEnviados WHERE Fk_Pessoal = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p; " &
                "DELETE a FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento WHERE v.FK_Pessoal = @p; DELETE FROM Vencimentos WHERE FK_Pessoal = @p", InovarMais.Core.SQL.Parameter("p", pk))
        End Try
    End Sub

    ''' <summary>IGEFE portal: the window opens on MenuPessoalIgefe with the teacher of the searched NIF, the evaluation and its mobilised step.</summary>
    <Fact>
    Public Sub PortalIGEFE_AbreNaFichaDoNIF()
        ComFuncionario("Docente do Portal", "S", "299999990", "", Sub(pk)
            Dim sP As New InovarServices.Pessoal.PessoalServiceNew
            ' One evaluation for 2020 with a mobilised step 3 dated 2021-09-01. This is what the
            ' DGAvaliacao row is expected to show below.
            sP.GravaPessoalAvaliacaoDesempenho(pk, New InovarServices.DALDTOs.DTOPessoalAvalDesempenho With {._AnoLetivo = 2020, ._CodAvaliacao = 2, ._Avaliacao = "Muito Bom", ._DataAvaliacao = New Date(2021, 7, 1),
                ._MobilizaEscalao = New List(Of InovarServices.DALDTOs.DTOPessoalAvalDesempenhoMobilizaEsc) From {New InovarServices.DALDTOs.DTOPessoalAvalDesempenhoMobilizaEsc With {._EscalaoMobiliza = "3", ._DataEscalaoMobiliza = New Date(2021, 9, 1)}}})
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServico (IDFuncionario, Ano, AnoDescricao, DataInicio, DataFim, Escola, Antiguidade) VALUES (@p, 2020, '2020/2021', '2020-09-01', '2021-08-31', 'Escola de Origem', 365)",
                                  InovarMais.Core.SQL.Parameter("p", pk))
            ' The portal flag and the searched NIF are set before Inicial exists, so it opens on
            ' MenuPessoalIgefe for that NIF.
            Dim menu = Assert.IsType(Of MenuPessoalIgefe)(EmFrente(AbrePortal(Sub()
                                                                                   UserHelper.PortaIGEFE = True
                                                                                   UserHelper.PortalIGEFE_NIFPesquisa = "299999990"
                                                                               End Sub)))
            ' Single requires the NIF search to list exactly this one teacher; the name is in cell
            ' 1.
            Assert.Equal("Docente do Portal", Campo(Of Gizmox.WebGUI.Forms.DataGridView)(menu, "DGListaProfessores").Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single().Cells(1).Value)
            ' The RGPD log of the portal's entry names the person shown.
            Assert.Equal(CStr(pk), InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.RGPD, "SELECT PKsTitulares FROM RGPD_Log WHERE Vista = 'Portal IGEFE' ORDER BY PK_RGPD_Log DESC LIMIT 1").Rows(0)(0))
            Dim aval = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(menu, "DGAvaliacao").Rows(0)
            Assert.Equal("Muito Bom", aval.Cells(1).Value)
            ' The mobilised step is shown as the step, the date as dd-MM-yyyy in parentheses, then
            ' "; ".
            Assert.Equal("3 (01-09-2021); ", aval.Cells(5).Value)

            ' A service period opens read-only in JTempoServicoIgefe.
            Dim tempo = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(menu, "DGTempoServico")
            ' Only the row tagged with a service-period DTO is taken, so any other rows in the
            ' grid are skipped.
            Dim linha = tempo.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) TypeOf r.Tag Is InovarServices.DALDTOs.DTOPessoalTempoServico)
            ' The grid's protected OnCellDoubleClick is called through reflection with column 0
            ' and that row's index, as a double-click would.
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tempo, {New System.Windows.Forms.DataGridViewCellEventArgs(0, linha.Index)})
            Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JTempoServicoIgefe)().Single()
            ' Enabled = False is how the period window is expected to open read-only.
            Assert.False(j.Enabled)
            Assert.Equal("Escola de Origem", Campo(Of Gizmox.WebGUI.Forms.TextBox)(j, "TxtEscola").Text)

            ' The evaluation opens with its year and grade, whose lists are keyed by text.
            Dim avaliacoes = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(menu, "DGAvaliacao")
            ' The current cell is moved to the cell being double-clicked, as a user's click would
            ' do, before the double-click on column 1 of row 0 is raised.
            avaliacoes.CurrentCell = avaliacoes.Rows(0).Cells(1)
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(avaliacoes, {New System.Windows.Forms.DataGridViewCellEventArgs(1, 0)})
            Dim a = System.Windows.Forms.Application.OpenForms.OfType(Of JAvalDesempenhoIgefe)().Single()
            ' The year 2020 is expected as the text "2020/21", and the grade as its name.
            Assert.Equal({"2020/21", "Muito Bom"}, {Campo(Of Gizmox.WebGUI.Forms.ComboBox)(a, "CmbAnoLectivo").Text, Campo(Of Gizmox.WebGUI.Forms.ComboBox)(a, "cmbAvaliacao").Text})
            a.Close()

            ' The validation PDF: the teachers processed in August 2024, in the downloads folder.
            Dim pdf = IO.Path.Combine(IO.Path.GetFullPath(IO.Path.Combine(Environment.CurrentDirectory, System.Configuration.ConfigurationManager.AppSettings("PastaDownloads"))), "Relatorio_Validacoes.pdf")
            ' An old report is deleted, so the PDF read below must come from this click.
            If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
            Clica(menu, "btValidacao")
            Using Doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
                ' Spaces are removed before the search, as TextoPdf does in ImpressoesTests.
                Assert.Contains("ProcessadosemAgostode2024", String.Join(" ", Doc.GetPages().Select(Function(pg) pg.Text)).Replace(" ", ""))
            End Using
                                                                   End Sub)
    End Sub

    ''' <summary>Municipal portal: the window opens on MenuPessoalMunicipio listing the school's staff, with no menu bar.</summary>
    <Fact>
    Public Sub PortalMunicipio_AbreNaListaDoPessoal()
        ComFuncionario("Funcionária do Município", "N", "", "", Sub(pk)
            Dim inicial = AbrePortal(Sub() UserHelper.PortalMunicipio = True)
            Dim menu = Assert.IsType(Of MenuPessoalMunicipio)(EmFrente(inicial))
            Dim lista = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(menu, "DGListaProfessores")
            ' Single requires the person to appear exactly once in the municipal staff list; the
            ' name is in cell 1.
            Dim linha = lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "Funcionária do Município")
            ' With the municipal portal the menu bar has no controls at all.
            Assert.Empty(Campo(Of Cabecalho)(inicial, "C").MenuProfessor.Controls)

            ' A click opens the person's record read-only: shown, with no save button.
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lista, {New System.Windows.Forms.DataGridViewCellEventArgs(1, linha.Index)})
            Dim ficha = Campo(Of TabsPessoal)(menu, "TabPPessoal1")
            Assert.True(ficha.Visible)
            Assert.False(Campo(Of Gizmox.WebGUI.Forms.Button)(ficha, "btnGravar").Visible)
                                                                             End Sub)
    End Sub

    ''' <summary>A MenuEmails send button, confirmed, up to the screen's closing message.</summary>
    Private Shared Sub Envia(m As MenuEmails, botao As String)
        ' The send is confirmed on the single yes/no box. The loop then processes messages every
        ' 20 ms for up to 30 seconds, waiting for the closing box. If the box never appears,
        ' Single fails the test after the time-out.
        Clica(m, botao)
        Clica(System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Single(), "btSim")
        Dim limite = Date.Now.AddSeconds(30)
        While Not System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Any() AndAlso Date.Now < limite
            System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
        Dim fim = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Single()
        Assert.Equal("Email(s) enviado(s) com sucesso.", fim.ConteudoMensagem)
        fim.Close()
    End Sub

    ''' <summary>MenuEmails: a plain e-mail to a ticked person, with an attachment, reaches the SMTP server and is recorded as sent; then the reports e-mail with the person's PDF of each ticked report; then, with the institutional address setting on, a plain e-mail to and recorded with the institutional address.</summary>
    <Fact>
    Public Sub MenuEmails_EmailComAnexoChegaAoServidorSMTP()
        ' The SMTP server object records each message it receives in Mensagens. Its Porta is given
        ' to the e-mail settings below.
        Dim srv As New SmtpStandIn.ServidorSmtp(0)
        Dim anexo = IO.Path.Combine(IO.Path.GetTempPath(), "horario.pdf")
        ' These five bytes are the attachment's whole content. The same bytes, Base64-encoded as
        ' MIME attachments are, are then sought in the received message.
        IO.File.WriteAllBytes(anexo, {37, 80, 68, 70, 45})
        Try
        ComFuncionario("Rita Email", "N", "", "rita@escola.example", Sub(pk)
            Assert.True(Entrar("admin"))
            ' The e-mail settings point at the local server without SSL. The institutional address
            ' setting starts off, so the personal address is used first.
            UserHelper.EmailSMTP = "127.0.0.1" : UserHelper.EmailPortaSMTP = CStr(srv.Porta) : UserHelper.EmailSSL = False
            UserHelper.EscolaEmailEscola = "escola@escola.example" : UserHelper.UsarEmailInstitucionalComunicacoes = False
            Dim janela As New Gizmox.WebGUI.Forms.Form
            Dim m As New MenuEmails With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            janela.Controls.Add(m)
            janela.Show()
            ' A salary of January 2026, a payroll month of the school, for the payslip.
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT IGNORE INTO VencimentosMeses (Fk_Escola, Ano, Mes) VALUES (1, 2026, 1); INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, VencimentoBase, TotalAbonos, TotalReceber, DataCriacao) " &
                "VALUES (1, @p, 2026, 1, 111, 190, 1, 900, 900, 900, NOW()); INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) VALUES (LAST_INSERT_ID(), 1, 900)", InovarMais.Core.SQL.Parameter("p", pk))
            ' PopulateForm runs after the salary rows are inserted, so the lists include the new
            ' person and the payroll month.
            m.PopulateForm()
            Dim grelha = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(m, "DGPessoal")
            ' A person is ticked through the dgtEnviar cell of the row whose tagged DTO carries
            ' the new key.
            grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = pk).Cells("dgtEnviar").Value = True
            Campo(Of Gizmox.WebGUI.Forms.TextBox)(m, "txtEmailNormalAssunto").Text = "Horário"
            Campo(Of Gizmox.WebGUI.Forms.TextBox)(m, "txtEmailNormalTexto").Text = "Segue o horário."
            Dim dlg = Campo(Of Gizmox.WebGUI.Forms.OpenFileDialog)(m, "OpenFileDialog1")
            dlg.FileName = anexo
            ' The dialog's FileOk handler is invoked directly with the dialog and a new
            ' CancelEventArgs, as if the user had picked the file. No dialog is shown.
            m.GetType().GetMethod("OpenFileDialog1_FileOk", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, {dlg, New System.ComponentModel.CancelEventArgs()})
            Envia(m, "btEnviarEmailNormal")
            ' Single requires exactly one message so far: the plain e-mail.
            Dim msg = srv.Mensagens.Single()
            Assert.Contains("To: rita@escola.example", msg)
            Assert.Contains("horario.pdf", msg)
            Assert.Contains(Convert.ToBase64String({37, 80, 68, 70, 45}), msg)
            Assert.True(New InovarServices.Pessoal.PessoalService().DaListaEmailsEnviados(pk).Single().Enviado)

            ' The reports e-mail: the ticked reports (PE085A, the holiday leave form, and PE030, the month's payslip) go as the person's PDFs, from the payroll address.
            Campo(Of Gizmox.WebGUI.Forms.ComboBox)(m, "cmbAno").SelectedValue = 2026
            Campo(Of Gizmox.WebGUI.Forms.ComboBox)(m, "cmbMes").SelectedValue = 1
            Campo(Of Gizmox.WebGUI.Forms.DataGridView)(m, "DGMapas").Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "PE030").Cells(2).Value = True
            grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = pk).Cells("dgtEnviar").Value = True
            Campo(Of Gizmox.WebGUI.Forms.DataGridView)(m, "DGMapas").Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "PE085A").Cells(2).Value = True
            Campo(Of Gizmox.WebGUI.Forms.TextBox)(m, "txtAssuntoEmailMapas").Text = "Férias"
            Campo(Of Gizmox.WebGUI.Forms.TextBox)(m, "txtEmailParaVencimentos").Text = "vencimentos@escola.example"
            Envia(m, "btEnviarEmailMapas")
            ' Mensagens(1) is the second message. Each ticked report is expected as an attachment
            ' named after the report, an underscore, digits and ".pdf".
            Assert.Contains("vencimentos@escola.example", srv.Mensagens(1))
            Assert.Matches("PE085A_\d+\.pdf", srv.Mensagens(1))
            Assert.Matches("PE030_\d+\.pdf", srv.Mensagens(1))

            ' With the institutional address setting on, the plain e-mail goes to the person's institutional address, and that is the address recorded.
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "UPDATE Pessoal SET _EmailInstitucional = 'rita.silva@agrupamento.example' WHERE PK_Pessoal = @p", InovarMais.Core.SQL.Parameter("p", pk))
            UserHelper.UsarEmailInstitucionalComunicacoes = True
            ' _NeedRefresh makes PopulateForm load again, so the list picks up the institutional
            ' address setting that was just turned on.
            m._NeedRefresh = True
            m.PopulateForm()
            grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = pk).Cells("dgtEnviar").Value = True
            Campo(Of Gizmox.WebGUI.Forms.TextBox)(m, "txtEmailNormalAssunto").Text = "Reunião"
            Envia(m, "btEnviarEmailNormal")
            Assert.Contains("To: rita.silva@agrupamento.example", srv.Mensagens(2))
            Assert.Equal("rita.silva@agrupamento.example", New InovarServices.Pessoal.PessoalService().DaListaEmailsEnviados(pk).First().Destinatario)
                                                                     End Sub)
        Finally
            ' The server is stopped in the outer Finally, after ComFuncionario's own cleanup,
            ' whether or not the test passed.
            srv.Stop()
        End Try
    End Sub

    ''' <summary>PE085 from its button: the chosen person's holiday leave form, with the days granted and carried over, those taken and the days asked for.</summary>
    <Fact>
    Public Sub PE085_LicencaFerias_DiasDoAnoEPedidos()
        ComFuncionario("Vera Ferias", "N", "", "", Sub(pk)
            Assert.True(Entrar("admin"))
            ' The header is built before the civil year is read from the session, and that year is
            ' used for the dates below.
            NovoCabecalho()
            Dim ano = UserHelper.AnoCivilAtivoNaSessao
            ' Granted 22 plus carried 3 gives "Ferias:25". The one absence of type 56 on 3
            ' February is expected as one day taken. The request for 28 December is expected among
            ' the days asked for.
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServico (IDFuncionario, Ano, DataInicio, Ferias_Concedidas, Ferias_Acumuladas) VALUES (@p, @a, @i, 22, 3); " &
                "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta) VALUES (@p, 56, @f); INSERT INTO ComunicacaoFalta (Fk_Funcionario, Fk_Falta, DiaFalta) VALUES (@p, 56, @c)",
                InovarMais.Core.SQL.Parameter("p", pk), InovarMais.Core.SQL.Parameter("a", ano), InovarMais.Core.SQL.Parameter("i", New Date(ano, 1, 1)),
                InovarMais.Core.SQL.Parameter("f", New Date(ano, 2, 3)), InovarMais.Core.SQL.Parameter("c", New Date(ano, 12, 28)))
            Dim pdf = IO.Path.Combine(IO.Path.GetFullPath(IO.Path.Combine(Environment.CurrentDirectory, System.Configuration.ConfigurationManager.AppSettings("PastaDownloads"))), "PE085.pdf")
            If IO.File.Exists(pdf) Then IO.File.Delete(pdf)

            Clica(New PE085, "cmdReport")
            Dim escolha = System.Windows.Forms.Application.OpenForms.OfType(Of EscolherFuncionariosAtivos)().Last()
            Dim lista = Campo(Of Gizmox.WebGUI.Forms.CheckedListBox)(escolha, "LstPessoal")
            ' FindIndex returns -1 when the person is not listed, and SetItemChecked then throws.
            lista.SetItemChecked(lista.Items.Cast(Of DataRowView).ToList().FindIndex(Function(r) CInt(r("ID")) = pk), True)
            Campo(Of Gizmox.WebGUI.Forms.CheckBox)(escolha, "ChkFeriasPedidas").Checked = True
            Clica(escolha, "BtImprimir")
            ' The loop processes messages every 20 ms for up to 30 seconds until the PDF exists.
            ' If it never does, opening the file fails the test.
            Dim limite = Date.Now.AddSeconds(30)
            While Not IO.File.Exists(pdf) AndAlso Date.Now < limite
                System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20)
            End While
            Using Doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
                Dim texto = String.Join(" ", Doc.GetPages().Select(Function(pg) pg.Text)).Replace(" ", "")
                For Each esperado In {"VeraFerias", "Ferias:25", "FeriasJaGozadas:1", "Dias_Ferias_A_Gozar:28-12-" & ano}
                    Assert.Contains(esperado, texto)
                Next
            End Using
        End Sub)
    End Sub

    ''' <summary>Time-out: after the idle time the session is closed and the sign-in form is back in front.</summary>
    <Fact>
    Public Sub TempoEsgotado_VoltaAoLogin()
        Try
            Dim inicial = AbreInicial()
            ' The library's private static Idle_Tick is invoked with no sender, as its idle timer
            ' would fire once the idle time has run out.
            GetType(Gizmox.WebGUI.Forms.Application).GetMethod("Idle_Tick", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {Nothing, EventArgs.Empty})
            System.Windows.Forms.Application.DoEvents()
            Assert.Null(HttpContext.Current.Session("MyUserName"))
            ' After the time-out Inicial must be hidden and a sign-in form visible.
            Assert.False(inicial.Visible)
            Assert.Contains(System.Windows.Forms.Application.OpenForms.OfType(Of frmLogin)(), Function(f) f.Visible)
        Finally
            FechaTudo()
        End Try
    End Sub

    ''' <summary>A teacher's profile: the staff menu becomes the individual record and opens at once; the menus follow the profile's access rows.</summary>
    <Fact>
    Public Sub PerfilDocente_FichaIndividualEMenusDoPerfil()
        Try
            Dim inicial = AbreInicial()
            Dim c = Campo(Of Cabecalho)(inicial, "C")
            ' Choosing the Docente profile must turn on the teacher flag, rename the staff label
            ' and open MenuPessoalDND at once.
            Campo(Of Gizmox.WebGUI.Forms.ComboBox)(c.IdentificaPessoal, "CmbPerfis").SelectedItem = "Docente"
            Assert.True(UserHelper.TipoUtilizadorProgramaProfessor)
            Assert.Equal("Ficha Individual", Campo(Of Gizmox.WebGUI.Forms.Label)(c.MenuProfessor, "LblPessoal").Text)
            Assert.IsType(Of MenuPessoalDND)(EmFrente(inicial))
            ' The shipped profile's access rows give a teacher their own record only.
            Assert.False({"lblVencimentos", "lblGestao", "lblDiversos"}.Any(Function(n) Campo(Of Gizmox.WebGUI.Forms.Label)(c.MenuProfessor, n).Visible))
        Finally
            FechaTudo()
        End Try
    End Sub

    ''' <summary>MenuEmails asked to refresh (_NeedRefresh) and filled again: the reports list holds each report once.</summary>
    <Fact>
    Public Sub MenuEmails_RefrescadoListaCadaRelatorioUmaVez()
        Assert.True(Entrar("admin"))
        Using m As New MenuEmails
            m.PopulateForm()
            Dim mapas = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(m, "DGMapas")
            ' The row count after the first fill is kept, so the refill can be checked for
            ' duplicated reports.
            Dim linhas = mapas.Rows.Count
            m._NeedRefresh = True
            m.PopulateForm()
            Assert.Equal(linhas, mapas.Rows.Count)
        End Using
    End Sub

    ''' <summary>Diversos » Emails shown, left for another tab and shown again: the D and ND boxes still filter the staff list.</summary>
    <Fact>
    Public Sub MenuEmails_FiltrosAoVoltarAoSeparador()
        ComFuncionario("Nuno Filtro", "N", "", "", Sub(pk)
            Dim inicial = AbreInicial()
            Clica(Campo(Of Cabecalho)(inicial, "C").MenuProfessor, "lblDiversos")
            Dim diversos = DirectCast(EmFrente(inicial), MenuDiversos)
            Dim separadores = Campo(Of Gizmox.WebGUI.Forms.TabControl)(diversos, "TabGestao")
            Dim emails = Campo(Of Gizmox.WebGUI.Forms.TabPage)(diversos, "tabEmails")
            ' The Emails tab is chosen, left for the Escola tab, then chosen again before the
            ' filters are tried.
            separadores.SelectedItem = emails
            separadores.SelectedItem = Campo(Of Gizmox.WebGUI.Forms.TabPage)(diversos, "tabEscola")
            separadores.SelectedItem = emails
            Dim m = Campo(Of MenuEmails)(diversos, "MenuEmails1")
            Dim grelha = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(m, "DGPessoal")
            ' The lambda reads the grid again on each call, so each check sees the list as the
            ' last filter left it.
            Dim listado = Function() grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Any(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = pk)
            Assert.True(listado())
            ' The person is non-teaching. Clicking chkPD must drop them from the list, and
            ' clicking chkPND must bring them back.
            Clica(m, "chkPD")
            Assert.False(listado())
            Clica(m, "chkPND")
            Assert.True(listado())
                                                        End Sub)
    End Sub
End Class
