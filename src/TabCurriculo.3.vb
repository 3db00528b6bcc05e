Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports i9.Blazor.Gizmox

Partial Public Class TabCurriculo
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

#Region "Variaveis Locais"



    'DTO Principal

#End Region


    Private Sub btApagarAnexo_Click(sender As Object, e As System.EventArgs) Handles btApagarAnexo.Click

        If _dtoAtiv IsNot Nothing Then
            If _dtoAtiv._FKAnexoRegistoCriminal <> 0 Then
                Dim MyFF As New MyYesOrNoMessageBox With {
                    .TituloMensagem = "Anexo",
                    .ConteudoMensagem = "Apagar o Anexo?"
                }
                ' Deletion runs only from the Yes handler, never directly from the click.
                AddHandler MyFF.BotaoSimClicked, AddressOf ApagaDocumento
                MyFF.ShowDialog()
            End If
        End If
    End Sub

    Private Sub btVerAnexo_Click(sender As Object, e As System.EventArgs) Handles btVerAnexo.Click

        If _dtoAtiv IsNot Nothing AndAlso _dtoAtiv._FKAnexoRegistoCriminal > 0 Then
            Dim TPLRet As Tuple(Of Integer, String, Byte()) = sImagens.GetAnexoPessoalRegistoCriminal(_dtoAtiv._FKAnexoRegistoCriminal)

            ' Item1 = 0 means the service found no attachment for that ID.
            If TPLRet.Item1 = 0 Then
                MyMsg.W("Não existe anexo")
            Else
                SaveRGPD()
                SendFile(TPLRet.Item3, TPLRet.Item2, InovarMais.Core.Shared.DownloadContentType.Attachment)
            End If
        Else
            ' With no attachment loaded, the view button opens the file dialog instead, so the
            ' same button both downloads and uploads.
            OpenFileDialog1.ShowDialog()
        End If


    End Sub

    Private Sub ApagaDocumento()

        Me.Cursor = Cursors.WaitCursor

        sImagens.DeleteAnexoRegistoCriminal(_dtoAtiv._FKAnexoRegistoCriminal, FKPessoal, UserHelper.LogUtilizadorIP)

        ' Resetting to 0 makes the delete button do nothing and turns the view button back into
        ' upload.
        _dtoAtiv._FKAnexoRegistoCriminal = 0
        lblAnexo.ForeColor = btApagarAnexo.ForeColor
        lblAnexo.Text = "Sem Anexo "
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SaveFileToDTO(IDDocumento As Integer, strFilePath As String, NomeF As String, Descricao As String)

        Me.Cursor = Cursors.WaitCursor
        Dim MyFicheiro As System.IO.FileStream
        Dim MyFicheiroInfo As System.IO.FileInfo
        Dim MyArrayDeFicheiro As Byte()
        Try
            MyFicheiro = New System.IO.FileStream(strFilePath, IO.FileMode.Open, IO.FileAccess.Read)
            MyFicheiroInfo = New System.IO.FileInfo(strFilePath)
            MyArrayDeFicheiro = New Byte((MyFicheiroInfo.Length)) {}

            Dim br As New System.IO.BinaryReader(MyFicheiro)
            Dim rBytes As Byte() = br.ReadBytes(MyFicheiroInfo.Length)
            MyFicheiro.Close()

            Dim IDNovo As Integer = sImagens.SaveAnexoPessoalRegistoCriminal(_dtoAtiv._FKAnexoRegistoCriminal, FKPessoal, NomeF, rBytes, UserHelper.LogUtilizadorIP)
            ' Keep the ID returned by the service so that later view, delete and save calls refer
            ' to this attachment.
            _dtoAtiv._FKAnexoRegistoCriminal = IDNovo
            lblAnexo.ForeColor = Drawing.Color.Green
            lblAnexo.Text = "Com Anexo "
        Catch ex As Exception
            MyMsg.W("Erro ao guardar o documento.")
        Finally
            MyFicheiro = Nothing
            MyFicheiroInfo = Nothing
            MyArrayDeFicheiro = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try
            Dim MyDlg As OpenFileDialog = CType(sender, OpenFileDialog)

            Dim strFilePath As String = MyDlg.FileName
            Dim strFileNome As String = System.IO.Path.GetFileName(CType(CObj(MyDlg.Files.Item(0)), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

            ' The size limit uses the posted length and rejects anything over 5 MB before the file
            ' is read.
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(5, MyDlg.Files.Item(0).ContentLength) = True Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 5MB")
                Exit Sub
            End If

            If strFilePath = "" Or strFileNome = "" Then
                MyMsg.W("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If
            'Verificar se é vazio
            Dim fi As IO.FileInfo

            fi = New System.IO.FileInfo(strFilePath)

            ' Empty files are rejected, so a stored attachment always has content.
            If (fi.Length = 0) Then
                MyMsg.W("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If
            SaveFileToDTO(0, strFilePath, strFileNome, strFileNome)

        Catch ex As Exception

        End Try

    End Sub

    Private Function CheckBloqueioIGEFE(Indice As String) As Boolean
        ' Without a loaded validation nothing is blocked.
        If _dtoIGEFE Is Nothing Then
            Return False
        Else
            Dim iEsc As Integer = New TabelasGeraisService().MapIndicesEscalao_AvalDesemp(Indice, 0)
            If iEsc > 0 Then
                ' A grade below the current validated grade counts as blocked, e.g. mapped grade 3
                ' against current 5 gives True. A mapped value of 0 means the index has no grade
                ' and never blocks. Falling through returns False.
                If iEsc < _EscalaoAtualIGEFE Then   Return True
            End If
        End If

    End Function

    Private Function CheckBloqueioIGEFE_V2(Escalao As String) As Boolean
        If _dtoIGEFE Is Nothing Then
            Return False
        ElseIf Not IsNumeric(Escalao) Then
            Return False
        Else
            Dim iEsc As Integer = CInt(Escalao)
            If iEsc > 0 Then
                ' Same rule as CheckBloqueioIGEFE, but the grade is given directly. Non-numeric or
                ' zero grades are never blocked.
                If iEsc < _EscalaoAtualIGEFE Then   Return True
            End If
        End If

    End Function


    Public Delegate Sub ColocaBotaoGravarVermelhoEventHandler()

End Class
