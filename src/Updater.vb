' Shows the running application version beside the online version available to the school, and
' lets the user request an update by writing a marker file into the site's physical folder.
' PopulateForm has to run first, because it stores the web path Actualiza uses, fetches the online
' version DTO that the double-click error popup reads, and applies the access lookup. The update
' request is made only after the user confirms the restart warning.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.UserControlBase
Imports InovarServices

Partial Public Class Updater
    Implements IConfigureAccess

#Region "variables"
    Const _version As String = "version.update"
    ''' <summary>
    ''' Name of the marker file written into the site folder when an update is requested.
    ''' </summary>
    Const _toUpdate As String = "InovarPessoal.update"
    ''' <summary>
    ''' Physical web path set in PopulateForm; Actualiza builds the marker path by plain string
    ''' concatenation with it.
    ''' </summary>
    Private _path As String
    ''' <summary>
    ''' Today's online version result; stays Nothing when the lookup returns nothing, and its _Erro
    ''' text feeds the double-click popup.
    ''' </summary>
    Private _DtoVersao As InovarServices.ServicesApplication.DTOVersaoUpdater = Nothing
#End Region

#Region "IConfigureAccess Members"
    ''' <summary>
    ''' Grupo and NomeDescritivo are the menu and submenu descriptions that DefineAcesso matches
    ''' against the user's access profiles.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo() As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Configurações"
        End Get
    End Property
    Public Sub PopulateForm()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        _path = GetPhysicalWebPath(Me)


        FillCurrentOnlineVersion()

        FillCurrentVersion()

        DefineAcesso()


        Me.Cursor = Cursors.Default
    End Sub

#End Region

    Private Sub FillCurrentOnlineVersion()
        _DtoVersao = InovarServices.ServicesApplication.ApplicationHelper.GetVersaoOnlineDoDia(UserHelper.IDDaEscola, Date.Now.Date, 3, UserHelper.LogUtilizadorIP)

        ' The label starts as "Desconhecida" and is replaced only when a DTO comes back, so it is
        ' blank only if that DTO carries an empty version.
        Me.lblOnlineVersion.Text = "Desconhecida"
        If IsNothing(_DtoVersao) = False Then
            Me.lblOnlineVersion.Text = _DtoVersao._Versao

            Me.llblHistorico.Url = _DtoVersao._UrlLOG
        End If
    End Sub
    Private Sub FillCurrentVersion()
        Dim _Vers = My.Application.Info.Version
        Me.lblCurrentVersion.Text = InovarServices.ServicesApplication.ApplicationHelper.BuildVersion(_Vers.Major, _Vers.Minor, _Vers.Revision)
    End Sub
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim msgBox As New MyYesOrNoMessageBox
        With msgBox
            .TituloMensagem = "Atualização"
            .ConteudoMensagem = "O site vai ser reiniciado." & vbCrLf & "Pode demorar consoante a velocidade da internet e/ou do tamanho das bases de dados." & vbCrLf & "Pretende continuar?" & vbCrLf & vbCrLf & "Obs: Refresque o browser dentro de momentos."
            AddHandler msgBox.BotaoSimClicked, AddressOf Actualiza
            .ShowDialog()
        End With
    End Sub
    Private Sub Actualiza()
        Try
            ' Deleting first and then writing an empty file recreates the marker fresh even if an
            ' old one exists; File.Delete does not throw when the file is absent.
            System.IO.File.Delete(_path & _toUpdate)
            System.IO.File.WriteAllText(_path & _toUpdate, "")
        Catch ex As Exception
            ' Any IO error is shown with the full exception text.
            MostraMessageBox("Atualizações", ex.ToString)
        End Try
    End Sub
    Private Sub lblOnlineVersion_DoubleClick(sender As Object, e As EventArgs) Handles lblOnlineVersion.DoubleClick
        ' The error popup is reachable only while the online version label is blank, which happens
        ' when a DTO was returned with an empty version.
        If Trim(lblOnlineVersion.Text) = "" Then
            If IsNothing(_DtoVersao) = False Then
                Me.Cursor = Cursors.WaitCursor

                OpenPopupErrosProgressBar(_DtoVersao._Erro, "ERROS")

                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar = False Then

            ' The check applies only when TipoUtilizadorProgramaInovar is False, and it finds the
            ' profile entry whose menu and submenu descriptions equal this form's Grupo and
            ' NomeDescritivo.
            Dim _ConfigAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)
            Dim _Acesso As Boolean = True


            _Acesso = _ConfigAcesso.AcessoTotal


        End If
    End Sub
End Class
