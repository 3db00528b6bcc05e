Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Pessoal.UserHelper

Public Class frmAdicionarDocumento
    Inherits InovarMais.Core.Web.FormBase
#Region "Interface Implementation"
    Implements InovarServices.IConfigureAccess

    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Gestão"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Documentos"
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Raised only after the form has been closed and disposed, carrying the document as saved,
    ''' with its Id and Url filled in.
    ''' </summary>
    Public Event DocumentoGravado(ByVal sender As frmAdicionarDocumento, ByVal doc As Documento)

    Dim repo As New DocumentosRepository
    Dim dirtyWarning As New WarningOnDirty

    Dim _Doc As Documento
    ''' <summary>
    ''' Must be set before PopulateForm or a save, because both read and write _Doc directly.
    ''' </summary>
    WriteOnly Property Doc As Documento
        Set(value As Documento)
            _Doc = value
        End Set
    End Property

    ''' <summary>
    ''' Dirty warnings are switched off while the controls are filled, so that setting their text
    ''' here does not count as a user edit, and are switched back on at the end.
    ''' </summary>
    Sub PopulateForm()
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        ' A new document (Id 0) shows today's date, and an existing one shows its stored
        ' submission date.
        msktxtData.Text = CDateddMMyyyy(If(_Doc.Id = 0, Today(), _Doc.DataSubmissao))
        txtNumeroDocumento.Text = _Doc.Numero
        txtEntidade.Text = _Doc.Emissor
        txtAssunto.Text = _Doc.Titulo
        txtFicheiro.Text = _Doc.Url

        DefineAcesso()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As System.EventArgs) Handles CmdGravar.Click
        _Doc.DataSubmissao = CDateMinha(msktxtData.Text)
        _Doc.Emissor = txtEntidade.Text
        _Doc.Numero = txtNumeroDocumento.Text
        _Doc.Titulo = txtAssunto.Text

        ' The first save gives a new document its Id, which the stored file name needs as its
        ' prefix. The second save then records the Url. When no file is stored, the Url keeps its
        ' old value.
        _Doc = repo.Save(_Doc)

        Dim file = GetUploadedFileUrl(_Doc.Id)

        If file <> "" Then
            _Doc.Url = file
        End If

        repo.Save(_Doc)

        Me.Close() : Me.Dispose()

        RaiseEvent DocumentoGravado(Me, _Doc)
    End Sub

#Region "Ficheiro"

    ''' <summary>
    ''' Only the file name is shown here. The upload itself is written to disk during the save, and
    ''' cancelling the picker clears the box.
    ''' </summary>
    Private Sub FilePickerForNewDocument_Closed(sender As Object, e As EventArgs) Handles FilePickerForNewDocument.Closed
        Dim x = DirectCast(sender, OpenFileDialog)

        If Not x.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            txtFicheiro.Text = "" : Exit Sub
        End If

        Dim file = DirectCast(x.File, HttpPostedFileHandle)
        Dim fname = Path.GetFileName(file.PostedFileName)

        txtFicheiro.Text = fname
    End Sub

    ''' <summary>
    ''' Giving the box focus opens the picker, so a file can only be chosen through the dialog.
    ''' </summary>
    Private Sub txtFicheiro_GotFocus(sender As Object, e As EventArgs) Handles txtFicheiro.GotFocus
        FilePickerForNewDocument.ShowDialog()
    End Sub

    ' Files that the web server would run rather than serve from DocumentRepository.
    Private Shared ReadOnly ExtensoesBloqueadas As String() = {".aspx", ".asp", ".asa", ".ashx", ".asmx", ".ascx", ".axd", ".svc", ".soap", ".rem", ".xamlx", ".config", ".cshtml", ".vbhtml", ".master", ".cer", ".cdx", ".shtml", ".shtm", ".stm", ".wgx", ".php"}

    ' True, after telling the user, for a file of a type in ExtensoesBloqueadas (trailing dots and spaces ignored).
    Friend Shared Function FicheiroRecusado(ByVal Nome As String) As Boolean
        ' For example, "nota.ASPX. " becomes "nota.ASPX", whose extension lowercases to ".aspx",
        ' which is in the list, so the warning is shown and True is returned.
        If Array.IndexOf(ExtensoesBloqueadas, Path.GetExtension(Nome.TrimEnd("."c, " "c)).ToLowerInvariant()) < 0 Then Return False
        MyMsg.W("Não pode anexar ficheiros deste tipo.")
        Return True
    End Function

    ''' <summary>
    ''' Returns "" when the picker was not confirmed or the file type is refused. Otherwise it
    ''' writes the upload under the web root and returns a root-relative path: document 42 with
    ''' "acta.pdf" gives "/DocumentRepository/42_acta.pdf".
    ''' </summary>
    Private Function GetUploadedFileUrl(docId As Int32) As String
        If Not FilePickerForNewDocument.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            Return ""
        End If

        Dim upload = DirectCast(FilePickerForNewDocument.File, HttpPostedFileHandle)
        Dim baseName = Path.GetFileName(upload.PostedFileName).TrimEnd("."c, " "c)
        If FicheiroRecusado(baseName) Then Return ""
        Dim fname = "DocumentRepository/" & docId & "_" & baseName
        Dim phyPath = GetPhysicalWebPath(Me) & fname

        FilePickerForNewDocument.File.SaveAs(phyPath)

        Return "/" & fname
    End Function
#End Region

    Private Sub DefineAcesso()
        ' Users of the program type skip the profile check. For other users without full access,
        ' the save button is shown only when they may create or edit.
        If Not TipoUtilizadorProgramaInovar Then
            Dim acesso = LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            If Not acesso.AcessoTotal Then
                CmdGravar.Visible = acesso.PCriar OrElse acesso.PEditar
            End If
        End If
    End Sub

    Private Sub frmAdicionarDocumento_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(CmdGravar)

        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
