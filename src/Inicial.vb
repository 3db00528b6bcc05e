' Builds and runs the main start-up window of the personnel application: it loads school and
' access data, assembles the header and top bar, and then chooses one of three start-up paths. The
' two portal paths show a single portal menu and hide most of the header. The normal path may
' first force an MFA setup dialog, and the rest of start-up resumes in InicialFinishLoad once that
' setup completes. Menu clicks swap module controls in the right-hand panel through ShowInFront.
' Notifications arrive over the Bus and appear in one shared overlay label, and a session timeout
' logs the user out and returns to the login form.
Imports System.Web.Security
Imports VB = Microsoft.VisualBasic
Imports System.Web
Imports System.Web.HttpServerUtility
Imports Pessoal.Vars
Imports InovarServices
Imports InovarServices.DALDTOs
Imports System.ComponentModel
Imports InovarMais.Core.Bus
Imports InovarMais.Core.Shared
Imports BarraMenu
Imports InovarMais.Core
Imports PessoalDados_BD_1920
Imports i9.Blazor.Gizmox
Imports InovarServices.GLOBAL_.MFA
Imports i9.SingleSession.UI
Imports i9.SingleSession
Imports Gizmox.WebGUI.Forms
Imports System.Drawing

''' <summary>
''' Main form. It handles ShowNotification messages from the Bus, which is how dashboard-completion
''' notices reach it.
''' </summary>
Public Class Inicial
    Inherits InovarMais.Core.Web.FormBase
    Implements IHandle(Of BusMessages.ShowNotification)

    ''' <summary>
    ''' Header control holding the profile and school identification and the main menu. It must
    ''' exist before any callback that calls C.MenuProfessor.SairDoPrograma can run.
    ''' </summary>
    Private C As Cabecalho

    ''' <summary>
    ''' Hidden file viewer, created only when update errors were found. Clicking the error link uses
    ''' it to print that report.
    ''' </summary>
    Private PG As PGenericoFicheiro
    Private _IDEscola As Integer = 0
    Private _LogUtilizador As String = ""

    ''' <summary>
    ''' Overlay for Bus notifications, created only for Inovar users in Inicial_Load. While it stays
    ''' Nothing, Warning does nothing.
    ''' </summary>
    Private lblWarning As Label
    Private _barraCabecalho As i9.SingleSession.UI.BarraCabecalho
    ''' <summary>
    ''' Toggles the left header panel and recolours PnlHeader, so the band behind the header matches
    ''' the collapsed or expanded state.
    ''' </summary>
    Private Sub Mostrar_Ocultar()
        If SplitContainer1.Panel1Collapsed = False Then
            SplitContainer1.Panel1Collapsed = True
            PnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml("#E9F6DD")
        Else
            SplitContainer1.Panel1Collapsed = False
            PnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml("#579b00")
        End If
    End Sub

    Private Sub Inicial_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Registered first so a session timeout is handled even if later start-up steps leave
        ' early. Inicial_Disposed removes it again.
        AddHandler Application.BeforeApplicationTimeout, AddressOf WebGuiTimeoutHandler

        CarregaDadosEscola()
        ' Per-profile menu access is loaded only when the session does not already hold it.
        If UserHelper.AcessoMenuVM Is Nothing Then
            CarregamentoInfoAcessosPorPerfil()
        End If


        C = New Cabecalho With {
            .Dock = DockStyle.Fill
        }

        Label1.Text = String.Format("Empresa Exemplo {0} - Todos os direitos reservados", Now.Date.Year)

        ' Exits when the session belongs to a different user and a redirect was done. The callback
        ' passed in calls C, which is why C is built just above.
        If SingleSessionManager.CheckIfDiferentUserAndRedirect(Me.Context, Me.Session, UserHelper.GetCallerIp(Me.Context), UserHelper.TipoIDUtilizadorProgramaPKUtilizador, Sub() C.MenuProfessor.SairDoPrograma()) Then
            Exit Sub
        End If

        ' Each top-bar button is wired to a method of this form. The RGPD action is attached only
        ' for users whose check in the next lines passes.
        _barraCabecalho = New i9.SingleSession.UI.BarraCabecalho With {.Dock = DockStyle.Fill, .Margin = New Padding(0, 0, 35, 0)}
        _barraCabecalho.OnLogOut = Sub() C.MenuProfessor.SairDoPrograma()
        _barraCabecalho.OnShowHide = Sub() Mostrar_Ocultar()
        _barraCabecalho.OnDashboard = Sub() ShowDashboard()
        _barraCabecalho.OnHelp = Sub() AbreMenuAjuda()
        If InovarServices.GLOBAL_.Politicas.PoliticasController.IsUser_DPO(UserHelper.TipoIDUtilizadorProgramaPKUtilizador) Then
            _barraCabecalho.OnRGPD = Sub() ShowRGPD()
        End If
        Dim portalUnicard As String = UserHelper.PortalUnicardSIGE
        ' The portal value is passed only when it is longer than 10 characters; otherwise an empty
        ' string is passed.
        _barraCabecalho.Populate(AppItem.PESSOAL, UserHelper.TipoIDUtilizadorProgramaPKUtilizador, Nothing, If(portalUnicard.Length > 10, portalUnicard, ""))
        _barraCabecalho.YouTubeVisible = UserHelper.TipoUtilizadorProgramaAdministrador OrElse UserHelper.TipoUtilizadorProgramaServicos OrElse UserHelper.TipoUtilizadorProgramaExecutivo
        Me.pnlBarra.BackColor = System.Drawing.ColorTranslator.FromHtml("#66CC00")
        Me.pnlBarra.Controls.Add(_barraCabecalho)
        C.IdentificaPessoal.PopulateForm()

        C.IdentificaEscola.PopulateForm()
        ' Creating the overlay can fail in some start-up flows. The failure is logged as a
        ' dashboard error so it does not stop the load.
        If UserHelper.TipoUtilizadorProgramaInovar Then
            Try
                CriaLabelNotificacao()

            Catch ex As Exception
                ' 2024/01/16 - por causa dos wizards
                Dim remoteService As New InovarServices.Pessoal.TabelasGeraisService
                remoteService.SaveRegistoLOG(Date.Now.Year, "ERRO DASHBOARD", ex.ToString, Nothing, UserHelper.LogUtilizadorIP)
            End Try
        End If

        ' Subscribes to ShowNotification so React receives notices published by any session. React
        ' filters them using SessionId.
        Bus.Register(Of BusMessages.ShowNotification)(Me)


        ' The dark band PnlHeader lies behind the header's white labels and menu.
        PnlHeader.Dock = DockStyle.Fill
        PnlHeader.Controls.Add(C)
        SplitContainer1.Panel1.Controls.Add(PnlHeader)
        ' Header events that reset or switch the right-hand content panel.
        AddHandler C.AnoLectivoChanged, AddressOf Cabecalho_AnoLectivoSeleccionadoChanged
        AddHandler C.AnoCivilChanged, AddressOf Cabecalho_AnoCivilSeleccionadoChanged
        AddHandler C.MudouPerfil, AddressOf Cabecalho_MudouPerfil
        AddHandler C.MenuClicked, AddressOf Cabecalho_MenuClicked
        Me.Text = "Inovar Pessoal (" & Utils.ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True) & " r" & My.Application.Info.Version.Revision & ") "


        Dim versaoBaseDados As String = (New InovarServices.GLOBAL_.UtilService).DaVersaoBaseDadosPessoal(False)

        Dim versao As String = "V1.0" & " (2012) "

        ' The revision label joins the fixed text, the assembly version and the personnel database
        ' version returned just above.
        LblRevision.Text = versao & Utils.ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True) & " (" & "BD - " & versaoBaseDados & ")"

        'VERIFICAMOS SE FOI CHAMADO PELO PORTAL IGEFE E SE SIM CARREGA O SEU MENU
        If UserHelper.PortaIGEFE Then

            SplitContainer1.Panel2.Controls.Clear()

            Dim newUser_Control As New MenuPessoalIgefe
            newUser_Control.PopulateForm(UserHelper.PortalIGEFE_NIFPesquisa)
            newUser_Control.Dock = DockStyle.Fill
            SplitContainer1.Panel2.Controls.Add(newUser_Control)

            C.IdentificaPessoal.Controls.Clear()
            C.IdentificaEscola.LblUtilizador.Text = ""

            _barraCabecalho.NotificacoesVisible = False
            _barraCabecalho.RGPDVisible = False
            _barraCabecalho.DashboardVisible = False
            _barraCabecalho.YouTubeVisible = False
            For Each controlo As Control In _barraCabecalho.Controls
                If controlo.Name <> "btnSair" AndAlso controlo.Name <> "btHide" Then
                    controlo.Visible = False
                End If
            Next

            C.MenuProfessor.Controls.Clear()
            PnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml("#579b00")
            PnlFooter.BackColor = System.Drawing.ColorTranslator.FromHtml("#508B02")
            Exit Sub
        End If

        'VERIFICAMOS SE FOI CHAMADO PELO PORTAL DO MUNICIPIO E SE SIM CARREGA O SEU MENU
        If UserHelper.PortalMunicipio Then
            SplitContainer1.Panel2.Controls.Clear()
            CarregaVariaveisGlobais()
            Dim r As New MenuPessoalMunicipio
            r.PopulateForm()
            r.Dock = DockStyle.Fill
            SplitContainer1.Panel2.Controls.Add(r)


            C.IdentificaPessoal.Controls.Clear()
            C.IdentificaEscola.LblUtilizador.Text = ""

            _barraCabecalho.NotificacoesVisible = False
            _barraCabecalho.RGPDVisible = False
            _barraCabecalho.DashboardVisible = False
            _barraCabecalho.YouTubeVisible = False
            For Each controlo As Control In _barraCabecalho.Controls
                If controlo.Name <> "btnSair" AndAlso controlo.Name <> "btHide" Then
                    controlo.Visible = False
                End If
            Next

            C.MenuProfessor.Controls.Clear()
            PnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml("#579b00")
            PnlFooter.BackColor = System.Drawing.ColorTranslator.FromHtml("#508B02")
            Exit Sub
        End If

        ' ValidarAtivarMFA returns False when MFA setup is forced; InicialFinishLoad then runs only
        ' when that setup completes.
        If ValidarAtivarMFA() Then
            InicialFinishLoad()
        End If

        ' Runs whether or not the MFA dialog was opened, because ShowDialog does not hold this
        ' method. The stored IP is cut to at most 20 characters and the log user name to at most
        ' 50.
        Dim ip = UserHelper.GetCallerIp(Me.Context)

        UserHelper.LogIPAdress = VB.Mid(ip, 1, 20)
        UserHelper.LogUtilizadorIP = VB.Mid(Utils.ConstroiNomeUtilizadorParaLOGS(ip), 1, 50)

    End Sub

    ''' <summary>
    ''' Second half of start-up. It runs straight from Inicial_Load, or from the MFA setup callback
    ''' once forced setup finishes. It checks IRS tables and update errors, applies the selected
    ''' profile, shows start-up notices, and may open the dashboard.
    ''' </summary>
    Private Sub InicialFinishLoad()
        ' For administrators and services users, it asks whether the IRS tables for the current
        ' civil year need updating and tells the user where to update them.
        If (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaServicos) Then
            Dim servicoIRS As New InovarServices.Pessoal.IRSService
            Dim foiactualizado As Boolean = servicoIRS.VerificaPrecisaActualizarTabelasIRS(UserHelper.AnoCivilPrograma)
            If foiactualizado Then
                Dim tempstr As String = "Existem atualizações das tabelas de IRS para o ano de " & UserHelper.AnoCivilPrograma
                tempstr &= vbNewLine & vbNewLine & "Atualizar em : Diversos → Tabelas → IRS"
                Utils.MostraMessageBox("Tabelas de IRS", tempstr)
            End If
        End If


        If (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaServicos) Then
            ' A non-empty result is taken as the path of an error report. A red link is added to
            ' the content panel, and the hidden PG viewer is added to the form for the click
            ' handler to print.
            Dim briefhtml As String = Utils.VerificaHouveErrosActualizacao_InovarPessoal()
            If briefhtml <> "" Then
                Dim VerificaSeOperacaoCorreu As New LinkLabel
                VerificaSeOperacaoCorreu.Text = "Ocorreram erros durante o processo de Actualização"
                VerificaSeOperacaoCorreu.Dock = DockStyle.Fill
                VerificaSeOperacaoCorreu.TextAlign = ContentAlignment.MiddleCenter
                VerificaSeOperacaoCorreu.ForeColor = System.Drawing.Color.Red
                Dim font1 As New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
                VerificaSeOperacaoCorreu.Font = font1
                PG = New PGenericoFicheiro With {
                    .CaminhoFicheiro = briefhtml,
                    .TituloReport = System.IO.Path.GetFileName(briefhtml)
                }
                PG.Visible = False
                AddHandler VerificaSeOperacaoCorreu.LinkClicked, AddressOf MostraPDFErrosActualizacao
                MyBase.Controls.Add(PG)
                SplitContainer1.Panel2.Controls.Add(VerificaSeOperacaoCorreu)
            End If
        End If
        'Verificar se are mais de 1 perfil e nessesita mudar de perfil

        If C.IdentificaPessoal.CmbPerfis.Items.Count > 0 Then
            If C.IdentificaPessoal.CmbPerfis.SelectedItem IsNot Nothing Then
                Cabecalho_MudouPerfil(C.IdentificaPessoal.CmbPerfis.GetItemText(C.IdentificaPessoal.CmbPerfis.SelectedItem))
            Else
                MostraEscondeMenus()
            End If


        Else
            C.MenuProfessor.SairDoPrograma()
            MostraEscondeMenus()
        End If

        CheckNotificacoesArranque()

        ' The progress task starts only inside the fixed date range in this condition. It has a
        ' 10000 timeout and ends through SetAsyncTaskAsFinished.
        If Date.Now.Date >= New Date(2024, 11, 26) And Date.Now.Date <= New Date(2024, 11, 28) Then
            Me.StartAsyncTask(AddressOf AbreBarraProgresso, AddressOf MostraResultado, 10000, "", Nothing)
        End If


        Me.PnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml("#579b00")
        Me.PnlFooter.BackColor = System.Drawing.ColorTranslator.FromHtml("#508B02")


        ' Users arriving from the Diretor entry point without access to it get a warning message,
        ' and start-up continues.
        If InovarDiretorHelper.Helper.IsFromDiretor(Me.Context) AndAlso Not InovarServices.InovarDiretor.InovarDiretorService.PodeAceder(UserHelper.TipoIDUtilizadorProgramaPKUtilizador) Then
            Utils.MostraMessageBox("", InovarDiretorHelper.Helper.Mensagens.SemPermissaoParaAcederInovarDiretor)
        End If

        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            Dim pref As New DashBoardPref

            Dim pref2 As New FirstLogOn

            ' Skips the automatic dashboard when the user opted out or it was already shown today.
            ' This path leaves early, after running VerificarDecisaoMfaPerfis.
            If pref.GetNaoMostrarAoEntrar() = True Or pref2.GetLastDate = Now.Date Then
                If UserHelper.TipoUtilizadorProgramaInovar = False And UserHelper.TipoUtilizadorProgramaAdministrador = False Then
                    _barraCabecalho.DashboardVisible = False
                End If

                MostraErrosNaActualizacao()
                VerificarDecisaoMfaPerfis()
                Exit Sub
            End If
            CriaDashboard(pref)
            pref2.SaveDate(Now.Date)
        Else
            ' Non-administrators never get the dashboard button.
            _barraCabecalho.DashboardVisible = False
        End If
        MostraErrosNaActualizacao()

        VerificarDecisaoMfaPerfis()
    End Sub

    ''' <summary>
    ''' Asks an administrator to decide MFA policy for each listed profile. It does nothing for
    ''' Inovar users, before the fixed start date, or for non-administrators. Any exception is
    ''' swallowed so start-up is never blocked.
    ''' </summary>
    Private Sub VerificarDecisaoMfaPerfis()

        Try

            If UserHelper.TipoUtilizadorProgramaInovar Then Return
            ' 2026/05/01 — Validação de Inovar Pessoal para perfis 'Administrativo' e 'Supervisor'

            Dim idAplicacao As Integer = 2
            If Date.Today < New Date(2026, 5, 1) Then Return

            ' --- Administrador — opt-out sem expiração ---
            If Not UserHelper.TipoUtilizadorProgramaAdministrador Then Return

            ' --- Credenciais do admin em sessão (para o dialog poder ativar/desativar MFA) ---
            Dim userName = UserHelper.TipoUtilizadorProgramaNome
            Dim idUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
            Dim ip = UserHelper.GetCallerIp(Me.Context)

            ' --- Callback de sucesso (comportamento SupervisorOptIn) ---
            Dim onSucesso As System.Action = Sub()
                                                 ' Sucesso silencioso — continua para o próximo perfil
                                             End Sub

            ' --- Gerir perfis a verificar (para facilitar futuras reutilizações) ---
            Dim lPerfis As New List(Of String())
            ' Each entry pairs the profile name as stored with the name shown in the dialog. More
            ' profiles are added as further pairs.
            lPerfis.Add({"Administrativo", "Supervisor"})

            ' --- Verificar cada perfil exposto na grelha ---
            For Each perfil In lPerfis
                VerificarDecisaoMfaPerfil(idAplicacao, userName, idUtilizador, ip, perfil(0), perfil(1), onSucesso)
            Next

        Catch ex As System.Exception
            ' Não bloquear o arranque da aplicação por falta de configuração em 2ª frente

        End Try
    End Sub

    ''' <summary>
    ''' Shows the supervisor decision dialog for one profile, but only if that profile exists, is
    ''' not marked as compulsory MFA, and has no global decision yet. Errors are swallowed.
    ''' </summary>
    Private Sub VerificarDecisaoMfaPerfil(idAplicacao As Integer, userName As String, idUtilizador As Integer, ip As String, roleName As String, nomeApresentacao As String, onDecisaoTomada As System.Action)

        Try

            ' --- Obter Id do perfil na base de dados ---
            Dim idPerfil = MfaConfigService.GetIdPerfilPorNome(idAplicacao, roleName)
            ' A non-positive id means the profile was not found for this application, so there is
            ' nothing to decide.
            If idPerfil <= 0 Then Return

            ' --- Isenção: perfil protegido na BD (sem opção de dispensa) ---
            If MfaConfigService.IsPerfilMfaObrigatorio(idPerfil) Then Return

            ' --- Decisão já tomada para o perfil ---
            If MfaConfigService.ExisteDecisaoGlobalPerfil(idPerfil) Then Return

            ' --- Solicitar Decisão do Supervisor ---
            Dim dialog As New MfaGUILibrary.MfaSupervisorDecisaoGlobal(idPerfil, idAplicacao, idUtilizador, userName, ip, onDecisaoTomada, nomeApresentacao)
            dialog.ShowDialog()

        Catch ex As System.Exception
            ' Não bloquear o arranque da aplicação por falta de configuração em 2ª frente
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when start-up may continue at once. It returns False only when MFA is forced
    ''' for the user; the setup dialog is then shown and InicialFinishLoad waits for its completion
    ''' callback.
    ''' </summary>
    Private Function ValidarAtivarMFA() As Boolean

        'Verificar se o utilizador tem o MFA ativo apenas para EOU
        If Not InovarServices.InovarMembership.IsProviderInovar Then
            Return True
        End If

        If UserHelper.TipoUtilizadorProgramaInovar Then
            Return True
        End If

        Dim membershipUser = InovarServices.InovarMembership.GetUser(UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
        If membershipUser Is Nothing Then
            Return True
        End If

        Dim MFA_forceEnabled = MfaDataService.ForceMfaEnabled(membershipUser.ProviderUserKey, 2)

        If MFA_forceEnabled Then
            ShowAtivarMfa(membershipUser)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Opens the MFA setup dialog. Completion resumes start-up through InicialFinishLoad, and
    ''' cancelling logs the user out. If opening throws, the error is shown and neither callback
    ''' runs, so start-up does not continue.
    ''' </summary>
    Private Sub ShowAtivarMfa(user As MembershipUser)
        Try
            Dim idUtilizador = CInt(user.ProviderUserKey)
            Dim userName = user.UserName

            Dim ip = UserHelper.GetCallerIp(Me.Context)
            Dim nomeAplicacao = "Inovar Pessoal"

            Dim onSetupCompleted As Action(Of InovarServices.GLOBAL_.MFA.MfaSetupResult) =
            Sub(result As InovarServices.GLOBAL_.MFA.MfaSetupResult)
                InicialFinishLoad()
            End Sub

            Dim onSetupCancelled As Action =
                Sub()
                    C.MenuProfessor.SairDoPrograma()
                End Sub

            Dim dialogMFA As New MfaGUILibrary.SetupMFA(
                idUtilizador,
                userName,
                userName,
                ip,
                nomeAplicacao,
                onSetupCompleted,
                onSetupCancelled,
                Nothing
            )

            dialogMFA.GerarMfaSetup(8)
            dialogMFA.ShowDialog()

        Catch ex As System.Exception
            Utils.MostraMessageBox("Erro", $"Erro ao abrir gestão de MFA: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Sends the update error PDF for this version to the browser if it exists in the web folder.
    ''' The name replaces dots in the version text, so "3.12" gives Erros_Actualizacao_3_12.pdf.
    ''' Errors are ignored.
    ''' </summary>
    Private Sub MostraErrosNaActualizacao()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim versao = Utils.ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True)
            Dim NomeFicheiroFonte As String = "Erros_Actualizacao_" & Replace(versao, ".", "_") & ".pdf"



            Dim FicheiroExiste_Real As String
            FicheiroExiste_Real = Utils.GetPhysicalWebPath(Me) & "\" & NomeFicheiroFonte
            If System.IO.File.Exists(FicheiroExiste_Real) Then
                SendFile(FicheiroExiste_Real, NomeFicheiroFonte, DownloadContentType.PDF)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception


        End Try
    End Sub



    ''' <summary>
    ''' 21 12 2019
    ''' Caso seja administrador, executivo ou serviços, verifica a versão do programa em relação ao WebServices e abre as notícias.
    ''' </summary>
    Private Sub CheckNotificacoesArranque()

        ' Caches the school id and log user in fields for the version lookup below.
        _IDEscola = UserHelper.IDDaEscola
        _LogUtilizador = UserHelper.LogUtilizadorIP
        Dim UserTypeCheck As Boolean = True

        ' Because UserTypeCheck is True, each comparison is just that flag being set. The block
        ' therefore runs for administrators, executives, services users and global salary users.
        If UserTypeCheck = UserHelper.TipoUtilizadorProgramaAdministrador OrElse
            UserTypeCheck = UserHelper.TipoUtilizadorProgramaExecutivo OrElse
            UserTypeCheck = UserHelper.TipoUtilizadorProgramaServicos OrElse
            UserTypeCheck = UserHelper.TipoUtilizadorProgramaVencimentosGlobal Then

            'Version update
            Dim versao As ServicesApplication.DTOVersaoUpdater = ServicesApplication.ApplicationHelper.GetVersaoOnlineDoDia(_IDEscola, DateTime.Now.Date, BdItem.PESSOAL, _LogUtilizador)

            If versao IsNot Nothing Then
                Dim v As System.Version = My.Application.Info.Version
                ' The parts are joined as text and then converted. For example, version 3.12.45
                ' gives "31245", which becomes 31245, and that is compared with the number of the
                ' online version of the day.
                Dim numversao As Long = v.Major & v.Minor & v.Revision
                If versao._VersaoNumerico > numversao Then
                    Dim brief As String = "Esta versão está desatualizada" & vbNewLine & "A versão disponível é " & versao._Versao & ""
                    Utils.MostraMessageBox("Versão Desatualizada", brief)

                End If
            End If


            'Noticias
            Dim Help As New NoticiasHelper(AppItem.PESSOAL, "")

            Help.OpenViewer()

        End If


    End Sub


    ''' <summary>
    ''' Shared by all instances, so at most one form at a time runs the body of AbreBarraProgresso.
    ''' </summary>
    Private Shared _semaforo As New Object
    Private Sub AbreBarraProgresso()

        SyncLock (_semaforo)
            Try
                Dim sAuxilios As New InovarServices.Pessoal.AuxiliosService

            Catch ex As Exception

            Finally
                ' The Finally block always marks the async task finished, even after an exception.
                Me.SetAsyncTaskAsFinished()
            End Try

        End SyncLock

    End Sub
    Private Sub MostraResultado()

    End Sub

    ''' <summary>
    ''' Prints the update error report that InicialFinishLoad loaded into PG.
    ''' </summary>
    Private Sub MostraPDFErrosActualizacao(sender As Object, e As LinkLabelLinkClickedEventArgs)
        PG.Imprimir_CaminhoFicheiro()

    End Sub

#Region "Dados dos Cabeçalhos"
    ''' <summary>
    ''' Year changes dispose all module controls through ClearWindow and reset the header's person
    ''' name and photo to the default image.
    ''' </summary>
    Private Sub Cabecalho_AnoLectivoSeleccionadoChanged(ByVal AnoLectivo As Integer)
        ClearWindow()
        C.IdentificaPessoal.lblNome.Text = ""
        C.IdentificaPessoal.ctrlFoto.BackgroundImage = MyResources.GetImage(MyResourcesImages.FotoUser)
        C.IdentificaPessoal.ctrlFoto.Update()
        For Each ctrl As UserControlWithAnoLectivo In SplitContainer1.Panel2.Controls
            ctrl.Anolectivo = AnoLectivo
        Next
    End Sub
    Private Sub Cabecalho_AnoCivilSeleccionadoChanged(ByVal AnoCivil As Integer)
        ClearWindow()
        C.IdentificaPessoal.lblNome.Text = ""
        C.IdentificaPessoal.ctrlFoto.BackgroundImage = MyResources.GetImage(MyResourcesImages.FotoUser)
        C.IdentificaPessoal.ctrlFoto.Update()
        For Each ctrl As UserControlWithAnoLectivo In SplitContainer1.Panel2.Controls
            ctrl.AnoCivil = AnoCivil
        Next
    End Sub
    ''' <summary>
    ''' Shows the module for the clicked menu item. ShowInFront reuses an existing control of that
    ''' type, so event handlers are attached and PopulateForm runs only when IsNew reports a freshly
    ''' created control.
    ''' </summary>
    Private Sub Cabecalho_MenuClicked(ByVal item As BarraMenu.MenuItem)
        Dim anoLectivo As Integer = C.Anolectivo
        Dim AnoCivil As Integer = C.AnoCivil
        Dim IsNew As Boolean
        Select Case item
            Case BarraMenu.MenuItem.Pessoal

                ' Teachers and non-teaching staff, outside multi-currency schools, get the
                ' individual-record menu, which then loads their own personnel record into the
                ' header.
                If ((UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente OrElse UserHelper.TipoUtilizadorProgramaProfessor) AndAlso (Not UserHelper.EscolaMultiMoeda)) Then
                    Dim newUser_Control As MenuPessoalDND = ShowInFront(Of MenuPessoalDND)(anoLectivo, AnoCivil, IsNew)


                    If IsNew Then
                        AddHandler newUser_Control.PessoalMudouOutraFicha, AddressOf HandlePessoalSelecionadoChanged
                        newUser_Control.PopulateForm()
                        HandlePessoalSelecionadoChanged(UserHelper.TipoIDUtilizadorProgramaPKPessoal)
                    End If
                Else
                    Dim newUser_Control As MenuPessoal = ShowInFront(Of MenuPessoal)(anoLectivo, AnoCivil, IsNew)
                    If IsNew Then
                        AddHandler newUser_Control.PessoalSeleccionadoChanged, AddressOf HandlePessoalSelecionadoChanged
                        newUser_Control.PopulateForm()


                    End If
                End If
            Case BarraMenu.MenuItem.Vencimentos
                Dim newUser_Control As MenuVencimentos = ShowInFront(Of MenuVencimentos)(anoLectivo, AnoCivil, IsNew)

                If IsNew Then
                    AddHandler newUser_Control.PessoalSeleccionadoChanged, AddressOf HandlePessoalSelecionadoChanged
                    AddHandler newUser_Control.EscondeFotoPessoal, AddressOf HandlePessoalEscondeDadosFuncionario
                    AddHandler newUser_Control.AlterouAnoMesAtivo, AddressOf ClearWindow
                    newUser_Control.PopulateForm()
                End If

            Case BarraMenu.MenuItem.Gestao
                Dim newUser_Control As MenuGestao = ShowInFront(Of MenuGestao)(anoLectivo, AnoCivil, IsNew)
                ' Management and miscellaneous screens are not tied to one employee, so the
                ' employee details in the header are hidden.
                HandlePessoalEscondeDadosFuncionario()

                If IsNew Then
                    newUser_Control.PopulateForm()
                End If

            Case BarraMenu.MenuItem.Diversos

                Dim newUser_Control As MenuDiversos = ShowInFront(Of MenuDiversos)(anoLectivo, AnoCivil, IsNew)

                HandlePessoalEscondeDadosFuncionario()

                If IsNew Then
                    ' Changes to the school region or to saved settings dispose every module
                    ' control, so each one is rebuilt with the new data.
                    AddHandler newUser_Control.DadosEscola1.AlterouDRE, AddressOf ClearWindow
                    AddHandler newUser_Control.PessoalSeleccionadoChanged, AddressOf HandlePessoalSelecionadoChanged
                    AddHandler newUser_Control.MenuConfiguracoes1.GravouDados, AddressOf ClearWindow
                    newUser_Control.PopulateForm()
                End If

            Case BarraMenu.MenuItem.RGPD
                ' The RGPD viewer is rebuilt and repopulated on every click, because ShowInFront
                ' disposes any existing LogsMainViewer.
                ShowInFrontUserControl(Of RGPD_UI.LogsMainViewer)(IsNew).Populate(SQL.GetConnectionString(BdItem.RGPD))

            Case BarraMenu.MenuItem.Sair
                ClearWindow()

        End Select
    End Sub
    ''' <summary>
    ''' Reaches ShowInFront with Nothing for both years, which become 0 as Integer arguments.
    ''' </summary>
    Private Function ShowInFrontUserControl(Of T As {New, UserControl})(ByRef IsNew As Boolean) As T
        Return ShowInFront(Of T)(Nothing, Nothing, IsNew)
    End Function
    ''' <summary>
    ''' Hides every control in the content panel and returns the one whose type matches T, bringing
    ''' it to the front. If none matches, it creates and docks a new T and sets IsNew to True.
    ''' </summary>
    Private Function ShowInFront(Of T As {New, UserControl})(ByVal anoLectivo As Integer, ByVal AnoCivil As Integer, ByRef IsNew As Boolean) As T
        Dim seekName As String = GetType(T).FullName
        Dim retVal As UserControl = Nothing
        With SplitContainer1.Panel2
            For index As Integer = 0 To .Controls.Count - 1
                ' Each pass reads Controls(0). SendToBack or Remove takes that control off the
                ' front, so the next pass sees a different control.
                Dim ctrl As Control = .Controls(0)
                If (ctrl.GetType() Is GetType(RGPD_UI.LogsMainViewer)) Then
                    .Controls.Remove(ctrl)

                    CType(ctrl, ComponentBase).Dispose()
                Else
                    ctrl.Visible = False
                    ctrl.SendToBack()
                    If (seekName = ctrl.GetType().FullName) Then
                        retVal = DirectCast(ctrl, T)
                    End If
                End If
            Next
        End With

        If Not retVal Is Nothing Then
            retVal.Visible = True
            retVal.BringToFront()
            IsNew = False
        Else
            ' The UserControlWithAnoLectivo base type is created with both years set; any other
            ' type is created empty.
            If GetType(T) Is GetType(UserControlWithAnoLectivo) Then
                retVal = New UserControlWithAnoLectivo() With {
                    .Anolectivo = anoLectivo,
                    .AnoCivil = AnoCivil,
                    .Dock = DockStyle.Fill
                }
            Else
                Dim NewControl As New T
                NewControl.Dock = DockStyle.Fill
                retVal = NewControl
            End If

            SplitContainer1.Panel2.Controls.Add(retVal)
            IsNew = True
        End If
        Return retVal
    End Function
    ''' <summary>
    ''' Applies the chosen profile as the user's only role and forces "Supervisor" for base Inovar
    ''' accounts. It clears the content panel and reloads the user data, and expects the session to
    ''' hold MyUserName.
    ''' </summary>
    Private Sub Cabecalho_MudouPerfil(ByVal Perfil As String)
        UserHelper.Roles = New String() {Perfil}
        If (UserHelper.TipoUtilizadorProgramaInovar_Base) Then
            UserHelper.Roles = New String() {"Supervisor"}
        End If
        ClearWindow()

        Dim userName As String = CStr(HttpContext.Current.Session("MyUserName"))
        PreencheDadosUtilizador(UserHelper.Roles, userName)
        'Define se é Administrador
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            If Perfil = "INOVAR" AndAlso (userName.ToLower().EndsWith("@empresa.example")) Then
                UserHelper.TipoUtilizadorProgramaInovar = True
                UserHelper.TipoUtilizadorProgramaAdministrador = True
            Else
                UserHelper.TipoUtilizadorProgramaInovar = False
                UserHelper.TipoUtilizadorProgramaAdministrador = True  'deve sempre ser True - fica com o menu de administração neste perfil
            End If
        End If

        MostraEscondeMenus()
    End Sub
    ''' <summary>
    ''' Inovar users see every menu. Everyone else sees a menu only if at least one visible access
    ''' entry has that menu as its parent.
    ''' </summary>
    Private Sub MostraEscondeMenus()
        _barraCabecalho.DashboardVisible = UserHelper.TipoUtilizadorProgramaAdministrador OrElse UserHelper.TipoUtilizadorProgramaInovar

        If UserHelper.TipoUtilizadorProgramaInovar Then
            ShowMenuDefault()
            Exit Sub
        End If

        C.MenuProfessor.LblPessoal.Visible = UserHelper.LPerfis_Acesso_.Where(Function(x) (x.DescMenuPai = "Pessoal") AndAlso x.Visivel).Count > 0

        ' For teachers and non-teaching staff the Pessoal menu is relabelled and opened at once,
        ' if it is visible.
        If (UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente) Then
            C.MenuProfessor.LblPessoal.Text = "Ficha Individual"
            If C.MenuProfessor.LblPessoal.Visible Then
                C.MenuProfessor.ClicaNoBotaoDoMenu_Pessoal()
            End If
        Else
            C.MenuProfessor.LblPessoal.Text = "Pessoal"
        End If

        C.MenuProfessor.lblGestao.Visible = UserHelper.LPerfis_Acesso_.Where(Function(x) (x.DescMenuPai = "Gestão") AndAlso x.Visivel).Count > 0
        C.MenuProfessor.lblVencimentos.Visible = UserHelper.LPerfis_Acesso_.Where(Function(x) (x.DescMenuPai = "Vencimentos") AndAlso x.Visivel).Count > 0
        C.MenuProfessor.lblDiversos.Visible = UserHelper.LPerfis_Acesso_.Where(Function(x) (x.DescMenuPai = "Diversos") AndAlso x.Visivel).Count > 0
    End Sub
    Public Sub ShowMenuDefault()
        C.MenuProfessor.LblPessoal.Visible = True
        C.MenuProfessor.lblGestao.Visible = True
        C.MenuProfessor.lblVencimentos.Visible = True
        C.MenuProfessor.lblDiversos.Visible = True

    End Sub
    ''' <summary>
    ''' Disposing a child removes it from Panel2, so disposing Controls(0) once per original count
    ''' empties the panel.
    ''' </summary>
    Private Sub ClearWindow()
        For index As Integer = 0 To SplitContainer1.Panel2.Controls.Count - 1
            SplitContainer1.Panel2.Controls(0).Dispose()
        Next
    End Sub
#End Region
    Private Sub HandlePessoalSelecionadoChanged(ByVal IDFuncionario As Integer)
        C.IdentificaPessoal.PopulateFuncionario(IDFuncionario)
    End Sub

    Private Sub HandlePessoalEscondeDadosFuncionario()
        C.IdentificaPessoal.EscondeDadosFuncionario()
    End Sub
    Private Sub HandleAlterouConfiguracoes()
        ClearWindow()
        C.IdentificaPessoal.PopulateForm()
    End Sub

    ''' <summary>
    ''' Messages already handled by this session are skipped, so a notice is not shown twice.
    ''' </summary>
    Public Sub React(message As BusMessages.ShowNotification) Implements IHandle(Of BusMessages.ShowNotification).React
        If (message.AlreadyCalledBy(SessionId) = False) Then
            Warning(message.message)
        End If
    End Sub


    ''' <summary>
    ''' A notice arriving while one is still visible is dropped. The label is centred using half its
    ''' 494 width: with Left 0 and Width 1200, X is 0 + 600 - 247 = 353.
    ''' </summary>
    Private Sub Warning(txt As String)
        If lblWarning Is Nothing Then Exit Sub
        If lblWarning.Visible = False Then
            lblWarning.Text = txt
            Dim Width As Integer = (Me.Left + ((Me.Width / 2))) - 247
            Dim p As New System.Drawing.Point(Width, 200)
            lblWarning.Location = p
            lblWarning.Visible = True
            lblWarning.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Clicking the overlay hides it, which lets the next notice be shown.
    ''' </summary>
    Private Sub esconde(sender As Object, e As EventArgs)
        lblWarning.Visible = False
    End Sub

    Private Sub CriaLabelNotificacao()
        If lblWarning Is Nothing Then
            lblWarning = New Label With {
                .Width = 494,
                .Height = 30,
                .Text = "",
                .BackColor = Color.Black,
                .ForeColor = Color.White,
                .TextAlign = ContentAlignment.MiddleCenter,
                .Cursor = Cursors.Hand,
                .BorderStyle = BorderStyle.FixedSingle,
                .BorderWidth = 2,
                .BorderColor = Color.FromArgb(37, 56, 73)
            }
            Dim Width As Integer = (Me.Left + ((Me.Width / 2))) - 247
            Dim p As New System.Drawing.Point(Width, 200)
            lblWarning.Location = p

            lblWarning.Visible = False
            MyBase.Controls.Add(lblWarning)
            lblWarning.BringToFront()
            AddHandler lblWarning.Click, AddressOf esconde
        End If

    End Sub

    ''' <summary>
    ''' Dashboard opt-out flag, stored per personnel id under a key such as
    ''' "57_PREF_DASHBOARD_PESSOAL".
    ''' </summary>
    Private Class DashBoardPref
        Implements PessoalDashboard.IPreferences

        Public Function GetNaoMostrarAoEntrar() As Boolean Implements PessoalDashboard.IPreferences.GetNaoMostrarAoEntrar
            Return InovarServices.PreferenceService.Get(Of Boolean)(GetKey)
        End Function

        Public Sub SetNaoMostrarAoEntrar(val As Boolean) Implements PessoalDashboard.IPreferences.SetNaoMostrarAoEntrar
            InovarServices.PreferenceService.Save(GetKey, val)
        End Sub
        Private Function GetKey() As String
            Return UserHelper.TipoIDUtilizadorProgramaPKPessoal & "_PREF_DASHBOARD_PESSOAL"
        End Function
    End Class

    ''' <summary>
    ''' Stores the last date the dashboard opened automatically, under a per-personnel key that
    ''' InicialFinishLoad compares with today.
    ''' </summary>
    Public Class FirstLogOn
        Public Function GetLastDate() As Date
            Return InovarServices.PreferenceService.Get(Of Date)(GetKey)
        End Function

        Public Sub SaveDate(val As Date)
            InovarServices.PreferenceService.Save(GetKey, val)
        End Sub
        Private Function GetKey() As String
            Return UserHelper.TipoIDUtilizadorProgramaPKPessoal & "_JAMOSTROU_DASHBOARD_PESSOAL"
        End Function
    End Class
#Region "DASHBOARD"


    ''' <summary>
    ''' Bus identity for this handler, the same SessionId that React and Warning use.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements Bus.IHandleIdentity.Identity
        Get
            Return SessionId
        End Get
    End Property
    Private dash As PessoalDashboard.JShowDash

    ''' <summary>
    ''' Builds the dashboard once and reuses it. It populates it and shows it when the user has not
    ''' opted out and there are records. Failures are logged and start-up continues.
    ''' </summary>
    Private Sub CriaDashboard(pref As DashBoardPref)

        If Not UserHelper.TipoUtilizadorProgramaInovar AndAlso Not UserHelper.TipoUtilizadorProgramaAdministrador Then
            _barraCabecalho.DashboardVisible = False
            Exit Sub
        End If
        Try
            ' Falls back to the session's civil year when the active salary year is 0, and to the
            ' current month when the active month is 0.
            Dim anolectivo As Integer = UserHelper.VencimentosAnoActivo
            If anolectivo = 0 Then
                anolectivo = UserHelper.AnoCivilAtivoNaSessao
            End If
            Dim mes As Integer = UserHelper.VencimentosMesActivo
            If mes = 0 Then
                mes = Date.Now.Month
            Else
                ' Values above 12 lose their first digit. For example, 105 becomes "05", which is
                ' 5.
                If mes > 12 Then
                    mes = CInt(VB.Mid(CStr(mes), 2, VB.Len(CStr(mes))))
                End If
            End If
            If dash Is Nothing Then
                Dim dbc As New PessoalDashboard.ParametrosLigacaoBD(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal)
                dash = New PessoalDashboard.JShowDash(UserHelper.LogUtilizadorIP, pref, dbc, anolectivo, mes)

            End If

            AddHandler dash.Miminized, AddressOf Min

            If UserHelper.TipoUtilizadorProgramaInovar Or UserHelper.TipoUtilizadorProgramaAdministrador Then
                dash.Populate()
            End If
            If pref.GetNaoMostrarAoEntrar() = False And dash.NaoTemREgistos = False Then
                dash.ShowDialog()
            End If

        Catch ex As Exception
            Dim remoteService As New InovarServices.Pessoal.TabelasGeraisService
            remoteService.SaveRegistoLOG(Date.Now.Year, "ERRO DASHBOARD", ex.ToString, Nothing, UserHelper.LogUtilizadorIP)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the dashboard finishes loading and publishes a notice tagged with this SessionId.
    ''' React in other sessions can then show it, while this session skips it as already called.
    ''' </summary>
    Private Sub Warning()
        Bus.Publish(Of BusMessages.ShowNotification)(New BusMessages.ShowNotification(Me.SessionId, "O carregamento do seu Dashboard finalizou, pode consultar a informação assim que desejar!", 760))
    End Sub

    ''' <summary>
    ''' On minimise, the completion notice is hooked before the dialog closes, so loading that is
    ''' still running later triggers Warning.
    ''' </summary>
    Private Sub Min()
        AddHandler dash.FinishedPopulating, AddressOf Warning

        dash.Close()
    End Sub
    ''' <summary>
    ''' Creating the dashboard may already show it. The early exit avoids a second ShowDialog, and
    ''' also returns when creation left dash as Nothing.
    ''' </summary>
    Private Sub ShowDashboard()
        If UserHelper.TipoUtilizadorProgramaInovar = False And UserHelper.TipoUtilizadorProgramaAdministrador = False Then
            Exit Sub
        End If

        If dash Is Nothing Then
            Dim pref As New DashBoardPref
            CriaDashboard(pref)
            If dash Is Nothing OrElse (pref.GetNaoMostrarAoEntrar() = False And dash.NaoTemREgistos = False) Then Exit Sub
        End If
        dash.ShowDialog()
    End Sub


    Private Sub ShowRGPD()
        Cabecalho_MenuClicked(BarraMenu.MenuItem.RGPD)
    End Sub
#End Region


#Region "HELP"
    Private Sub AbreMenuAjuda()
        ManuaisHelper.OpenViewer(AppItem.PESSOAL, New List(Of String), "", "")
    End Sub
#End Region
    ''' <summary>
    ''' The handler removes itself first so it runs only once. It logs out through the header,
    ''' clears and abandons the session, then transfers to the login form.
    ''' </summary>
    Private Sub WebGuiTimeoutHandler(sender As System.Object, e As System.EventArgs)
        RemoveHandler Application.BeforeApplicationTimeout, AddressOf WebGuiTimeoutHandler

        If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Session IsNot Nothing Then

            If C IsNot Nothing Then
                C.MenuProfessor.SairDoPrograma()
            End If

            'Clear All Session Variables
            HttpContext.Current.Session.Clear()

            'End the Current Session
            HttpContext.Current.Session.Abandon()

            If Me.Context IsNot Nothing Then
                Me.Context.Transfer(New frmLogin)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Detaches from the application-wide timeout event, so that event no longer points at this
    ''' disposed form.
    ''' </summary>
    Private Sub Inicial_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        RemoveHandler Application.BeforeApplicationTimeout, AddressOf WebGuiTimeoutHandler
    End Sub
End Class
