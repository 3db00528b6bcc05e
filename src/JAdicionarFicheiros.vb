Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal


''' <summary>
''' Form for entering or editing one document record, with two separate paths chosen by
''' UserHelper.EscolaEscolaContinente. When it is set, the form edits docPessoal: the file's bytes
''' go into the DTO and ImagensService saves it. When it is not set, the form edits Doc: the
''' repository saves it, and the file is written to the server with its URL stored on Doc.
''' </summary>
Public Class JAdicionarFicheiros

    Inherits InovarMais.Core.Web.FormBase

#Region "EVENTS"

''' <summary>
''' Raised on the Doc path only, after the form has been closed and disposed. It carries the
''' document returned by the second repo.Save.
''' </summary>
Public Event DocumentoGravado(sender As JAdicionarFicheiros, doc As DocumentoPrivado)

    ''' <summary>
    ''' Raised with no arguments on the docPessoal path, also after Close and Dispose, so handlers
    ''' should not touch this form's controls.
    ''' </summary>
    Public Event DocumentoGravado2()

#End Region

#Region "VARS"

''' <summary>
''' Saves Doc twice in CmdGravar_Click: once to obtain the Id, then again to store the file URL.
''' </summary>
Dim repo As New DocumentosPrivadosRepository()

    Private sImagens As New InovarServices.Pessoal.ImagensService

    ''' <summary>
    ''' Passed to GetTipoCategoriaDocumentos, so PopulateForm must set it before FillComboTipo runs.
    ''' </summary>
    Private _NovoRegisto As Boolean = False

#End Region

#Region "PROPERTIES"

    ''' <summary>
    ''' Holds the category selected before the category dialog opens, so that AtualizaTipos can
    ''' select it again after the combo is rebuilt.
    ''' </summary>
    Private _FKTipoEscolhido As Integer = 0

    'Doc para Escola Não
    <ComponentModel.Browsable(False)> Public Property Doc As DocumentoPrivado

    'Doc para Escola Continente
    <ComponentModel.Browsable(False)> Public Property docPessoal As InovarServices.DALDTOsPESSOAL.DTODocumentoPessoal

#End Region

#Region "SAVE FILE"

    ''' <summary>
    ''' Reads the whole file into docPessoal.Documento_Anexo and sets Nome_Ficheiro, so docPessoal
    ''' must not be Nothing. Any exception only shows a message box and leaves the DTO's attachment
    ''' as it was.
    ''' </summary>
    Private Sub SaveFileToDTO(ByVal IDDocumento As Integer, ByVal strFilePath As String, ByVal NomeF As String, ByVal Descricao As String)

        Me.Cursor = Cursors.WaitCursor

        Dim fs As System.IO.FileStream
        Dim theFile As System.IO.FileInfo
        Dim bytes As Byte()

        Try

            fs = New System.IO.FileStream(strFilePath, IO.FileMode.Open, IO.FileAccess.Read)
            theFile = New System.IO.FileInfo(strFilePath)
            ReDim bytes(theFile.Length)
            Dim br As New System.IO.BinaryReader(fs)

            ' ReadBytes returns a new array sized to the bytes actually read, replacing the array
            ' from ReDim.
            bytes = br.ReadBytes(theFile.Length)
            fs.Close()

            docPessoal.Documento_Anexo = bytes
            docPessoal.Nome_Ficheiro = NomeF

        Catch ex As Exception

            MostraMessageBox("Documentos", "Erro ao guardar o Documento")

        Finally

            fs = Nothing
            theFile = Nothing
            bytes = Nothing

            Me.Cursor = Cursors.Default

        End Try

    End Sub


#End Region

#Region "FORMS METHODS"

    ''' <summary>
    ''' The DataSource is cleared before Items.Clear so the bound list can be reset. The table
    ''' begins with a placeholder row, key 0 shown as "--", and the categories follow. The selection
    ''' is cleared after binding, so nothing shows as chosen until a caller sets SelectedValue.
    ''' </summary>
    Private Sub FillComboTipo()

        cmbTipo.DataSource = Nothing
        cmbTipo.Items.Clear()

        Dim tabela As New DataTable
        tabela.Columns.Add("PK", GetType(Integer))
        tabela.Columns.Add("Tipo", GetType(String))
        tabela.AcceptChanges()

        tabela.Rows.Add(0, "--")

        Dim lista = New TabelasGeraisService().GetTipoCategoriaDocumentos(_NovoRegisto)

        For Each reg In lista
            tabela.Rows.Add(reg._PKTipoCategoriaDocumento, reg._CategoriaDocumento)
        Next
        tabela.AcceptChanges()

        FillCombo(cmbTipo, tabela, "Tipo", "PK")
        cmbTipo.SelectedItem = Nothing

    End Sub


    ''' <summary>
    ''' Call this after assigning Doc or docPessoal, depending on the path. On the docPessoal path,
    ''' a Nothing docPessoal exits early: the combo is filled but the fields stay blank, and the
    ''' PortalMunicipio lockdown is skipped.
    ''' </summary>
    Public Sub PopulateForm(NovoRegisto As Boolean, PodeEditar As Boolean)
        _NovoRegisto = NovoRegisto

        btCategorias.Visible = PodeEditar

        If UserHelper.EscolaEscolaContinente Then

            FillComboTipo()

            If docPessoal Is Nothing Then Exit Sub
            cmbTipo.SelectedValue = docPessoal._FKTipoCategoriaDocumento
            msktxtData.Text = docPessoal.Data_Documento
            txtEntidade.Text = docPessoal.Entidade_Doc
            txtAssunto.Text = docPessoal.Descricao_Ficheiro
            txtFicheiro.Text = docPessoal.Nome_Ficheiro
            chkRGPD.Checked = docPessoal._RGPD

        Else

            ' The Doc path uses a fixed two-entry type list, 1 and 2, instead of the service
            ' categories, and it hides the RGPD checkbox.
            Dim tabela As New DataTable
            chkRGPD.Visible = False
            tabela.Columns.Add("Key", GetType(Integer))
            tabela.Columns.Add("Value", GetType(String))
            tabela.Rows.Add(1, "Entrada")
            tabela.Rows.Add(2, "Saída")

            cmbTipo.ValueMember = "Key"
            cmbTipo.DisplayMember = "Value"
            cmbTipo.DataSource = tabela

            txtAssunto.Text = Doc.Titulo
            txtEntidade.Text = Doc.Emissor
            txtFicheiro.Text = Doc.Url
            ' A Doc with Id 0 shows today's date; any other Doc shows its stored DataSubmissao.
            msktxtData.Text = CDateddMMyyyy(If(Doc.Id = 0, Today, Doc.DataSubmissao))
            cmbTipo.SelectedValue = Doc.Tipo

        End If

        ' Makes the form read-only for the municipal portal by disabling every input and hiding
        ' the buttons.
        If UserHelper.PortalMunicipio Then RecurseDisable(Me, False)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first. Buttons are hidden as well as disabled, and control
    ''' types not listed here, such as labels, are left unchanged.
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Control, ByVal state As Boolean)

        For Each Ctrl As Control In container.Controls

            If Ctrl.HasChildren Then RecurseDisable(Ctrl, state)
            If TypeOf Ctrl Is TextBox Then Ctrl.Enabled = state
            If TypeOf Ctrl Is ComboBox Then Ctrl.Enabled = state
            If TypeOf Ctrl Is Button Then
                Ctrl.Visible = state
                Ctrl.Enabled = state
            End If
            If TypeOf Ctrl Is CheckBox Then Ctrl.Enabled = state
            If TypeOf Ctrl Is DataGridView Then Ctrl.Enabled = state

        Next

    End Sub

    ''' <summary>
    ''' Returns True when the date is invalid, after showing a warning. The text must be
    ''' day-month-year separated by dashes. Text with fewer than two dashes gives fewer than three
    ''' parts, and a day 31 in a 30-day month makes the DateTime constructor throw; both count as
    ''' invalid.
    ''' </summary>
    Private Function WarnOnBadDate() As Boolean

        Dim data = Split(msktxtData.Text, "-")
        Dim valido = True

        ' Verify correct length array
        If data.Length <> 3 Then valido = False

        ' A part array that is too short also throws here when indexed, so both checks end in the
        ' same invalid result.
        Try
            ' Will break if date is Nothing
            Dim dt As New DateTime(CInt(data(2)), CInt(data(1)), CInt(data(0)))
        Catch ex As Exception

            valido = False

        End Try

        If Not valido Then MostraMessageBox("VALIDAÇÃO", "A data não é válida.")

        Return Not valido

    End Function

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        If WarnOnBadDate() Then Exit Sub

        If UserHelper.EscolaEscolaContinente Then

            Dim tipo As Integer = 0
            ' With nothing selected, tipo stays 0, which is the key of the "--" placeholder row.
            If cmbTipo.SelectedItem IsNot Nothing Then tipo = cmbTipo.SelectedValue

            docPessoal.Data_Documento = msktxtData.Text
            docPessoal.Entidade_Doc = txtEntidade.Text
            docPessoal.Descricao_Ficheiro = txtAssunto.Text
            docPessoal._FKTipoCategoriaDocumento = tipo
            docPessoal._RGPD = chkRGPD.Checked


            ' The DTO already holds the file bytes from the picker handler, so this single call
            ' saves both the fields and the attachment.
            sImagens.SaveDocumentoPessoal(docPessoal, UserHelper.LogUtilizadorIP)

            Me.Close()
            Me.Dispose()

            RaiseEvent DocumentoGravado2()
            Exit Sub

        End If

        ' Not EscoleContinente

        _Doc.DataSubmissao = CDateMinha(msktxtData.Text)
        _Doc.Emissor = txtEntidade.Text
        _Doc.Tipo = cmbTipo.SelectedValue
        _Doc.Titulo = txtAssunto.Text

        ' The first save yields the Id that GetUploadedFileUrl uses in the stored file name. If no
        ' file was picked, Url is left as it was and the second save repeats the first.
        _Doc = repo.Save(_Doc)

        Dim fileUrl As String = Me.GetUploadedFileUrl(_Doc.Id)

        If fileUrl <> "" Then _Doc.Url = fileUrl

        _Doc = repo.Save(_Doc)

        Me.Close()
        Me.Dispose()

        RaiseEvent DocumentoGravado(Me, _Doc)

    End Sub


    ''' <summary>
    ''' On the docPessoal path, the file is checked (size under 2MB, non-empty names, non-zero
    ''' length) and loaded into the DTO at once. On the Doc path, only the file name is shown here;
    ''' the actual upload happens in GetUploadedFileUrl when saving.
    ''' </summary>
    Private Sub FilePickerForNewDocument_Closed(sender As Object, e As EventArgs) Handles FilePickerForNewDocument.Closed
        'The documents file has been chosen and should now be copyed to a directory on the server,
        'and the location be inserted in the database.

        Dim dialog As OpenFileDialog = CType(sender, OpenFileDialog)

        If UserHelper.EscolaEscolaContinente Then

            Try

                Dim FN As String
                Dim FNUnico As String

                FN = CType(sender, OpenFileDialog).FileName
                FNUnico = System.IO.Path.GetFileName(CType(sender, OpenFileDialog).Files.Item(0).PostedFileName)

                Dim fileInvalido As Boolean
                ' The size check runs before the empty-name check, using the ContentLength of the
                ' first posted file.
                fileInvalido = CheckFicheiroUltrapassaTamanhoMaximo(2, CType(sender, OpenFileDialog).Files.Item(0).ContentLength)

                If fileInvalido Then '>2MB
                    MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                    Me.txtFicheiro.Text = ""
                    Exit Sub
                End If

                If FN = "" OrElse FNUnico = "" Then
                    MostraMessageBox("Documentos", "Tem que seleccionar pelo menos um ficheiro.")
                    Exit Sub
                End If

                Dim f As New System.IO.FileInfo(FN)

                If f.Length = 0 Then
                    MostraMessageBox("Documentos", "Não é possivel adicionar ficheiros vazios.")
                    Exit Sub
                End If

                Me.SaveFileToDTO(0, FN, FNUnico, FNUnico)
                Me.txtFicheiro.Text = FNUnico

            Catch ex As Exception

                MostraMessageBox("Documentos", "Erro ao anexar o Documento")

            End Try

            Exit Sub
        End If

        ' Cancelling clears the field, and GetUploadedFileUrl will then return "" as well.
        If dialog.DialogResult <> DialogResult.OK Then
            txtFicheiro.Text = ""
            Exit Sub
        End If

        'Process the new file picked  
        Dim filename As String = System.IO.Path.GetFileName(dialog.File.PostedFileName)
        txtFicheiro.Text = filename

    End Sub

    ''' <summary>
    ''' Each time the field gets focus, the picker opens, so the text box works as a file button.
    ''' </summary>
    Private Sub txtFicheiro_GotFocus(sender As Object, e As EventArgs) Handles txtFicheiro.GotFocus
        FilePickerForNewDocument.ShowDialog()
    End Sub

    ''' <summary>
    ''' Depends on the picker's last DialogResult. For Id 42 and "ata.pdf", the file is written to
    ''' the physical path plus "DocumentRepository/42_ata.pdf", and the method returns
    ''' "/DocumentRepository/42_ata.pdf".
    ''' </summary>
    Private Function GetUploadedFileUrl(ByVal docId As Integer) As String
        'Exit if no file
        If FilePickerForNewDocument.DialogResult <> DialogResult.OK Then Return ""

        Dim relativePath As String = "DocumentRepository/" & docId & "_" & System.IO.Path.GetFileName(FilePickerForNewDocument.File.PostedFileName)
        Dim physicalPath As String = GetPhysicalWebPath(Me) & relativePath

        'Save the file
        FilePickerForNewDocument.File.SaveAs(physicalPath)

        Return "/" & relativePath
    End Function

    ''' <summary>
    ''' The current choice is remembered before the category dialog opens, because its Escolheu
    ''' event rebuilds the combo through AtualizaTipos.
    ''' </summary>
    Private Sub btCategorias_Click(sender As Object, e As EventArgs) Handles btCategorias.Click
        _FKTipoEscolhido = 0
        If cmbTipo.SelectedItem IsNot Nothing Then _FKTipoEscolhido = cmbTipo.SelectedValue

        Dim jTipoCategoria = New JTipoCategoriaDocumento
        AddHandler jTipoCategoria.Escolheu, AddressOf AtualizaTipos
        jTipoCategoria.PopulateForm()
        jTipoCategoria.ShowDialog()
    End Sub

    ''' <summary>
    ''' FillComboTipo clears the selection, so the remembered key is restored afterwards. Key 0
    ''' selects the placeholder row.
    ''' </summary>
    Private Sub AtualizaTipos()

        FillComboTipo()
        cmbTipo.SelectedValue = _FKTipoEscolhido

    End Sub

#End Region

End Class
