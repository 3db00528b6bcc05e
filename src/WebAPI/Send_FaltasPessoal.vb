Imports System.Net
Imports System.Configuration

Namespace WebAPI

    ''' <summary>
    ''' Client of the SIGA (eduBOX) absences service over REST. Its address is the setting
    ''' SIGA_UrlBase (a stand-in on 127.0.0.1 in tests and trials).
    ''' </summary>
    Partial Public Class Send_FaltasPessoal

        ''' <summary>(True, the service's base address, "") or (False, "", the reason) when the settings name none; the school's MISI code is appended as its path.</summary>
        Public Function GetBaseURL(codigoEscolaMISI As String) As Tuple(Of Boolean, String, String)
            Dim url = Trim(If(ConfigurationManager.AppSettings("SIGA_UrlBase"), ""))
            If url = "" Then Return Tuple.Create(False, "", "O endereço do serviço SIGA não está indicado nas configurações do programa (SIGA_UrlBase).")
            Return Tuple.Create(True, url.TrimEnd("/"c) & "/" & Trim(codigoEscolaMISI), "")
        End Function

        ''' <summary>Signs in at url/token with the login and password: ("", token) when accepted, (the error, "") otherwise.</summary>
        Public Function SetToken(url As String, login As String, passw As String) As Tuple(Of String, String)
            Try
                Using wc As New WebClient()
                    wc.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                    Dim corpo = "username=" & Uri.EscapeDataString(login) & "&password=" & Uri.EscapeDataString(passw) & "&grant_type=password"
                    Dim resposta = wc.UploadString(url.TrimEnd("/"c) & "/token", corpo)
                    Dim m = Text.RegularExpressions.Regex.Match(resposta, """access_token""\s*:\s*""([^""]+)""")
                    If Not m.Success Then Return Tuple.Create("Resposta sem token: " & resposta, "")
                    Token = m.Groups(1).Value
                    Return Tuple.Create("", Token)
                End Using
            Catch ex As WebException
                Return Tuple.Create(ex.Message, "")
            End Try
        End Function

    End Class

End Namespace
