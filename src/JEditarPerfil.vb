' Provides an edit form for one program user account, covering login, password, e-mail, name, role
' membership, extra permissions and MFA management, against the ASP.NET Membership and Roles
' providers and the Pessoal services. The caller sets PK_Utilizador, Nome_Utilizador and
' _Utilizador, then calls PopulateForm, which fills the controls and sets the extra-permission
' state that saving later reads. BtGravar_Click validates the input, then either opens the
' password dialog for a new user or calls GravarUtilizador directly. GravarUtilizador creates,
' updates or merges the account, then closes the form and raises one of the events so the caller
' can refresh.
Imports System.Web.Security
Imports Gizmox.WebGUI.Forms
Imports InovarDL = InovarDaL
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarMais.Core

Public Class JEditarPerfil

    ''' <summary>
    ''' Raised after a create or an update when the visible name did not change.
    ''' </summary>
    Public Event GravouDados()
    Public Event MudouParaOutroUtilizador() 'Se trocar de utilizador antigo para um já existente, temos de fechar o form
    Public Event MudouNomeUtilizador() 'Se mudar nome, reload tasks

    ''' <summary>
    ''' Stored as the e-mail when a new user is created with a blank e-mail box.
    ''' </summary>
    Private Const NO_EMAIL As String = "no.email@nowhere.com"

    <System.ComponentModel.Browsable(False)>
    Public Property PK_Utilizador As Integer

    <System.ComponentModel.Browsable(False)>
    Public Property Nome_Utilizador As String

    <System.ComponentModel.Browsable(False)>
    Public WriteOnly Property _Utilizador As System.Web.Security.MembershipUser
        Set(value As System.Web.Security.MembershipUser)
            cUser = value
        End Set
    End Property

    Private cUser As System.Web.Security.MembershipUser

    ''' <summary>
    ''' Stays 0 until CheckPermissoesExtra fills it for an administrator; 0 selects the reduced set
    ''' of three extra-permission checkboxes.
    ''' </summary>
    Private _FKPEssoal As Integer = 0
    ''' <summary>
    ''' Loaded by CheckPermissoesExtra and modified in place on save, so PopulateForm must have run
    ''' before an administrator saves.
    ''' </summary>
    Private _DtoDadosExtra As DTOPermissoesExtraUtilizador = Nothing

    Private sPessoal As PessoalService = New PessoalService

    Private Sub LoadRoles()
        Dim lstRoles() As String = System.Web.Security.Roles.GetAllRoles

        For Each Role As String In lstRoles
            LsBPerfis.Items.Add(Role)

        Next
    End Sub

    Private Function CanEditCredentials() As Boolean
        ' Credentials count as editable unless the active provider is the one named
        ' LdapMembershipProvider; DataValid, PopulateForm and GravarUtilizador all branch on this.
        Return Membership.Provider.Name <> "LdapMembershipProvider" ' Check that the current Provider isn't a LDAP provider.
    End Function

    Public Sub PopulateForm()
        ' Warnings stay off while the form is filled in code, so the values loaded here do not
        ' mark the form dirty; they are turned back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        LoadRoles()

        ' Comparing an Integer with Nothing tests for 0, so a zero PK means a new user with free
        ' name and e-mail entry.
        If PK_Utilizador = Nothing Then
            lblNome.Visible = True
            txtNome.Visible = True

            lblEmail.Visible = True
            txtEmail.Visible = True

        Else
            Dim lstRolesUser() As String = System.Web.Security.Roles.GetRolesForUser(cUser.UserName)

            ' Ticks each listed role the user belongs to, matching without regard to case; for
            ' example "Admin" in the list matches "ADMIN" from the provider.
            For i As Integer = 0 To LsBPerfis.Items.Count - 1
                Dim Role As String = LsBPerfis.Items(i)

                For Each RoleUser As String In lstRolesUser

                    If UCase(Role) = UCase(RoleUser) Then
                        LsBPerfis.SetItemChecked(i, True)

                    End If

                Next

            Next

            Me.txtLogin.Text = cUser.UserName

            If CanEditCredentials() Then
                btnPassword.Visible = True
            Else
                btnPassword.Visible = False
                ' LDAP logins are read-only here, and there is no password button.
                Me.txtLogin.Enabled = False
            End If

            ' Only an administrator editing a manually created user may change the name and
            ' e-mail.
            If UserHelper.TipoUtilizadorProgramaAdministrador AndAlso sPessoal.CheckUtilizadorCriadoManual(PK_Utilizador) Then
                Me.lblNome.Visible = True
                Me.txtNome.Visible = True

                lblEmail.Visible = True
                txtEmail.Visible = True

                Me.txtNome.Text = Nome_Utilizador
            End If

            txtEmail.Text = cUser.Email

            'MFA
            btnGerirMFA.Visible = True
        End If
        ' Only administrators may change role membership; other users see the roles but cannot
        ' tick them.
        LsBPerfis.Enabled = UserHelper.TipoUtilizadorProgramaAdministrador
        CheckPermissoesExtra()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    ''' <summary>
    ''' Created at field initialisation, so it already exists when PopulateForm runs, whether or not
    ''' Load has fired yet.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty()

    Private Sub JEditarPerfil_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

    ''' <summary>
    ''' Collects every problem into one message instead of stopping at the first. For example, a
    ''' blank login and a blank visible name give two lines in one box. LDAP accounts skip every
    ''' check. Called from both BtGravar_Click and GravarUtilizador.
    ''' </summary>
    Private Function DataValid() As Boolean
        If Not CanEditCredentials() Then
            Return True
        End If


        Dim sErro As String = ""

        If Trim(Me.txtLogin.Text) = "" Then
            sErro = sErro & "O login não pode ser vazio." & vbNewLine
        Else
            ' The uniqueness check runs only when creating, or when an existing user's login is
            ' being renamed.
            If PK_Utilizador = Nothing Then
                sErro += Me.ValidaUtilizador()
            Else
                If Trim(Me.txtLogin.Text) <> cUser.UserName Then
                    sErro += Me.ValidaUtilizador()
                End If
            End If
        End If

        ' The name is required only when its box was made visible by PopulateForm.
        If txtNome.Visible AndAlso Trim(txtNome.Text) = "" Then
            sErro += "O nome não pode ser vazio."
        End If

        If sErro = "" Then Return True

        Utils.MostraMessageBox("ERRO", sErro)

        Return False

    End Function

    ''' <summary>
    ''' Returns an error line, or an empty string when the typed login is free or acceptable. The
    ''' local cUser shadows the field, so Me.cUser refers to the edited user.
    ''' </summary>
    Private Function ValidaUtilizador() As String
        Dim _retVal As String = ""

        'Verifica se o utilizador já existe.
        Dim cUser As System.Web.Security.MembershipUser = Membership.GetUser(Trim(Me.txtLogin.Text))

        If Not cUser Is Nothing Then
            'Se existir, verificar se é o UtilizadorPrograma
            Dim iID As Integer = InovarServices.InovarMembership.GetPkUtilizador(cUser.UserName)

            ' A taken login is accepted only when it belongs to the logged-in program user and an
            ' existing user is being edited. Any other owner, or a new user, produces the error.
            If iID <> UserHelper.TipoIDUtilizadorProgramaPKUtilizador OrElse (Me.cUser Is Nothing AndAlso iID = UserHelper.TipoIDUtilizadorProgramaPKUtilizador) Then 'O programa não se consegue autodestruir.

                _retVal = "Login já em uso." & vbNewLine
            End If

        End If

        Return _retVal

    End Function

    ''' <summary>
    ''' Moves the edited user onto an already existing login: it copies the ticked roles to that
    ''' login, re-points the Pessoal data from the old PK to the new one, and deletes the old
    ''' membership account.
    ''' </summary>
    Private Sub MudaUtilizadorParaUmExistente(m As MembershipUser)
        Dim sPessoal As InovarServices.Pessoal.PessoalService = New InovarServices.Pessoal.PessoalService

        If Not sPessoal.CheckPodeMudarUtilizadorParaUmJaExistente(CInt(m.ProviderUserKey)) Then
            Utils.MostraMessageBox("ERRO", "Já existe um Utilizador com estas credênciais.")
            Return
        End If

        For i As Integer = 0 To Me.LsBPerfis.Items.Count - 1
            Dim PerfPerf As String = Me.LsBPerfis.Items(i)

            If Me.LsBPerfis.GetItemChecked(i) Then
                System.Web.Security.Roles.AddUserToRole(m.UserName, PerfPerf)
            End If
        Next

        ' Both PKs are looked up by user name, so this runs while the old membership user still
        ' exists, before DeleteUser removes it.
        sPessoal.UpdateUtilizadorParaUmJaExistente(InovarServices.InovarMembership.GetPkUtilizador(Me.cUser.UserName), InovarServices.InovarMembership.GetPkUtilizador(m.UserName), UserHelper.LogUtilizadorIP)

        Membership.DeleteUser(Me.cUser.UserName)

        RaiseEvent MudouParaOutroUtilizador()

        ' The form closes itself after raising the event, so the caller must not reuse this
        ' instance.
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        If Not Me.DataValid() Then Return

        ' A new, non-LDAP user must have a free login and at least one role before the password
        ' dialog opens. GravarUtilizador is passed to the dialog as its confirm action, to receive
        ' the chosen password.
        If CanEditCredentials() AndAlso cUser Is Nothing Then 'é um utilizador novo, e não um utilizador aduzido por LDAP, i.e. com login LDAP
            If Not Membership.GetUser(Trim(Me.txtLogin.Text)) Is Nothing Then
                Utils.MostraMessageBox("ERRO", "Login já em uso.")
                Return
            End If

            If GetPerfis().Count = 0 Then
                Utils.MostraMessageBox("ERRO", "Não indicou nenhum Perfil.")
                Return
            End If

            Dim a As Action(Of String) = AddressOf GravarUtilizador
            ShowPasswordControl(a, False)
        Else
            ' Existing users and LDAP users are saved with an empty password, which the
            ' password-change step below skips.
            GravarUtilizador("")
        End If


    End Sub

    Private Sub GravarUtilizador(password As String)
        ' Validation runs again because this method can be entered through the password dialog's
        ' action.
        If Not DataValid() Then Return

        If CanEditCredentials() Then
            Dim _pass As String = password
            Dim NewLogin As String = Me.txtLogin.Text.Trim

            If PK_Utilizador = Nothing Then
                Dim sPerfis As List(Of String) = Me.GetPerfis

                ' Creation takes the trimmed login but the untrimmed name and e-mail; a blank
                ' e-mail is replaced by NO_EMAIL.
                sPessoal.CreateUtilizador(NewLogin, _pass, txtNome.Text, sPerfis, If(Trim(Me.txtEmail.Text) = "", NO_EMAIL, Me.txtEmail.Text), UserHelper.LogUtilizadorIP)

                RaiseEvent GravouDados()

                Me.Close()
                Me.Dispose()

                Return
            End If

            ' Renaming to a login that already exists goes to the merge path only if the given
            ' password validates for that login; otherwise the save is refused.
            If NewLogin <> cUser.UserName Then
                Dim newMembership As MembershipUser = Membership.GetUser(NewLogin)

                If Not newMembership Is Nothing Then
                    If Membership.ValidateUser(NewLogin, _pass) Then
                        Me.MudaUtilizadorParaUmExistente(newMembership)
                        Return
                    Else
                        Utils.MostraMessageBox("ERRO", "Login já em uso.")
                        Return
                    End If
                End If
            End If
            ' Synchronises every listed role with the ticks: ticked roles are added and unticked
            ' ones removed, for the current, not yet renamed, login.
            For i As Integer = 0 To Me.LsBPerfis.Items.Count - 1
                Dim PerfPerf As String = Me.LsBPerfis.Items(i)

                If Me.LsBPerfis.GetItemChecked(i) Then
                    System.Web.Security.Roles.AddUserToRole(cUser.UserName, PerfPerf)
                Else
                    System.Web.Security.Roles.RemoveUserFromRole(cUser.UserName, PerfPerf)
                End If
            Next

            ' The old login is kept for the audit text, because cUser is replaced below after a
            ' rename.
            Dim _oldLogin As String = cUser.UserName

            Dim [ME] As MembershipRolesProfiles.UserAdministration = New MembershipRolesProfiles.UserAdministration(SQL.GetConnectionString(SQL.BdItem.Pessoal), Membership.ApplicationName, 1)

            ' The password is changed only when one was supplied and it does not already validate
            ' for the account.
            If Not (Membership.ValidateUser(cUser.UserName, _pass) Or String.IsNullOrEmpty(_pass)) Then
                [ME].ChangePassword(cUser.UserName, _pass)
            End If

            If cUser.UserName <> Trim(Me.txtLogin.Text) Then
                [ME].ChangeLogin(cUser.UserName, NewLogin)
                ' cUser is reloaded under the new login so that the e-mail assignment and
                ' UpdateUser act on the renamed record.
                cUser = Membership.GetUser(NewLogin)
            End If

            If txtNome.Visible Then
                sPessoal.UpdateNomeUtilizadorCriadoManual(PK_Utilizador, txtNome.Text, UserHelper.LogUtilizadorIP)
            End If
            If txtEmail.Visible Then
                cUser.Email = txtEmail.Text
            End If

            Membership.UpdateUser(cUser)

            Dim cTGeraisS As New InovarServices.Pessoal.TabelasGeraisService

            Dim detalhe As String = "Alterou Dados do Utilizador PK:'" & PK_Utilizador & "'; Nome:'" & txtNome.Text & "'; LoginAntigo:'" & _oldLogin & "'"
            cTGeraisS.SaveRegistoLOG(UserHelper.AnoCivilPrograma, "ALTEROU REGISTO UTILIZADOR", detalhe, Nothing, UserHelper.LogUtilizadorIP)

        Else
            ' For LDAP users only role membership is saved and logged; login, password, name and
            ' e-mail stay as they are.
            For i As Integer = 0 To Me.LsBPerfis.Items.Count - 1
                Dim PerfPerf As String = Me.LsBPerfis.Items(i)

                If Me.LsBPerfis.GetItemChecked(i) Then
                    System.Web.Security.Roles.AddUserToRole(cUser.UserName, PerfPerf)
                Else
                    System.Web.Security.Roles.RemoveUserFromRole(cUser.UserName, PerfPerf)
                End If
            Next

            Dim cTGeraisS As New InovarServices.Pessoal.TabelasGeraisService

            Dim detalhe As String = "Alterou Dados do Utilizador PK:'" & PK_Utilizador & "'; Nome:'" & txtNome.Text & "'"
            cTGeraisS.SaveRegistoLOG(UserHelper.AnoCivilPrograma, "ALTEROU REGISTO UTILIZADOR LDAP", detalhe, Nothing, UserHelper.LogUtilizadorIP)
        End If

        ' chkApagaFaltaVencimento is visible only in the staff-linked branch of
        ' CheckPermissoesExtra, so this saves all nine flags there. The ElseIf saves only the
        ' three flags shown when no staff record is linked.
        If UserHelper.TipoUtilizadorProgramaAdministrador AndAlso chkApagaFaltaVencimento.Visible Then
            Dim s As PessoalServiceNew = New PessoalServiceNew
            _DtoDadosExtra._PodeApagarVencimentos = chkApagaFaltaVencimento.Checked
            _DtoDadosExtra._PodeValidarPedidoAtualizDados = chkAtualizacaoDados.Checked
            _DtoDadosExtra._PodeValidarJustifFaltas = chkJustifFaltas.Checked
            _DtoDadosExtra._PodeValidarPedidoFerias = chkPedidosFerias.Checked
            _DtoDadosExtra._PodeValidarPedidoTransfProc = chkTransfProcessos.Checked
            _DtoDadosExtra._PodeValidarPedidoFaltas = chkValidarPedidosFaltas.Checked
            _DtoDadosExtra._IgnoraGestaoProcessos = chkIgnoraGestProc.Checked
            _DtoDadosExtra._AcessoAvaliacaoDesempenho = chkAvaliacaoDesempenho.Checked
            _DtoDadosExtra._PodeVerBotaoFNaListaPessoal = chkBotaoFListaPessoal.Checked

            s.SaveUtilizadorComPermissaoExtra(_FKPEssoal, PK_Utilizador, _DtoDadosExtra, UserHelper.LogUtilizadorIP)
        ElseIf UserHelper.TipoUtilizadorProgramaAdministrador AndAlso (chkIgnoraGestProc.Visible OrElse chkAvaliacaoDesempenho.Visible) Then
            Dim s As PessoalServiceNew = New PessoalServiceNew
            _DtoDadosExtra._IgnoraGestaoProcessos = chkIgnoraGestProc.Checked
            _DtoDadosExtra._AcessoAvaliacaoDesempenho = chkAvaliacaoDesempenho.Checked
            _DtoDadosExtra._PodeVerBotaoFNaListaPessoal = chkBotaoFListaPessoal.Checked

            s.SaveUtilizadorComPermissaoExtra(_FKPEssoal, PK_Utilizador, _DtoDadosExtra, UserHelper.LogUtilizadorIP)
        End If

        ' The comparison ignores case, so renaming "ana" to "Ana" raises GravouDados rather than
        ' MudouNomeUtilizador.
        If Me.txtNome.Visible AndAlso UCase(Me.Nome_Utilizador) <> UCase(Me.txtNome.Text) Then
            RaiseEvent MudouNomeUtilizador()
        Else
            RaiseEvent GravouDados()
        End If

        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the ticked role names in list order; the list is empty when nothing is ticked, which
    ''' blocks creation.
    ''' </summary>
    Private Function GetPerfis() As List(Of String)

        Dim _Perfis As List(Of String) = New List(Of String)

        For i As Integer = 0 To Me.LsBPerfis.Items.Count - 1
            Dim PerfPerf As String = Me.LsBPerfis.Items(i)

            If Me.LsBPerfis.GetItemChecked(i) Then
                _Perfis.Add(PerfPerf)
            End If
        Next

        Return _Perfis
    End Function

    Private Sub CheckPermissoesExtra()
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            ' A result of 0 means no staff record is linked to this user, so only the three
            ' general checkboxes are offered.
            _FKPEssoal = PessoalService.DaIDPessoalPeloIDUtilizador(PK_Utilizador)

            If _FKPEssoal = 0 Then  'SE for alguém da Direcção ou da lista pessoal (é administrativo)
                Me.chkIgnoraGestProc.Visible = True

                Dim ps As PessoalServiceNew = New PessoalServiceNew
                _DtoDadosExtra = ps.GetPermissoesExtraUtilizador(_FKPEssoal, PK_Utilizador)
                chkIgnoraGestProc.Checked = _DtoDadosExtra._IgnoraGestaoProcessos

                Me.chkAvaliacaoDesempenho.Visible = True
                chkAvaliacaoDesempenho.Checked = _DtoDadosExtra._AcessoAvaliacaoDesempenho

                Me.chkBotaoFListaPessoal.Visible = True
                chkBotaoFListaPessoal.Checked = _DtoDadosExtra._PodeVerBotaoFNaListaPessoal

            Else
                Me.chkApagaFaltaVencimento.Visible = True
                Me.chkAtualizacaoDados.Visible = True
                Me.chkJustifFaltas.Visible = True
                Me.chkPedidosFerias.Visible = True
                Me.chkTransfProcessos.Visible = True
                Me.chkValidarPedidosFaltas.Visible = True
                Me.chkIgnoraGestProc.Visible = True
                Me.chkAvaliacaoDesempenho.Visible = True
                Me.chkBotaoFListaPessoal.Visible = True

                Dim s As PessoalServiceNew = New PessoalServiceNew
                _DtoDadosExtra = s.GetPermissoesExtraUtilizador(_FKPEssoal, PK_Utilizador)
                chkApagaFaltaVencimento.Checked = _DtoDadosExtra._PodeApagarVencimentos
                chkAtualizacaoDados.Checked = _DtoDadosExtra._PodeValidarPedidoAtualizDados
                chkJustifFaltas.Checked = _DtoDadosExtra._PodeValidarJustifFaltas
                chkPedidosFerias.Checked = _DtoDadosExtra._PodeValidarPedidoFerias
                chkTransfProcessos.Checked = _DtoDadosExtra._PodeValidarPedidoTransfProc
                chkValidarPedidosFaltas.Checked = _DtoDadosExtra._PodeValidarPedidoFaltas
                chkIgnoraGestProc.Checked = _DtoDadosExtra._IgnoraGestaoProcessos
                chkAvaliacaoDesempenho.Checked = _DtoDadosExtra._AcessoAvaliacaoDesempenho
                chkBotaoFListaPessoal.Checked = _DtoDadosExtra._PodeVerBotaoFNaListaPessoal
            End If
        End If
    End Sub

    ''' <summary>
    ''' The performSave flag is passed to JAlterarPassword unchanged: false from the new-user flow,
    ''' which has no account yet, and true from the password button.
    ''' </summary>
    Private Sub ShowPasswordControl(confirmAction As  Action(Of String), performSave As Boolean)
        Dim j As i9.Utilizadores.UI.JAlterarPassword = New i9.Utilizadores.UI.JAlterarPassword()
        j.PopulateForm(UserHelper.TipoUtilizadorProgramaNome, txtLogin.Text, cUser, confirmAction, performSave)

        j.ShowDialog()
    End Sub

    Private Sub btnPassword_Click(sender As Object, e As EventArgs) Handles btnPassword.Click
        ShowPasswordControl(Nothing, True)
    End Sub

    ''' <summary>
    ''' Opens MFA management for the edited user. It counts as self-management when that user's
    ''' provider key equals the logged-in user's PK. Any exception is shown in a message box instead
    ''' of propagating.
    ''' </summary>
    Private Sub btnGerirMFA_Click(sender As Object, e As EventArgs) Handles btnGerirMFA.Click
        Try
            Dim userId As Integer = cUser.ProviderUserKey
            Dim userLogin As String = cUser.UserName
            Dim loggedUserNome As String = UserHelper.TipoUtilizadorProgramaNome
            Dim loggedUserIp As String = UserHelper.GetCallerIp(Me.Context)
            Dim nomeAplicacao As String = "Inovar Pessoal"
            Dim loggedUserIsSelfManage As Boolean = userId = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
            Dim loggedUserIsAdmin As Boolean = UserHelper.TipoUtilizadorProgramaAdministrador

            Dim mfaGui As New MfaGUILibrary.ManageMFA(userId, userLogin, loggedUserNome, loggedUserIp, loggedUserIsSelfManage, loggedUserIsAdmin, nomeAplicacao)
            mfaGui.ShowDialog()

        Catch ex As Exception
            Utils.MostraMessageBox("Erro", $"Erro ao abrir gestão de MFA: {ex.Message}")

        End Try
    End Sub

End Class
