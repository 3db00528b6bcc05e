''' <summary>
''' Lets the user see, replace or clear the attachment of one record identified by a key.
''' PopulateForm must run first: it stores the key, the current attachment and the pending new
''' attachment, and fills the two text boxes. Double-clicking the new-attachment box opens the file
''' dialog, and FileOk reads the chosen file into _NovoAnexo through SaveFileToDTO. The delete
''' button clears the pending bytes and text after a yes/no prompt. Gravar closes the form and
''' raises AlterouAnexo with the key, the new-attachment box text and the pending bytes, so the
''' caller can persist them.
''' </summary>
Public Class JAnexoAccaoFormacao
    Inherits InovarMais.Core.Web.FormBase

    'Variaveis internas
    Private filepath As String
    Private _PKPessoalAccao As Integer = 0
    Private _DescricaoAnexoAtual As String = ""
    Private _AnexoAtual() As Byte
    Private _DescricaoNovoAnexo As String = ""
    Private _NovoAnexo() As Byte

    Public Event AlterouAnexo(ByVal PKPessoalAcao As Integer, ByVal DescricaoAnexo As String, ByVal Anexo() As Byte)

    ''' <summary>
    ''' Only stores the values and shows the two descriptions. The byte arrays are kept as given and
    ''' are only used later by the view buttons and Gravar.
    ''' </summary>
    Public Sub PopulateForm(ByVal PKPessoalAcao As Integer, ByVal DescricaoAnexoAtual As String, ByVal AnexoAtual() As Byte, _
                            ByVal DescricaoNovoAnexoAtual As String, ByVal NovoAnexo() As Byte)
        _PKPessoalAccao = PKPessoalAcao
        _DescricaoAnexoAtual = DescricaoAnexoAtual
        _AnexoAtual = AnexoAtual
        _DescricaoNovoAnexo = DescricaoNovoAnexoAtual
        _NovoAnexo = NovoAnexo

        'Preencher os dados
        txtAnexoAtual.Text = _DescricaoAnexoAtual
        txtNovoAnexo.Text = _DescricaoNovoAnexo

    End Sub

    Private Sub cmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        'Fecha o formulario
        Me.Close()
        Me.Dispose()

        ' The description sent is the text box content rather than _DescricaoNovoAnexo, so a
        ' cleared box sends an empty description together with Nothing bytes.
        RaiseEvent AlterouAnexo(_PKPessoalAccao, txtNovoAnexo.Text, _NovoAnexo)

    End Sub

    Private Sub txtNovoAnexo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNovoAnexo.DoubleClick

        OpenFileDialog1.ShowDialog()

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try

            'Para o IE onde a sandbox n permite obter a path do file usar isto:
            Dim file As Gizmox.WebGUI.Forms.OpenFileDialog = CType(sender, Gizmox.WebGUI.Forms.OpenFileDialog)
            Dim caminhoFicheiro As String = file.FileName
            ' GetFileName drops any directory part of the posted name, so "C:\docs\a.pdf" becomes
            ' "a.pdf". This short name is used both as the stored description and as the shown
            ' text.
            Dim filenameWhithOutPath As String = System.IO.Path.GetFileName(CType(file.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

            ' Checks the first posted file against a limit of 2, matching the 2MB message; a true
            ' result stops here before anything is read.
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, file.Files(0).ContentLength) Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                Exit Sub
            End If

            If caminhoFicheiro = "" OrElse filenameWhithOutPath = "" Then
                Warning("Tem que selecionar pelo menos um ficheiro.", "Anexos Acção Formação")
                Exit Sub
            End If
            ' An empty file is rejected, so a successful save never stores a zero-length array.
            If (New System.IO.FileInfo(caminhoFicheiro)).Length = 0 Then
                Warning("Não é possivel adicionar ficheiros vazios.", "Anexos Acção Formação")
                Exit Sub
            End If
            Dim anexoAnterior() As Byte = _NovoAnexo
            SaveFileToDTO(0, caminhoFicheiro, filenameWhithOutPath, filenameWhithOutPath)
            ' SaveFileToDTO assigns _NovoAnexo only after a full read, so a changed reference
            ' means the read succeeded; after a failure the text box keeps its old name.
            If Not _NovoAnexo Is anexoAnterior Then txtNovoAnexo.Text = filenameWhithOutPath

        Catch ex As Exception
            Warning("Erro ao anexar o documento.", "Anexos Acção Formação")
        End Try

    End Sub

    Private Sub Warning(ByVal msg As String, Optional ByVal title As String = "Anexos Acção Formação")

        Utils.MostraMessageBox(title, msg)

    End Sub

    Private Sub SaveFileToDTO(ByVal IDDocumentoAccaoFormacao As Integer, ByVal strFilePath As String, ByVal NomeF As String, ByVal Descricao As String)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim fs As System.IO.FileStream
        Dim fInfo As System.IO.FileInfo
        Dim data() As Byte

        Try
            fs = New System.IO.FileStream(strFilePath, IO.FileMode.Open, IO.FileAccess.Read)
            fInfo = New System.IO.FileInfo(strFilePath)
            ReDim data(CInt(fInfo.Length))

            ' ReadBytes replaces the array sized by ReDim and returns at most Length bytes from
            ' the stream.
            data = New System.IO.BinaryReader(fs).ReadBytes(CInt(fInfo.Length))

            fs.Close()

            ' Assigned only after the whole file is read, so a failed read keeps the previous
            ' bytes and description.
            _NovoAnexo = data
            _DescricaoNovoAnexo = Descricao

        Catch ex As Exception
            Warning("Erro ao guardar o documento.", "Anexos Acção Formação")
            Exit Sub
        Finally

            ' The Finally runs even after Exit Sub in the Catch, so the wait cursor set above is
            ' always restored.
            fs = Nothing
            fInfo = Nothing
            data = Nothing

            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        End Try

    End Sub

    Private Sub btVerAnexo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVerAnexo.Click

        If Not _AnexoAtual Is Nothing Then
            SendFile(_AnexoAtual, _DescricaoAnexoAtual, InovarMais.Core.Shared.DownloadContentType.Attachment)
        Else
            MyMsg.W("Não existe anexo")
        End If

    End Sub

    Private Sub btApagarAnexo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarAnexo.Click

        ' Deleting is offered only when the new-attachment box shows a name; ApagaDocumento runs
        ' only if the user clicks Yes.
        If Trim(txtNovoAnexo.Text) <> "" Then

            Dim myMsgBoxYesOrNo As New MyYesOrNoMessageBox

            myMsgBoxYesOrNo.TituloMensagem = "Anexo"
            myMsgBoxYesOrNo.ConteudoMensagem = "Apagar o anexo?"
            AddHandler myMsgBoxYesOrNo.BotaoSimClicked, AddressOf Me.ApagaDocumento

            myMsgBoxYesOrNo.ShowDialog()

        End If

    End Sub

    Private Sub ApagaDocumento()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        txtNovoAnexo.Text = ""
        ' With no bytes left, btVerNovoAnexo reports that there is no attachment, and Gravar
        ' raises the event with Nothing.
        _NovoAnexo = Nothing

        'Coloca o cursor do rato normalmente
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub btVerNovoAnexo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVerNovoAnexo.Click

        ' Downloads the pending bytes under their description; this is the same pair that Gravar
        ' reports.
        If Not _NovoAnexo Is Nothing Then
            SendFile(_NovoAnexo, _DescricaoNovoAnexo, InovarMais.Core.Shared.DownloadContentType.Attachment)
        Else
            MyMsg.W("Não existe anexo")
        End If

    End Sub

End Class
