Imports InovarMais.Core.Extensions
Imports System.Text

''' <summary>
''' Returns Nothing for input that NullOrEmpty flags; otherwise decodes the header and keeps only
''' the text before the first colon as the API key, leaving Claims unset.
''' </summary>
Public Class ApiKeyAuthHelper
    Public Shared Function GetBasic(authorization As String) As ApiKeyAuth
        If authorization.NullOrEmpty Then
            Return Nothing
        End If

        Dim encoding = System.Text.Encoding.GetEncoding("iso-8859-1")
        ' Replace drops every occurrence of "Basic ", not only a leading one, before the remainder
        ' is read as Base64.
        Dim key = authorization.Replace("Basic ", "")

        Dim roleNames = encoding.GetString(Convert.FromBase64String(key))
        Dim lKeys = roleNames.Split(":"c)

        If lKeys.Length < 1 Then
            Return Nothing
        End If

        ' For decoded "key123:extra" this yields ApiKey "key123"; with no colon the whole decoded
        ' string becomes the key.
        Dim ApiKey = lKeys.First

        Return New ApiKeyAuth With {
            .ApiKey = ApiKey
        }
    End Function

    Public Class ApiKeyAuth
        Public Property ApiKey As String
        Public Property Claims As List(Of String)
    End Class

End Class
