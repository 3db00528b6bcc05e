' Handles a postback that carries a reCAPTCHA token. If the token is present, it queues a client
' startup script and publishes a response built from the session id, the token and the client
' address on a bus. An empty token does nothing.
Imports System.Web
Imports InovarMais.Core.Bus
Imports InovarMais.Recaptcha.Validation

Namespace Recaptcha
Public Class AspxPage
    Inherits System.Web.UI.Page

    Protected SiteKey As String = SimpleValidationManager.C.SiteKey

    Protected Sub btnGo_Click(sender As Object, e As EventArgs)
        Dim captchaResponse = Request.Form("g-Recaptcha-Response")

        If Not String.IsNullOrEmpty(captchaResponse) Then
            ClientScript.RegisterStartupScript(Me.GetType(), "Load", "RaiseEvents();", True)

            Dim validRequest = New RecaptchaResponse(Session.SessionID, captchaResponse, Request.UserHostAddress)
            WeakReferenceBus.Instance().Publish(validRequest)
        End If
    End Sub
End Class
End Namespace
