Imports System.Text
Imports InovarMais.Core.Extensions

Public Class BasicAuthHelper
    ''' <summary>
    ''' Decodes a Basic authorization header into a login and password, returning Nothing when the
    ''' header is empty, is not Base64 or has no colon.
    ''' </summary>
    Public Shared Function GetBasic(authorization As String) As BasicAuth
        If authorization.NullOrEmpty Then
            Return Nothing
        End If

        Dim encoding = System.Text.Encoding.GetEncoding("iso-8859-1")
        Dim key = authorization.Replace("Basic ", "")

        Dim roleNames As String
        ' Malformed Base64 is turned into a Nothing result instead of an exception.
        Try
            roleNames = encoding.GetString(Convert.FromBase64String(key))
        Catch ex As System.FormatException
            Return Nothing
        End Try
        ' The limit of 2 splits only at the first colon, so "user:pa:ss" gives Login "user" and
        ' Password "pa:ss".
        Dim lKeys = roleNames.Split(New Char() {":"c}, 2)

        ' Decoded text with no colon yields a single element and is rejected.
        If lKeys.Length < 2 Then
            Return Nothing
        End If

        Dim Login = lKeys.First
        Dim Password = lKeys.Last

        ' DecodedToken keeps the whole decoded "login:password" string.
        Return New BasicAuth With {
            .Login = Login,
            .Password = Password,
            .DecodedToken = roleNames
        }
    End Function

    Public Class BasicAuth
        Public Property Login As String
        Public Property Password As String
        Public Property DecodedToken As String
    End Class
End Class
