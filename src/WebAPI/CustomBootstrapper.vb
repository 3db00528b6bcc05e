Imports Nancy
Imports Nancy.Authentication.Stateless
Imports Nancy.Security

Namespace WebAPI

    ''' <summary>
    ''' The program's web API: Nancy finds its modules in this assembly; a request's identity comes
    ''' from its "Authorization: Basic base64(key)" header, checked against the API-key identities.
    ''' </summary>
    Public Class CustomBootstrapper
        Inherits DefaultNancyBootstrapper

        Protected Overrides Sub ApplicationStartup(pipelines As IPipelines)
            StatelessAuthentication.Enable(pipelines, New StatelessAuthenticationConfiguration(AddressOf GetIdentity))
        End Sub

        Private Shared Function GetIdentity(ctx As NancyContext) As IUserIdentity
            Dim header = ctx.Request.Headers.Authorization
            If String.IsNullOrEmpty(header) Then Return Nothing
            Dim apiKey As String
            Try
                apiKey = ApiKeyAuthHelper.GetBasic(header).ApiKey
            Catch ex As FormatException
                Return Nothing
            End Try
            Return If(NotificacoesUserIdentity.ValidateAuthHeader(apiKey),
                   If(FaltasRegistarUserIdentity.ValidateAuthHeader(apiKey),
                   If(FaltasDespacharUserIdentity.ValidateAuthHeader(apiKey), DashboardUserIdentity.ValidateAuthHeader(apiKey))))
        End Function

        ''' <summary>The Base64 text of the request's "Authorization: Basic ..." header, as sent ("" when there is none).</summary>
        Public Shared Function GetBase64ApiKey(ctx As NancyContext) As String
            Return ctx.Request.Headers.Authorization.Replace("Basic ", "").Trim()
        End Function
    End Class

End Namespace
