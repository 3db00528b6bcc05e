' Collects the attachments and the criminal-record file for a staff data-update request, and opens
' past submissions. Files picked in OpenFileDialog1 are read into bytes, wrapped in DTOAnexoFalta
' objects, added to the in-memory list _dtoAnexos, and shown in DGAnexos by FillAnexos. Each grid
' row's Tag holds its DTO, which removal and download then read. The criminal-record file from
' OpenFileDialog2 goes into the single field _dtoAnexoRegCrim instead. The edit button switches
' between enabling the form and confirming a submission that runs SaveDados.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL
Imports System.ComponentModel
Imports Pessoal.Actions
Imports Gizmox.WebGUI.Forms.Extenders
Imports InovarMais.Core.Ext
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs.Pessoal
Imports System.IO
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core
Imports InovarServices.BEHelperSmart
Imports ACCUtils

Partial Public Class TabAtualizacaoDados
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess


    ''' <summary>
    ''' Fills the postal-code text boxes. CP4 is converted implicitly to text, and the ID argument
    ''' is not read.
    ''' </summary>
    Private Sub InsereCodigoPostal(ID As Integer, CP4 As Integer, CP3 As String, Localidade As String)
        Me.TxtCP4.Text = CP4
        Me.TxtCP3.Text = CP3
        Me.TxtCPLocalidade.Text = Localidade
    End Sub

    ''' <summary>
    ''' The button's Tag holds the mode. The first click switches to "Gravar" and unlocks the form.
    ''' A later click asks for confirmation before saving.
    ''' </summary>
    Private Sub btEditarGravarDados_Click(sender As Object, e As EventArgs) Handles btEditarGravarDados.Click

        ' Any Tag other than "Editar", including Nothing, takes the submit branch.
        If CStr(Me.btEditarGravarDados.Tag) = "Editar" Then
            Me.btEditarGravarDados.Tag = "Gravar"
            Me.btEditarGravarDados.Text = "Submeter pedido"

            Me.gbIdentificacao.Enabled = True
            Me.gbFiscal.Enabled = True
            Me.gbCurriculo.Enabled = True
            Me.gbObsAnexos.Visible = True

            Me.DGSubmissoes.Visible = False

            ' Each new edit session starts with no pending criminal-record attachment, so a file
            ' picked in an earlier session is not resent.
            _dtoAnexoRegCrim = Nothing

        Else

            Dim Msg As New MyYesOrNoMessageBox With {
                .TituloMensagem = "Pedido de atualização de dados",
                .ConteudoMensagem = "Submeter pedido de atualização de dados?"
            }

            ' SaveDados runs only when the user answers Yes. The handler is attached to this new
            ' message box each time, so it is not attached twice.
            AddHandler Msg.BotaoSimClicked, AddressOf SaveDados
            Msg.ShowDialog()

        End If

    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk

        Dim ofd As OpenFileDialog = CType(sender, OpenFileDialog)

        Dim NomeDocumentoCaminho As String = ofd.FileName

        Dim NomeDocumentoSemCaminho As String = ""

        ' Only the file name is kept from the posted file, without any client path. It becomes the
        ' DTO's name shown in the grid.
        NomeDocumentoSemCaminho += Path.GetFileName(CType(ofd.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

        ' The upload's ContentLength is checked against a limit of 2 (MB, per the message) before
        ' anything is read.
        If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, ofd.Files(0).ContentLength) Then
            Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
            Exit Sub
        End If

        If NomeDocumentoCaminho <> "" And NomeDocumentoSemCaminho <> "" Then

            Me.Cursor = Cursors.WaitCursor

            Dim NewFileToByte As Byte() = Nothing
            If NomeDocumentoCaminho <> "" AndAlso NomeDocumentoSemCaminho <> "" Then
                NewFileToByte = TransformaFicheiroEmByte(NomeDocumentoCaminho)
            End If
            ' TransformaFicheiroEmByte has already shown its own error and returned Nothing on
            ' failure, so here only the cursor is restored.
            If NewFileToByte Is Nothing Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim NovaExtensao As String = ""
            If NomeDocumentoSemCaminho.Contains(".") Then
                NovaExtensao = Split(NomeDocumentoSemCaminho, ".")(0)
            End If

            ' The new DTO has ID 0. It lives only in _dtoAnexos until the request is saved.
            Dim dtoAnexo As New DTOAnexoFalta(0, NomeDocumentoSemCaminho, NovaExtensao, NewFileToByte)

            _dtoAnexos.Add(dtoAnexo)

            Me.Cursor = Cursors.Default

            Me.FillAnexos()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch, so row order always matches _dtoAnexos. Each row's Tag keeps
    ''' the DTO that ApagaAnexo and the double-click download read.
    ''' </summary>
    Private Sub FillAnexos()

        UiExtensions.Clear(Me.DGAnexos)

        For Each dtoAnexo As DTOAnexoFalta In Me._dtoAnexos

            Me.DGAnexos.Rows.Add(dtoAnexo._DescricaoAnexo, dtoAnexo._NomeAnexo)

            UiExtensions.LastRow(Me.DGAnexos).Tag = dtoAnexo

        Next

    End Sub

    ''' <summary>
    ''' Reads the whole file into a byte array through a BinaryReader. Any exception, including a
    ''' length too large for Integer, shows a message and returns Nothing. The wait cursor set here
    ''' is left for the caller to reset.
    ''' </summary>
    Private Function TransformaFicheiroEmByte(ByVal strFilePath As String) As Byte()

        Me.Cursor = Cursors.WaitCursor

        Dim FileToByte As FileStream
        Dim infoFile As FileInfo

        Try
            FileToByte = New FileStream(strFilePath, FileMode.Open, FileAccess.Read)

            infoFile = New FileInfo(strFilePath)

            Dim fileByte() As Byte = New Byte(infoFile.Length) {}

            fileByte = New BinaryReader(FileToByte).ReadBytes(CType(infoFile.Length, Integer))

            FileToByte.Close()

            Return fileByte

        Catch ex As Exception
            Utils.MostraMessageBox("Anexos", "Erro ao guardar ficheiro.")
            Return Nothing
        Finally
            FileToByte = Nothing
            infoFile = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Does nothing when no row is selected. Otherwise removal waits for a Yes answer.
    ''' </summary>
    Private Sub btApagarRegisto_Click(sender As Object, e As EventArgs) Handles btApagarRegisto.Click

        If Me.DGAnexos.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim Msg As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Apagar Registo",
            .ConteudoMensagem = "Apagar registo selecionado?"
        }

        AddHandler Msg.BotaoSimClicked, AddressOf ApagaAnexo
        Msg.ShowDialog()

    End Sub

    ''' <summary>
    ''' Removes the DTO held in the current row's Tag from the list, then rebuilds the grid from it.
    ''' </summary>
    Private Sub ApagaAnexo()

        Dim dtoAnexo As DTOAnexoFalta = CType(Me.DGAnexos.CurrentRow.Tag, DTOAnexoFalta)

        Me._dtoAnexos.Remove(dtoAnexo)

        Me.FillAnexos()

    End Sub

    Private Sub DGAnexos_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)


    End Sub

    ''' <summary>
    ''' Ignores empty grids and header clicks (RowIndex -1). Only a double-click in the name column
    ''' downloads the file.
    ''' </summary>
    Private Sub DGAnexos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

        If Me.DGAnexos.Rows.Count = 0 Then Exit Sub

        If e.RowIndex = -1 Then Exit Sub

        If e.ColumnIndex <> Me.dgtNomeAnexo.Index Then Exit Sub

        Dim dtoAnexo As DTOAnexoFalta = CType(Me.DGAnexos.Rows(e.RowIndex).Tag, DTOAnexoFalta)

        Me.LeDocumento(dtoAnexo)

    End Sub

    ''' <summary>
    ''' Sends the stored bytes to the browser under the attachment's name, with the content type
    ''' chosen automatically.
    ''' </summary>
    Private Sub LeDocumento(ByVal dtoAnexo As DTOAnexoFalta)

        Me.Cursor = Cursors.WaitCursor

        Dim Ficheiro As Byte() = dtoAnexo._Anexo
        Dim NomeF As String = dtoAnexo._NomeAnexo

        Me.SendFile(Ficheiro, NomeF, DownloadContentType.Automatic)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btNovoRegisto_Click(sender As Object, e As EventArgs) Handles btNovoRegisto.Click
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Public Event PedidoTratado()

    ''' <summary>
    ''' Only clicks in the view column of a real row open the request in a consultation dialog.
    ''' </summary>
    Private Sub DGSubmissoes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGSubmissoes.CellClick

        If e.RowIndex < 0 OrElse DGSubmissoes.CurrentRow Is Nothing Then Exit Sub

        If e.ColumnIndex = Me.dgtImagemVerPedido.Index Then
            Dim dtoAtualizacaoDados As AtualizacaoDadosService.DtoAtualizacaoDados = DirectCast(DGSubmissoes.Rows(e.RowIndex).Tag, AtualizacaoDadosService.DtoAtualizacaoDados)

            Dim JConsulta As New JConsultaAtualizacaoDados

            ' The sixth argument is True when the user changes their own data, the data was
            ' already applied, or a refusal reason exists. The seventh is True only for a
            ' non-blank reason: a reason of "   " trims to "" and counts as none.
            JConsulta.PopulateForm(
                    dtoAtualizacaoDados._PKAtualizacaoDados,
                    Me._IdFuncionario,
                    Me._Docente,
                    dtoAtualizacaoDados._Observacoes,
                    dtoAtualizacaoDados._DataSubmissao,
                    _AlteracaoPeloProprio OrElse dtoAtualizacaoDados._DadosForamAtualizados OrElse Trim(dtoAtualizacaoDados._MotivoRecusouPedido) <> "",
                    Trim(dtoAtualizacaoDados._MotivoRecusouPedido) <> "",
                    dtoAtualizacaoDados._MotivoRecusouPedido
            )

            ' Accepted or refused, the record is read again (the host's PedidoTratado).
            AddHandler JConsulta.ctrAtualizacaoDados1.GravouDados, Sub(Aceite) RaiseEvent PedidoTratado()
            JConsulta.ShowDialog()

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' If a criminal-record attachment is already stored (FK above 0), the user must confirm before
    ''' picking a replacement. Otherwise the dialog opens at once.
    ''' </summary>
    Private Sub btVerAnexo_Click(sender As Object, e As EventArgs) Handles btVerAnexo.Click

        If Me._dtoAtiv._FKAnexoRegistoCriminal > 0 Then

            MyMsg.YN("Já existe um anexo do registo criminal (clique em 'Ver anexo')." & vbCrLf & vbCrLf & " - Pretende mesmo enviar um novo anexo ?",
                     Sub()
                         Me.InsereAnexoRegCrim()
                     End Sub
            )

        Else
            Me.InsereAnexoRegCrim()
        End If

    End Sub

    Private Sub InsereAnexoRegCrim()
        Me.OpenFileDialog2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checks run in order: a 5 MB limit, a selected file, and a non-empty file. Only then is the
    ''' file loaded. Any exception along the way ends in one generic warning.
    ''' </summary>
    Private Sub OpenFileDialog2_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog2.FileOk

        Try

            Dim ofd As OpenFileDialog = CType(sender, OpenFileDialog)

            Dim NomeDocumentoCaminho As String = ofd.FileName

            Dim NomeDocumentoSemCaminho As String = Path.GetFileName(CType(ofd.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(5, ofd.Files(0).ContentLength) Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 5MB")
                Exit Sub
            End If

            If NomeDocumentoCaminho = "" OrElse NomeDocumentoSemCaminho = "" Then
                MyMsg.W("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If

            Dim FichRE As New IO.FileInfo(NomeDocumentoCaminho)

            If FichRE.Length = 0 Then
                MyMsg.W("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If

            ' The plain file name is passed both as the name and as the description.
            SaveFileToDTO(0, NomeDocumentoCaminho, NomeDocumentoSemCaminho, NomeDocumentoSemCaminho)

        Catch ex As Exception
            MyMsg.W("Erro ao anexar o documento.")
        End Try

    End Sub

    ''' <summary>
    ''' Replaces _dtoAnexoRegCrim, so only the latest selected file is pending. The label turns
    ''' green with "Com Anexo" to show one is attached. Unlike TransformaFicheiroEmByte, the Finally
    ''' block restores the cursor on every path.
    ''' </summary>
    Private Sub SaveFileToDTO(IDDocumento As Integer, strFilePath As String, NomeF As String, Descricao As String)

        Me.Cursor = Cursors.WaitCursor

        Dim FileToByte As FileStream
        Dim infoFile As FileInfo
        Dim Ficheiro() As Byte

        Try
            FileToByte = New FileStream(strFilePath, FileMode.Open, FileAccess.Read)

            infoFile = New FileInfo(strFilePath)

            Ficheiro = New Byte(infoFile.Length) {}

            Ficheiro = New BinaryReader(FileToByte).ReadBytes(CType(infoFile.Length, Integer))

            FileToByte.Close()

            _dtoAnexoRegCrim = New DTOAnexoFalta(0, NomeF, NomeF, Ficheiro)

            Me.lblAnexo.ForeColor = Drawing.Color.Green
            Me.lblAnexo.Text = "Com Anexo "

        Catch ex As Exception
            MyMsg.W("Erro ao guardar o documento.")
        Finally
            FileToByte = Nothing
            infoFile = Nothing
            Ficheiro = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Downloads the attachment already stored for this record, looked up by its foreign key. An
    ''' Item1 of 0 means nothing was found. Item2 and Item3 supply the file name and bytes given to
    ''' SendFile.
    ''' </summary>
    Private Sub lblAnexo_Click(sender As Object, e As EventArgs) Handles lblAnexo.Click

        If _dtoAtiv IsNot Nothing AndAlso _dtoAtiv._FKAnexoRegistoCriminal > 0 Then
            Dim resultado As Tuple(Of Integer, String, Byte()) = sImagens.GetAnexoPessoalRegistoCriminal(_dtoAtiv._FKAnexoRegistoCriminal)
            If resultado.Item1 = 0 Then MyMsg.W("Não existe anexo") : Exit Sub
            Me.SendFile(resultado.Item3, resultado.Item2, DownloadContentType.Automatic)
        End If

    End Sub


End Class
