Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web

''' <summary>
''' Gates a file-generation option behind an unlock password and raises SenhaAceite once the right
''' one is entered. PopulateForm clears the password box and fills the notice with dirty-tracking
''' warnings switched off, then turns them back on, so its own changes are not counted as edits. On
''' confirm the typed text must equal the MD5 of a token built from the current date, so the
''' expected password changes from day to day.
''' </summary>
Public Class JSenhaGerarFicheiro
    Inherits FormBase

    Private dirtyWarning As New WarningOnDirty

#Region "Eventos"

    Public Event SenhaAceite()

#End Region

#Region "Metodos"

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        txtSenha.Text = ""

        Dim s = "A partir de junho de 2023 o ficheiro para o banco passou a ser enviado para o IGEFE, sendo esta entidade a responsável pelo seu respetivo tratamento."
        s &= vbNewLine & "Por esse motivo deixou de estar disponivel esta opção."
        s &= vbNewLine & vbNewLine & "Se pretender gerar este ficheiro terá que solicitar a senha, ao apoio técnico da Exemplo Soluções, para que possa desbloquear esta funcionalidade."
        lblInfo.Text = s

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Botoes"

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Dim Dt As Date
        Dt = System.DateTime.Now()
        Dim SenhaToken As String
        ' The short date follows the current culture's format.
        SenhaToken = Dt.ToShortDateString & "<SENHA_SUFIXO>"
        Dim UService As New InovarServices.GLOBAL_.UtilService
        ' Blank input is rejected before hashing; the comparison below uses the untrimmed text, so
        ' padded input still fails.
        If Trim(txtSenha.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Senha inválida")
            Me.txtSenha.Focus()
            Exit Sub
        End If
        If UService.ToMD5(SenhaToken) = txtSenha.Text Then
        Else
            Utils.MostraMessageBox("Validação", "Senha inválida")
            Me.txtSenha.Focus()
            Exit Sub
        End If
        Me.Close()
        Me.Dispose()
        RaiseEvent SenhaAceite()
    End Sub

#End Region

#Region "Eventos"

    Private Sub JSenhaGerarFicheiro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dirtyWarning.SetWarningControl(Me.BtGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

#End Region

End Class
