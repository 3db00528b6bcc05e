' Lets the user attach up to three files, in slots keyed 1 to 3, to a list of attachment DTOs, and
' hands that list back when Gravar is clicked. PopulateForm adopts the caller's list, or a new
' empty one, and shows each slot's file name. Double-clicking a slot's textbox opens that slot's
' file dialog, whose FileOk handler validates the upload, reads its bytes through SaveFileToDTO
' and shows the name. Each delete button stores its slot in _PKApagar before asking for
' confirmation, and ApagaDocumento reads that slot when Yes is clicked, so the two must run in
' that order.
Imports InovarServices.DALDTOs

Public Class JAnexosGuias

#Region "Eventos"
    ''' <summary>
    ''' Carries the working attachment list, with any additions, replacements and removals, to
    ''' whoever listens.
    ''' </summary>
    Public Event MexeuAnexos(DTODoc As List(Of DTOEmailGuiaVencimentoAnexos))
#End Region


#Region "Variaveis"
    Dim filepath As String
    ''' <summary>
    ''' Starts as an empty list so SaveFileToDTO can add entries even if PopulateForm is never
    ''' called.
    ''' </summary>
    Private _DTODoc As List(Of DTOEmailGuiaVencimentoAnexos) = New List(Of DTOEmailGuiaVencimentoAnexos)
    ''' <summary>
    ''' Slot chosen for deletion, read by ApagaDocumento; the initial 0 matches no textbox and no
    ''' slot key.
    ''' </summary>
    Dim _PKApagar As Integer = 0

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Keeps the caller's list reference rather than a copy, so later edits made by this form show
    ''' up in the caller's list too.
    ''' </summary>
    Public Sub PopulateForm(DTODoc As List(Of DTOEmailGuiaVencimentoAnexos))

        _DTODoc = DTODoc
        If _DTODoc Is Nothing Then
            _DTODoc = New List(Of DTOEmailGuiaVencimentoAnexos)
        End If
        For Each Anexo In _DTODoc
            ' Entries whose key is not 1, 2 or 3 stay in the list but appear in no textbox; if two
            ' entries share a key, the later one's name is shown.
            Select Case Anexo._PKAnexo
                Case 1
                    txtAnexo1.Text = Anexo._NomeAnexo
                Case 2
                    txtAnexo2.Text = Anexo._NomeAnexo
                Case 3
                    txtAnexo3.Text = Anexo._NomeAnexo
            End Select
        Next

    End Sub

#End Region

#Region "Butoes"
    Private Sub cmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        ' Handlers receive _DTODoc only after Close and Dispose have run, so they should work from
        ' the list and not from this form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent MexeuAnexos(_DTODoc)
    End Sub
#End Region

#Region "Anexos"
    Private Sub txtAnexo1_DoubleClick(sender As Object, e As EventArgs) Handles txtAnexo1.DoubleClick
        OpenFileDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Checks run in order: upload size, then empty path or name, then zero length; any failure
    ''' shows a message and leaves slot 1 unchanged.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            Dim dialog As Gizmox.WebGUI.Forms.OpenFileDialog = DirectCast(sender, Gizmox.WebGUI.Forms.OpenFileDialog)
            Dim filepath As String = dialog.FileName 'Import the location of the file
            ' Only the first posted file is used, and only its name is kept, e.g. a posted
            ' "C:\docs\guia.pdf" gives "guia.pdf".
            Dim NomeF = System.IO.Path.GetFileName(dialog.Files(0).PostedFileName)

            'validação - ao anexar apenas permitir 2MB
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, dialog.Files(0).ContentLength) = True Then
                ' The limit passed is 2, matching the 2MB in the message, and is tested against
                ' the uploaded ContentLength.
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                Exit Sub
            End If

            If filepath = "" OrElse NomeF = "" Then
                Warning("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If

            ' FileName is the location the file is read from, and SaveFileToDTO opens that same
            ' path.
            Dim fInfo As New System.IO.FileInfo(filepath)
            If fInfo.Length = 0 Then
                Warning("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If

            ' Replaces slot 1's entry if one exists, otherwise adds one.
            SaveFileToDTO(1, filepath, NomeF)
            txtAnexo1.Text = NomeF
        Catch ex As Exception
            Utils.OpenPopupErrosProgressBar(ex.ToString, "ERROS")
        End Try
    End Sub
    Private Sub txtAnexo2_DoubleClick(sender As Object, e As EventArgs) Handles txtAnexo2.DoubleClick
        OpenFileDialog2.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same flow as the slot 1 handler, storing under key 2 and showing the name in txtAnexo2.
    ''' </summary>
    Private Sub OpenFileDialog2_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog2.FileOk
        Try
            Dim dialog As Gizmox.WebGUI.Forms.OpenFileDialog = DirectCast(sender, Gizmox.WebGUI.Forms.OpenFileDialog)
            Dim filepath As String = dialog.FileName 'Import the location of the file
            Dim NomeF = System.IO.Path.GetFileName(dialog.Files(0).PostedFileName)

            'validação - ao anexar apenas permitir 2MB
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, dialog.Files(0).ContentLength) = True Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                Exit Sub
            End If

            If filepath = "" OrElse NomeF = "" Then
                Warning("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If

            Dim fInfo As New System.IO.FileInfo(filepath)
            If fInfo.Length = 0 Then
                Warning("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If

            SaveFileToDTO(2, filepath, NomeF)
            txtAnexo2.Text = NomeF
        Catch ex As Exception
            Utils.OpenPopupErrosProgressBar(ex.ToString, "ERROS")
        End Try
    End Sub
    Private Sub txtAnexo3_DoubleClick(sender As Object, e As EventArgs) Handles txtAnexo3.DoubleClick
        OpenFileDialog3.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same flow as the slot 1 handler, storing under key 3 and showing the name in txtAnexo3.
    ''' </summary>
    Private Sub OpenFileDialog3_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog3.FileOk
        Try
            Dim dialog As Gizmox.WebGUI.Forms.OpenFileDialog = DirectCast(sender, Gizmox.WebGUI.Forms.OpenFileDialog)
            Dim filepath As String = dialog.FileName 'Import the location of the file
            Dim NomeF = System.IO.Path.GetFileName(dialog.Files(0).PostedFileName)

            'validação - ao anexar apenas permitir 2MB
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, dialog.Files(0).ContentLength) = True Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                Exit Sub
            End If

            If filepath = "" OrElse NomeF = "" Then
                Warning("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If

            Dim fInfo As New System.IO.FileInfo(filepath)
            If fInfo.Length = 0 Then
                Warning("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If

            SaveFileToDTO(3, filepath, NomeF)
            txtAnexo3.Text = NomeF
        Catch ex As Exception
            Utils.OpenPopupErrosProgressBar(ex.ToString, "ERROS")
        End Try
    End Sub

    ''' <summary>
    ''' Title defaults to "Anexos", the same title the size-limit message uses.
    ''' </summary>
    Private Sub Warning(msg As String, Optional title As String = "Anexos")
        Utils.MostraMessageBox(title, msg)
    End Sub

    ''' <summary>
    ''' Runs only as the BotaoSimClicked handler of a confirmation box, after a delete button has
    ''' set _PKApagar.
    ''' </summary>
    Private Sub ApagaDocumento()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        'Apagar no Ecra
        Select Case _PKApagar
            Case 1
                txtAnexo1.Text = ""
            Case 2
                txtAnexo2.Text = ""
            Case 3
                txtAnexo3.Text = ""
        End Select

        'Apagar no DTO
        If _DTODoc IsNot Nothing AndAlso _DTODoc.Count > 0 Then
            ' RemoveAll drops every entry with the key, so duplicates for one slot all go at once.
            _DTODoc.RemoveAll(Function(x As DTOEmailGuiaVencimentoAnexos) (x._PKAnexo = _PKApagar))
        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the whole file into memory and stores it under key PK, keeping one entry per key when
    ''' keys are already unique.
    ''' </summary>
    Private Sub SaveFileToDTO(ByVal PK As Integer, ByVal strFilePath As String, ByVal NomeF As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim fs As System.IO.FileStream
        Dim fileInfo As System.IO.FileInfo
        Dim bytes() As Byte
        Try
            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)

            fileInfo = New System.IO.FileInfo(strFilePath)
            bytes = New Byte(CInt(fileInfo.Length)) {}

            ' CInt raises an OverflowException for lengths above Integer.MaxValue, which the Catch
            ' reports; the 2MB check upstream keeps lengths far below that.
            bytes = New System.IO.BinaryReader(fs).ReadBytes(CInt(fileInfo.Length))

            fs.Close()

            ' An existing entry is updated in place, so a caller holding that DTO sees the new
            ' bytes and name.
            Dim Doc = _DTODoc.FirstOrDefault(Function(x) x._PKAnexo = PK)
            If Doc IsNot Nothing Then
                Doc._Anexo = bytes
                Doc._NomeAnexo = NomeF
            Else
                Doc = New DTOEmailGuiaVencimentoAnexos(PK, NomeF, bytes)
                _DTODoc.Add(Doc)
            End If

        Catch ex As Exception
            Utils.OpenPopupErrosProgressBar(ex.ToString, "ERROS")
        Finally
            fs = Nothing
            fileInfo = Nothing
            bytes = Nothing
            ' The cursor is reset in Finally so it goes back to Default even when reading fails.
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btApagarAnexo1_Click(sender As System.Object, e As System.EventArgs) Handles btApagarAnexo1.Click
        ' Trim makes a blank name such as "   " count as empty, so no confirmation is shown for an
        ' empty slot.
        If Trim(txtAnexo1.Text) = "" Then
            Exit Sub
        Else
            _PKApagar = 1

            Dim jaf As New MyYesOrNoMessageBox
            jaf.TituloMensagem = "Anexo"
            jaf.ConteudoMensagem = "Apagar o Anexo?"
            ' The handler is attached to a fresh box on each click, so one Yes runs ApagaDocumento
            ' once, for the slot set just above.
            AddHandler jaf.BotaoSimClicked, AddressOf ApagaDocumento
            jaf.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Same as slot 1's delete button, marking key 2 for ApagaDocumento.
    ''' </summary>
    Private Sub btApagarAnexo2_Click(sender As System.Object, e As System.EventArgs) Handles btApagarAnexo2.Click
        If Trim(txtAnexo2.Text) = "" Then
            Exit Sub
        Else
            _PKApagar = 2
            Dim jaf As New MyYesOrNoMessageBox
            jaf.TituloMensagem = "Anexo"
            jaf.ConteudoMensagem = "Apagar o Anexo?"
            AddHandler jaf.BotaoSimClicked, AddressOf ApagaDocumento
            jaf.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same as slot 1's delete button, marking key 3 for ApagaDocumento.
    ''' </summary>
    Private Sub btApagarAnexo3_Click(sender As System.Object, e As System.EventArgs) Handles btApagarAnexo3.Click
        If Trim(txtAnexo3.Text) = "" Then
            Exit Sub
        Else
            _PKApagar = 3
            Dim jaf As New MyYesOrNoMessageBox
            jaf.TituloMensagem = "Anexo"
            jaf.ConteudoMensagem = "Apagar o Anexo?"
            AddHandler jaf.BotaoSimClicked, AddressOf ApagaDocumento
            jaf.ShowDialog()
        End If
    End Sub

#End Region

End Class
