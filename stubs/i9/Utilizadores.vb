' Stand-in for the shared users library's password dialog (i9.Utilizadores.UI.JAlterarPassword), over the configured Membership provider.
Imports System.Web.Security
Imports System.Windows.Forms

Namespace Global.i9.Utilizadores.UI

    Public Class JAlterarPassword
        Inherits Gizmox.WebGUI.Forms.Form

        Private ReadOnly lblUtilizador As New Gizmox.WebGUI.Forms.Label With {.Dock = DockStyle.Top, .Height = 24}
        Private ReadOnly txtPassword As New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtPassword", .UseSystemPasswordChar = True, .Dock = DockStyle.Top}
        Private ReadOnly txtConfirmar As New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtConfirmar", .UseSystemPasswordChar = True, .Dock = DockStyle.Top}
        Private ReadOnly lblErro As New Gizmox.WebGUI.Forms.Label With {.Dock = DockStyle.Top, .Height = 36, .ForeColor = Drawing.Color.Red}
        Private ReadOnly btnGravar As New Gizmox.WebGUI.Forms.Button With {.Name = "btnGravar", .Text = "Gravar", .Dock = DockStyle.Bottom}
        Private _user As MembershipUser
        Private _confirmAction As Action(Of String)
        Private _performSave As Boolean

        Public Sub New()
            Text = "Alterar palavra-passe"
            Width = 320
            Height = 200
            Controls.AddRange(New Control() {lblErro, txtConfirmar, txtPassword, lblUtilizador, btnGravar})
            AddHandler btnGravar.Click, Sub(s, e) Gravar(txtPassword.Text, txtConfirmar.Text)
        End Sub

        Public Sub PopulateForm(programa As String, login As String, user As MembershipUser, confirmAction As Action(Of String), performSave As Boolean)
            lblUtilizador.Text = login
            _user = user
            _confirmAction = confirmAction
            _performSave = performSave
        End Sub

        ''' <summary>
        ''' Takes the new password when both boxes agree and it meets the provider's rules: saves it
        ''' when asked to, then hands it to the caller's action. Returns the refusal, or "".
        ''' </summary>
        Public Function Gravar(password As String, confirmacao As String) As String
            Dim erro As String = ""
            Dim prov = Membership.Provider
            If String.IsNullOrEmpty(password) Then
                erro = "Indique a nova palavra-passe."
            ElseIf password <> confirmacao Then
                erro = "As palavras-passe não coincidem."
            ElseIf prov IsNot Nothing AndAlso password.Length < prov.MinRequiredPasswordLength Then
                erro = "A palavra-passe deve ter pelo menos " & prov.MinRequiredPasswordLength & " caracteres."
            ElseIf _performSave AndAlso _user IsNot Nothing Then
                Dim temporaria As String = _user.ResetPassword()
                If Not _user.ChangePassword(temporaria, password) Then erro = "A palavra-passe não foi alterada."
            End If
            lblErro.Text = erro
            If erro <> "" Then Return erro
            _confirmAction?.Invoke(password)
            DialogResult = DialogResult.OK
            Close()
            Return ""
        End Function
    End Class

End Namespace
