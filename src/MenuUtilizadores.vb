' Lists membership users in a grid for browsing and editing, with name, login and profile columns.
' PopulateForm loads the users once into the users field, sets button visibility by the current
' user's program type, and fills the grid through LoadUserCollectionToGrid. Every refresh path
' (filter Enter, profile checkbox, editor events, bulk update) calls that method again with the
' current filter text. Administrators see all users, narrowed by the filter, while other users see
' only their own row. Double-clicking a row opens the profile editor on the MembershipUser kept in
' the row's Tag, and a bulk synchronisation runs as an async task that hands its error text to the
' completion callback through a shared field.
Imports System.Web.Security
Imports Pessoal.UserHelper
Imports InovarForm.CoreFormsGUI
Imports InovarServices
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports PE_101.Dal
Imports System.Globalization
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Public Class MenuUtilizadores
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess
#Region "Custom Properties"
    ''' <summary>
    ''' Nothing until PopulateForm runs, which is why the filter Enter handler checks for Nothing
    ''' before reloading; the refresh paths replace it with a fresh GetAllUsers result.
    ''' </summary>
    Dim users As MembershipUserCollection
    Dim sPessoal As PessoalService = New PessoalService()
    Dim sLog As TabelasGeraisService = New TabelasGeraisService()
    ''' <summary>
    ''' Error text written by the background update and read by Terminou; an empty value means
    ''' success.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' User and IP text captured in PopulateForm and passed to every synchronisation call and to
    ''' the log record.
    ''' </summary>
    Private _UtilizadorLog As String = ""
    ''' <summary>
    ''' True while PopulateForm runs, so chkPerfil_CheckedChanged does not rebuild the grid during
    ''' setup; it also starts True.
    ''' </summary>
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Fixed values for IConfigureAccess; DefineAcesso looks up the access entry whose parent menu
    ''' and submenu equal Grupo and NomeDescritivo.
    ''' </summary>
    Public ReadOnly Property [Grupo] As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property [NomeDescritivo] As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Utilizadores"
        End Get
    End Property
#End Region

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        _UtilizadorLog = UserHelper.LogUtilizadorIP

        ' Loaded before the grid is filled, because LoadUserCollectionToGrid iterates this
        ' collection and never fetches users itself.
        users = InovarMembership.GetAllUsers()
        LoadUserCollectionToGrid(txtFiltro.Text)

        btAuxilioPerfisDuplicados.Visible = UserHelper.TipoUtilizadorProgramaInovar

        btCriarUtilizador.Visible = UserHelper.TipoUtilizadorProgramaAdministrador
        btAtualizarUtilizadores.Visible = UserHelper.TipoUtilizadorProgramaAdministrador
        chkPerfil.Visible = UserHelper.TipoUtilizadorProgramaAdministrador
        btConfigMFA.Visible = UserHelper.TipoUtilizadorProgramaAdministrador

        DefineAcesso()

        btLigacaoPessoal_Alunos.Visible = UserHelper.TipoUtilizadorProgramaAdministrador

        btExcel.Visible = UserHelper.TipoUtilizadorProgramaAdministrador

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the cached users collection, applying the name filter and the profile
    ''' checkbox, and leaves the rows sorted by display name.
    ''' </summary>
    Private Sub LoadUserCollectionToGrid(filterNome As String)

        UiExtensions.Clear(DGUtilizadores)
        Me.Cursor = Cursors.WaitCursor

        ' Connection used by UserNameCache to resolve each user's full name from its PK.
        Dim strConn As String = InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()

        If Not TipoUtilizadorProgramaAdministrador Then
            txtFiltro.Visible = False
            lblFiltro.Visible = False
        End If

        ' Names keyed by user PK, used only when the cache returns a blank full name.
        Dim lista = sPessoal.GetListaNomesUtilizadoresInseridoManual()

        'Filtra por palavras individuais
        Dim teste As String()
        ' Filter words after accent stripping and upper-casing, e.g. 'José sil' gives JOSE and
        ' SIL.
        teste = Split(StringExt.StripAccents(filterNome).ToUpper, " ")

        For Each user As MembershipUser In users

            Dim PkUtilizador = InovarMembership.GetPkUtilizador(user.UserName)
            Dim fullname = UserNameCache.GetUserFullName(PkUtilizador, strConn)

            If Trim(fullname) = "" AndAlso lista.ContainsKey(PkUtilizador) Then
                fullname = lista(PkUtilizador)
            End If

            If TipoUtilizadorProgramaAdministrador Then 'se tiver perfil de adm
                ' Despite its name, accept = True means the user is left out of the grid.
                Dim accept As Boolean = False
                If Not Trim(filterNome) = "" Then 'se filtrado por nome?

                    Dim AllWordsStartWithFilter As Boolean = False
                    Dim FinalList As List(Of String)
                    FinalList = Split(StringExt.StripAccents(fullname).ToUpper, " ").ToList

                    ' Each filter word must equal or be a prefix of some word in the full name,
                    ' and one miss ends the loop with False; JOSE and SIL match 'JOSÉ SILVA', but
                    ' JOSE and COSTA do not.
                    For Each text As String In teste
                        If FinalList.Contains(text) OrElse FinalList.Exists(Function(x) x.StartsWith(text)) Then
                            AllWordsStartWithFilter = True
                        Else
                            AllWordsStartWithFilter = False
                            Exit For
                        End If
                    Next

                    ' A user is kept if the name words match, or if the raw filter text appears,
                    ' ignoring case and accents, inside the email, the login or any role name; so
                    ' a filter like 'Docente' also lists everyone in a role containing that text.
                    Dim AddUser As Boolean = _
                         AllWordsStartWithFilter Or _
                         ContainsTexto(user.Email, filterNome) Or _
                         ContainsTexto(user.UserName, filterNome) Or _
                         System.Web.Security.Roles.GetRolesForUser(user.UserName).Any(Function(x) ContainsTexto(x, filterNome))

                    If Not AddUser Then
                        accept = True
                    End If
                End If

                'isFilteredByName
                If Trim(fullname) = "" AndAlso Trim(filterNome) = "" Then
                    ' With an empty filter, accept is still False at this point, so every user
                    ' reaches ADD whether or not it is a Supervisor; with a filter, only accept
                    ' decides.
                    If System.Web.Security.Roles.IsUserInRole(user.UserName, "Supervisor") Then
                        If Not fullname = "" And accept Then
                            GoTo DONTADD
                        Else
                            GoTo ADD
                        End If
                    ElseIf accept Then
                        GoTo DONTADD
                    End If
                ElseIf accept Then 'filtrado por aceito
                    GoTo DONTADD
                End If
            Else
                ' Non-administrators get only the row whose PK equals their own.
                If Not PkUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador Then
                    GoTo DONTADD
                End If
            End If
' Reaching this label adds a row unless the profile checkbox rule below skips it; DONTADD jumps
' past the row to the next user.
ADD:

            Dim perfis As String = ""
            For Each role As String In System.Web.Security.Roles.GetRolesForUser(user.UserName)
                perfis &= role & ", "
            Next

            ' When chkPerfil is checked, users with no role are left out.
            If chkPerfil.Checked AndAlso perfis = "" Then GoTo DONTADD

            If Not perfis = "" Then
                ' Drops the trailing separator, e.g. 'Admin, Docente, ' becomes 'Admin, Docente'.
                perfis = Strings.Left(perfis, perfis.Length - 2)
            End If

            ' Column 0 holds the PK and column 1 the display name, which falls back to the login
            ' when no full name was found; the double-click handler and the Excel export read
            ' these cells.
            DGUtilizadores.Rows.Add( _
                    PkUtilizador,
                    If(Trim(fullname) = "", user.UserName, fullname),
                    user.UserName,
                    perfis)
            ' Stores the MembershipUser in the Tag, so the editor receives the object itself
            ' rather than just the login.
            DGUtilizadores.LastRow.Tag = user
DONTADD:
        Next 'user

        ' Sorted on the display-name column only after all rows are added.
        DGUtilizadores.Sort(DGUtilizadores.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Substring test in the invariant culture that ignores case and diacritics, so 'jose' is found
    ''' in 'JOSÉ'; null or empty on either side gives False.
    ''' </summary>
    Private Function ContainsTexto(value As String, toCompare As String) As Boolean
        If String.IsNullOrEmpty(value) OrElse String.IsNullOrEmpty(toCompare) Then Return False
        Return CultureInfo.InvariantCulture.CompareInfo.IndexOf(value, toCompare, CompareOptions.IgnoreCase Or CompareOptions.IgnoreNonSpace) >= 0
    End Function

    Private Sub txtFiltro_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtFiltro.EnterKeyDown
        If Not users Is Nothing Then
            LoadUserCollectionToGrid(txtFiltro.Text)
        End If
    End Sub

    Private Sub txtPesquisaPerfil_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs)
        If Not users Is Nothing Then
            LoadUserCollectionToGrid(txtFiltro.Text)
        End If
    End Sub

    Private Sub DGUtilizadores_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGUtilizadores.CellDoubleClick
        ' A RowIndex below zero is the header row.
        If e.RowIndex >= 0 AndAlso Not DGUtilizadores.CurrentRow Is Nothing Then
            ' User Selected
            Dim PKUtilizador As Integer = CType(DGUtilizadores.CurrentRow.Cells(0).Value, Integer)
            Dim login As String = CType(DGUtilizadores.CurrentRow.Cells(dgtLogin.Name).Value, String)

            Dim user As MembershipUser = DirectCast(DGUtilizadores.Rows(e.RowIndex).Tag, MembershipUser)

            Dim jEditarPerfis As New JEditarPerfil() With {
                .PK_Utilizador = PKUtilizador,
                ._Utilizador = user,
                .Nome_Utilizador = CType(DGUtilizadores.CurrentRow.Cells(DGTBNome.Name).Value, String)
            }

            ' The editor reports back through three events: saving reloads the list, switching to
            ' another user may end the session, and renaming clears the name cache before
            ' reloading.
            AddHandler jEditarPerfis.GravouDados, AddressOf RefreshLista
            AddHandler jEditarPerfis.MudouParaOutroUtilizador, AddressOf MudouUtilizador
            AddHandler jEditarPerfis.MudouNomeUtilizador, AddressOf MudouUtilizadorNome

            ' PopulateForm runs after the properties are set and the handlers attached, and before
            ' the dialog is shown.
            jEditarPerfis.PopulateForm()

            jEditarPerfis.ShowDialog()
        End If
    End Sub

#Region "Refresh Lista"
    ''' <summary>
    ''' Refetches all users so created or deleted accounts appear, then reapplies the current
    ''' filter.
    ''' </summary>
    Private Sub RefreshLista()
        users = InovarMembership.GetAllUsers()
        LoadUserCollectionToGrid(txtFiltro.Text)
    End Sub

    Private Sub MudouUtilizador()
        ' Administrators just reload; any other user is signed out, the session is abandoned, a
        ' MyUserLoggedOff flag is set in the session, and the browser is sent to Inicial.wgx.
        If TipoUtilizadorProgramaAdministrador Then
            RefreshLista()
        Else
            Session.IsLoggedOn = False

            FormsAuthentication.SignOut()
            System.Web.HttpContext.Current.Session.Abandon()

            System.Web.HttpContext.Current.Session("MyUserLoggedOff") = True

            Me.Context.Redirect("Inicial.wgx")
        End If

    End Sub

    Private Sub MudouUtilizadorNome()
        ' Clears the cached full names first; otherwise the grid would keep showing the old name
        ' of the renamed user.
        UserNameCache.CleanHash()
        users.Clear()
        users = InovarMembership.GetAllUsers()
        LoadUserCollectionToGrid(txtFiltro.Text)
    End Sub
#End Region

#Region "Atualizar Utilizadores"
    Private Sub btAtualizarUtilizadores_Click(sender As Object, e As EventArgs) Handles btAtualizarUtilizadores.Click
        Dim msg As New MyYesOrNoMessageBox() With { _
            .TituloMensagem = "Utilizadores", _
            .ConteudoMensagem = "Atualizar Utilizadores?" & vbCrLf & vbCrLf & " P.S.: Apenas serão atualizados Docentes/Funcionários com NIF e Vinculo preenchidos"
        }
        AddHandler msg.BotaoSimClicked, AddressOf AbreProgresso
        msg.ShowDialog()
    End Sub

    Private Sub AbreProgresso()
        _ErroBarraProgresso = ""
        ' AtualizaUtilizadores runs as the task and Terminou is called when it ends; the error
        ' field is cleared first so only this run's failure is reported.
        StartAsyncTask(AddressOf AtualizaUtilizadores, AddressOf Terminou, 300, "", Nothing)
    End Sub

    ''' <summary>
    ''' Runs the synchronisation steps in order: remove duplicate profiles, update users, check
    ''' users already created, unify staff and student users, then write a log record. An exception
    ''' stops the remaining steps, and its full text is stored for Terminou.
    ''' </summary>
    Private Sub AtualizaUtilizadores()

        Try
            Dim s As New PessoalService()
            s.DeletePerfisUtilizadoresDuplicados()
            s.AtualizaUtilizadores(_UtilizadorLog)
            s.CheckUtilizadoresJaCriados(_UtilizadorLog)

            s.UnifyUtilizadoresPessoalAlunos(_UtilizadorLog)

            sLog.SaveRegistoLOG(DateTime.Now.Year, "SINCRONIZACAO UTILIZADORES", "Atualizou Utilizadores, Menu Utilizadores Botão U", Nothing, _UtilizadorLog)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Marked finished in every case, so the completion callback runs after both success
            ' and failure.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub Terminou()
        ' A non-blank error shows the popup and leaves the grid as it was; otherwise the name
        ' cache and the users are reloaded so the synchronised changes appear.
        If Not Trim(_ErroBarraProgresso) = "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Me.Cursor = Cursors.WaitCursor
            UserNameCache.CleanHash()
            users.Clear()
            users = InovarMembership.GetAllUsers()
            LoadUserCollectionToGrid(txtFiltro.Text)
            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region

    Private Sub DefineAcesso()

        If TipoUtilizadorProgramaInovar() Then
            Return
        End If

        Dim acessoMenu = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso _
                                                                     x.DescSubMenu = NomeDescritivo)
    End Sub

    Private Sub btAuxilioPerfisDuplicados_Click(sender As Object, e As EventArgs) Handles btAuxilioPerfisDuplicados.Click
        'Corrige a duplicação de perfis causada pela falta de normas na inserção manual de nomes de perfis.
        Dim msg As New MyYesOrNoMessageBox() With {.TituloMensagem = "Utilizadores", .ConteudoMensagem = "Corrigir Duplicação de Perfis?"}
        AddHandler msg.BotaoSimClicked, AddressOf CorrigeDuplicacaoPerfis
        msg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs synchronously under the wait cursor, then reloads all users so the merged profiles show
    ''' in the grid.
    ''' </summary>
    Private Sub CorrigeDuplicacaoPerfis()
        Dim sAuxilios As New AuxiliosService
        Me.Cursor = Cursors.WaitCursor
        sAuxilios.RepairDuplicacaoPerfis()

        RefreshLista()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btCriarUtilizador_Click(sender As Object, e As EventArgs) Handles btCriarUtilizador.Click
        ' PK 0 and no MembershipUser open the editor for a new user; only the save event is
        ' handled here.
        Dim jEditarPerfis As New JEditarPerfil() With {
                .PK_Utilizador = 0,
                ._Utilizador = Nothing
            }

        AddHandler jEditarPerfis.GravouDados, AddressOf RefreshLista

        jEditarPerfis.PopulateForm()

        jEditarPerfis.ShowDialog()
    End Sub


    Private Sub btLigacaoPessoal_Alunos_Click(sender As Object, e As EventArgs) Handles btLigacaoPessoal_Alunos.Click
        Dim j As New JLigacaoDocenteProfessor()
        j.PopulateForm()
        j.ShowDialog()
    End Sub

    Private Sub chkPerfil_CheckedChanged(sender As Object, e As EventArgs) Handles chkPerfil.CheckedChanged
        If Not Inicio Then
            LoadUserCollectionToGrid(txtFiltro.Text)
        End If

    End Sub

    ''' <summary>
    ''' Exports the rows currently in the grid, so the active filter and profile checkbox apply,
    ''' with one sheet row per user and profile.
    ''' </summary>
    Private Sub ExportToExcel()

        Me.Cursor = Cursors.WaitCursor

        Dim dt = New DataTable
        dt.Columns.Add("Utilizador", GetType(System.String))
        dt.Columns.Add("Perfil", GetType(System.String))
        dt.AcceptChanges()

        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGUtilizadores.Rows
            Dim utilizador = CType(Row.Cells(DGTBNome.Name).Value, String)
            Dim perfil = CType(Row.Cells(DGTBPerfis.Name).Value, String)

            If Not Trim(perfil) = "" Then
                ' Splits the ', '-joined profile text and trims each part, e.g. 'Admin, Docente'
                ' gives two rows, (name, Admin) and (name, Docente).
                Dim perfis = Split(perfil, ",")

                If perfis.Length > 0 Then
                    For Each p In perfis
                        dt.Rows.Add(utilizador, Trim(p))
                    Next
                Else
                    dt.Rows.Add(utilizador, perfil)
                End If
            Else
                ' A user with no profile still gets one row, with an empty profile.
                dt.Rows.Add(utilizador, "")
            End If

        Next

        SendFile(dt.ExportToNewByteArrayExcel, "Utilizadores.xls", DownloadContentType.Excel)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        ExportToExcel()
    End Sub

    Private Sub btConfigMFA_Click(sender As Object, e As EventArgs) Handles btConfigMFA.Click
        ConfigMFA()
    End Sub

    ''' <summary>
    ''' Opens the MFA profile configuration with the program name and caller IP; any error while
    ''' building or showing it is shown in a message box instead of propagating.
    ''' </summary>
    Private Sub ConfigMFA()
        Dim nomePrograma As String
        Dim ipCaller As String

        Try

            nomePrograma = UserHelper.TipoUtilizadorProgramaNome
            ipCaller = UserHelper.GetCallerIp(Context)

            Dim gui As New MfaGUILibrary.ConfigMfaPerfis(nomePrograma, ipCaller)
            gui.Populate(TiposUtilizadorProgramaEnum.Inovar_Pessoal)
            gui.ShowDialog()

        Catch ex As Exception
            MostraMessageBox($"Erro ao abrir configuração de perfis MFA: {ex.Message}", "Erro")
        End Try
    End Sub

End Class
