' A web user control for browsing the documents of a chosen category and adding new ones. Clicking
' a category in ListaCategorias1 sets CategoriaCorrente, which refills the panel with one
' DetalheDocumento per stored document and loads the last document number. Saving stores a new
' document twice: first to obtain its Id, then again with the URL of the uploaded file, whose name
' includes that Id. The dirty-warning helper is configured on Load and switched off while the form
' is refilled.
Imports Gizmox.WebGUI.Forms
Imports System.IO

Public Class GestorDocumentos
    Inherits InovarMais.Core.Web.UserControlBase

    Dim repository As New DocumentosRepository
    Dim dirtyWarning As New WarningOnDirty
    Dim _Categoria As Categoria
    ''' <summary>
    ''' Write-only, and setting it repopulates the form at once, which reads Designacao, so the
    ''' value must not be Nothing.
    ''' </summary>
    Public WriteOnly Property CategoriaCorrente As Categoria
        Set(value As Categoria)
            _Categoria = value
            PopulateForm()
        End Set
    End Property

    Private Sub PopulateForm()
        ' Warnings are off during the programmatic refill and switched back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        txtNumero.Value = repository.GetLastDocNumber()

        FlowLayoutPanel1.Controls.Clear()
        For Each documento As Documento In repository.LoadAllFromPast(_Categoria)
            Dim Control = New DetalheDocumento With {.DocumentoCorrente = documento,
                                                     .AdministratorMode = UserHelper.TipoUtilizadorProgramaAdministrador}
            ' Delete events from each detail control reach ApagarDocumento, which removes the
            ' document through the repository only; the control is not removed from the panel
            ' here.
            AddHandler Control.DeleteDocumentPublico, AddressOf ApagarDocumento
            FlowLayoutPanel1.Controls.Add(Control)
        Next

        GroupBox1.Text = "Documentos da Categoria " + _Categoria.Designacao

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Dim _DocApagar As Documento
    Private Sub ApagarDocumento(ByVal Doc As Documento)
        repository.Delete(Doc)
    End Sub


    Private Sub FilePickerForNewDocument_Closed(sender As Object, e As EventArgs) Handles FilePickerForNewDocument.Closed
        Dim dlgFile As OpenFileDialog = CType(sender, OpenFileDialog)
        ' Cancelling clears the file name, so GetUploadedFileUrl later returns an empty URL.
        If (dlgFile.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK) Then
            txtFicheiro.Text = ""
            Return
        End If
        Dim fileName As String = Path.GetFileName(CType(dlgFile.File, Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)
        txtFicheiro.Text = fileName

    End Sub

    Private Sub TextBox4_GotFocus(sender As Object, e As EventArgs) Handles txtFicheiro.GotFocus
        ' Focusing the file box opens the picker; its Closed handler writes the chosen name back.
        FilePickerForNewDocument.ShowDialog()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim Doc As Documento = New Documento With {.Categoria = _Categoria, .Numero = CInt(txtNumero.Value), .Titulo = txtTitulo.Text, .Emissor = txtEmissor.Text, .DataSubmissao = DocDatePicker.Value}
        ' The Id from the first save names the stored file, so the URL can only be set and saved
        ' afterwards.
        Doc = repository.Save(Doc)
        Doc.Url = GetUploadedFileUrl(Doc.Id)
        repository.Save(Doc)

        Dim Control = New DetalheDocumento With {.DocumentoCorrente = Doc, .AdministratorMode = UserHelper.TipoUtilizadorProgramaAdministrador}
        AddHandler Control.DeleteDocumentPublico, AddressOf ApagarDocumento
        FlowLayoutPanel1.Controls.Add(Control)

        txtTitulo.Text = ""
        txtEmissor.Text = ""
        txtFicheiro.Text = ""
        ' The suggested number is the previous one plus one, e.g. 41 becomes 42.
        txtNumero.Value = txtNumero.Value + 1
    End Sub

    Private Function GetUploadedFileUrl(ByVal docId As Integer) As String
        If (FilePickerForNewDocument.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK) OrElse String.IsNullOrEmpty(txtFicheiro.Text) Then
            Return ""
        End If
        ' For example, Id 7 and "acta.pdf" give "DocumentRepository/7_acta.pdf".
        Dim TargetFileRelativeName As String = "DocumentRepository/" & docId & "_" & Path.GetFileName(txtFicheiro.Text)
        Dim TargetFileLocation As String = Utils.GetPhysicalWebPath(Me) & TargetFileRelativeName
        Dim RepositoryFolder As String = Path.GetFullPath(Utils.GetPhysicalWebPath(Me) & "DocumentRepository/")
        ' If the resolved path falls outside the repository folder, nothing is written and the URL
        ' stays empty.
        If Not Path.GetFullPath(TargetFileLocation).StartsWith(RepositoryFolder, StringComparison.OrdinalIgnoreCase) Then
            Return ""
        End If
        ' A refused file also yields an empty URL without writing anything.
        If frmAdicionarDocumento.FicheiroRecusado(TargetFileLocation) Then Return ""
        FilePickerForNewDocument.File.SaveAs(TargetFileLocation)
        Return "/" & TargetFileRelativeName
    End Function

    Private Sub ListaCategorias1_CategoriaClicked(ByVal category As Categoria) Handles ListaCategorias1.CategoriaClicked
        CategoriaCorrente = category
        ' The group box is shown only after a category is chosen; clicking the root hides it
        ' again.
        GroupBox1.Visible = True
    End Sub

    Private Sub ListaCategorias1_RaizClicked() Handles ListaCategorias1.RaizClicked
        GroupBox1.Visible = False
    End Sub

    Private Sub GestorDocumentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningCostumeTemplate("AlertGravarComTexto")
        dirtyWarning.SetWarningControl(btnSave)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub
End Class
