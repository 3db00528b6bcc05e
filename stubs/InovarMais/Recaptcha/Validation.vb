' Stand-in for the shared core library's reCAPTCHA check (InovarMais.Recaptcha.Validation): Google's service can't be reached, so the page's own box gives the token, and the site key comes from the settings.
Namespace Global.InovarMais.Recaptcha.Validation

    ''' <summary>The check's settings for the pages that show it.</summary>
    Public Class SimpleValidationManager
        Public Shared ReadOnly Property C As New SimpleValidationManager

        Public ReadOnly Property SiteKey As String = System.Configuration.ConfigurationManager.AppSettings("RecaptchaSiteKey")
    End Class

    ''' <summary>A token the user's check gave, with the session and address it came from; published on the bus.</summary>
    Public Class RecaptchaResponse
        Public ReadOnly Property SessionId As String
        Public ReadOnly Property Token As String
        Public ReadOnly Property IP As String

        Public Sub New(sessionId As String, token As String, ip As String)
            Me.SessionId = sessionId : Me.Token = token : Me.IP = ip
        End Sub
    End Class
End Namespace
