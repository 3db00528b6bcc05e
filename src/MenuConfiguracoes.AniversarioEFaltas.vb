' Handles the birthday-email and absence settings of the configurations menu. It uploads and
' deletes the one attachment sent with birthday emails, tests login credentials against the
' external absence service, shows or hides dependent panels, and opens related dialog forms. An
' upload goes from the dialog's FileOk event through a size check into SaveAnexoEmail, which reads
' the file into bytes and passes them to ServicoConfiguracoes. Deletion runs only after a Yes/No
' confirmation. txtAnexoEmail shows the stored attachment name and changes only after the service
' call returns.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

Partial Public Class MenuConfiguracoes
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    Private Sub OpenFileDialog2_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog2.FileOk
        Dim _nome = DirectCast(sender, OpenFileDialog).FileName
        ' Only the bare file name of the posted file is kept, with any client path removed; that
        ' name is stored and shown, while _nome is the local path that gets read.
        Dim _NomeFicheiro = System.IO.Path.GetFileName(DirectCast(DirectCast(sender, OpenFileDialog).Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

        ' Oversized files are rejected before anything is read or saved; the 1 passed here matches
        ' the 1MB limit named in the message.
        If CheckFicheiroUltrapassaTamanhoMaximo(1, DirectCast(sender, OpenFileDialog).Files(0).ContentLength) Then
            MostraMessageBox("Anexos", "O anexo não pode ter um tamanho superior a 1MB")
            Exit Sub
        End If

        If _nome <> "" And _NomeFicheiro <> "" Then

            SaveAnexoEmail(_nome, _NomeFicheiro)
        End If
    End Sub
    Private Sub SaveAnexoEmail(strFilePath As String, NomeF As String)

        Me.Cursor = Cursors.WaitCursor

        Dim fs As System.IO.FileStream
        Dim os As System.IO.FileInfo
        Dim bin() As Byte

        Try
            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)


            os = New System.IO.FileInfo(strFilePath)


            bin = New Byte(os.Length) {}


            ' The whole file is loaded into memory in one read, which the earlier size check keeps
            ' small.
            bin = New System.IO.BinaryReader(fs).ReadBytes(os.Length)


            fs.Close()


            ' The stream is closed before the bytes go to the service with the user's log IP, and
            ' the text box is updated only if this call returns without throwing.
            ServicoConfiguracoes.SaveAnexoEmail(bin, NomeF, UserHelper.LogUtilizadorIP)


            Me.txtAnexoEmail.Text = NomeF
        Catch ex As Exception
            ' A failure in opening, reading or saving ends here with one generic message, and
            ' txtAnexoEmail keeps its previous value.
            MostraMessageBox("Anexo aniversário", "Erro ao guardar o anexo.")
        Finally
            fs = Nothing
            os = Nothing
            bin = Nothing
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End Try
    End Sub
    Private Sub btApagarAnexoAniversario_Click(sender As Object, e As EventArgs) Handles btApagarAnexoAniversario.Click
        Dim _MsgBox As New MyYesOrNoMessageBox
        With _MsgBox
            .TituloMensagem = "Apagar anexo"
            .ConteudoMensagem = "Apagar anexo do email de aniversário?"
            ' ApagaAnexoEmail is wired only to the Yes button, so answering No or closing the box
            ' leaves the attachment in place.
            AddHandler _MsgBox.BotaoSimClicked, AddressOf ApagaAnexoEmail
            .ShowDialog()
        End With
    End Sub
    Private Sub ApagaAnexoEmail()
        Me.Cursor = Cursors.WaitCursor

        ServicoConfiguracoes.DeleteAnexoEmail(UserHelper.LogUtilizadorIP)

        Me.txtAnexoEmail.Text = ""
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        MostraMessageBox("Apagar anexo", "Anexo apagado com sucesso")


    End Sub
    Private Sub btEnvios_Click(sender As Object, e As EventArgs) Handles btEnvios.Click
        ' Each of these buttons builds a new form, fills it with PopulateForm and then shows it
        ' modally.
        Dim _frm = New JEmailsAniversario
        _frm.PopulateForm()
        _frm.ShowDialog()
    End Sub
    Private Sub btEduboxFaltasTest_Click(sender As Object, e As EventArgs) Handles btEduboxFaltasTest.Click
        ' Login and password must both be non-blank after trimming before any request is made; the
        ' first empty field gets focus.
        If Trim(txtEduboxFaltasLogin.Text) = "" Then
            MyMsg.W("Login inválido")
            txtEduboxFaltasLogin.Focus()
            Exit Sub
        End If

        If Trim(txtEduboxFaltasPassw.Text) = "" Then
            MyMsg.W("Password inválida")
            txtEduboxFaltasPassw.Focus()
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor

        Dim tk = New WebAPI.Send_FaltasPessoal

        ' GetBaseURL returns a success flag, the base URL and error text; on failure the cursor is
        ' reset here because the method exits before the common reset at the end.
        Dim curl = tk.GetBaseURL(UserHelper.EscolaCodigoEscolaMISI)
        Dim Url = ""
        If curl.Item1 = False Then
            Me.Cursor = Cursors.Default
            OpenPopupErrosProgressBar(curl.Item3, "ERROS")
            Exit Sub
        End If

        Url = curl.Item2
        Dim ctk As Tuple(Of String, String) = tk.SetToken(Url, txtEduboxFaltasLogin.Text, txtEduboxFaltasPassw.Text)

        ' SetToken reports problems in its first item, so a blank value means the credentials were
        ' accepted and only then is the OK message shown.
        If Trim(ctk.Item1) <> "" Then
            OpenPopupErrosProgressBar(ctk.Item1, "ERROS")
        Else
            MyMsg.W("Ligação OK.")
        End If

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub chkEduboxFaltas_CheckedChanged(sender As Object, e As EventArgs) Handles chkEduboxFaltas.CheckedChanged
        pnlEduboxFaltas.Visible = chkEduboxFaltas.Checked
    End Sub
    Private Sub btnInfoEduboxFaltas_Click(sender As Object, e As EventArgs) Handles btnInfoEduboxFaltas.Click
        ShowInfoEduboxFaltas()
    End Sub
    Private Sub chkComunFaltaGestorSupervisor_CheckedChanged(sender As Object, e As EventArgs) Handles chkComunFaltaGestorSupervisor.CheckedChanged
        pnlComunFaltaGestorSuper.Visible = chkComunFaltaGestorSupervisor.Checked

        ' Enabling communication to gestor/supervisor forces rdbtAutorizacaoPreviaNao on;
        ' unchecking leaves the radio choice as it was.
        If chkComunFaltaGestorSupervisor.Checked Then
            rdbtAutorizacaoPreviaNao.Checked = True
        End If
    End Sub
    Private Sub btUtilizDespFaltas_Click(sender As Object, e As EventArgs) Handles btUtilizDespFaltas.Click
        Dim _frm = New JUtilizadorDespachoFaltas
        _frm.PopulateForm()
        _frm.ShowDialog()
    End Sub
    Private Sub chkConfigHorasEmailAniversario_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfigHorasEmailAniversario.CheckedChanged
        cmbHoraEnvioEmailsAniversario.Visible = chkConfigHorasEmailAniversario.Checked
    End Sub
    Private Sub btPoliticas_Click(sender As Object, e As EventArgs) Handles btPoliticas.Click
        Dim _Frm = New JConfigPoliticas
        _Frm.PopulateForm()
        _Frm.ShowDialog()
    End Sub
    Private Sub btLog_Click(sender As Object, e As EventArgs) Handles btLog.Click
        Dim _Frm = New JLogAlteracoesConfig
        ' The log form is given a fixed key string before it is shown modally.
        _Frm.PopulateForm("TIPO_TAXA_IRS_RETROATIVOS")
        _Frm.ShowDialog()
    End Sub

    Public Delegate Sub GravouDadosEventHandler()
End Class
