Namespace WebAPI

    ''' <summary>
    ''' The card reader application's sign-in to the API: its "Authorization: Basic base64(login:password)"
    ''' header is checked by the program's Membership provider, as the sign-in form checks a user.
    ''' </summary>
    Public Class ValidateAuthInovarCCReader
        Public Property Login As String
        Public Property Pass As String
        Public Property IsAuth As Boolean

        ''' <summary>Nothing when the header is not Basic base64 text of "login:password".</summary>
        Public Shared Function GetLogin(authHeader As String) As ValidateAuthInovarCCReader
            Dim texto As String
            Try
                texto = Text.Encoding.GetEncoding("iso-8859-1").GetString(Convert.FromBase64String(authHeader.Replace("Basic ", "").Trim()))
            Catch ex As FormatException
                Return Nothing
            End Try
            Dim i = texto.IndexOf(":"c)
            If i <= 0 Then Return Nothing
            Dim login = texto.Substring(0, i), pass = texto.Substring(i + 1)
            Return New ValidateAuthInovarCCReader With {.Login = login, .Pass = pass, .IsAuth = Web.Security.Membership.ValidateUser(login, pass)}
        End Function
    End Class

End Namespace
