Imports Nancy.Security
Imports Nancy

Namespace WebAPI
Public Class DashboardUserIdentity
    Implements IUserIdentity
    ''' <summary>
    ''' Read once when the type is initialised; a missing setting leaves Nothing, and since VB
    ''' compares Nothing as an empty string, every non-empty key then fails.
    ''' </summary>
    Private Shared ReadOnly apiKeyConst As String = System.Configuration.ConfigurationManager.AppSettings("ApiKeyDashboard")
    Public IsAuth As Boolean

    ''' <summary>
    ''' Returns a new empty list on each call, so dashboard identities carry no claims.
    ''' </summary>
    Public ReadOnly Property Claims As IEnumerable(Of String) Implements IUserIdentity.Claims
        Get
            Return New List(Of String)
        End Get
    End Property

    Public ReadOnly Property UserName As String Implements IUserIdentity.UserName
        Get
            Return "Dashboard"
        End Get
    End Property

    ''' <summary>
    ''' Empty keys are rejected first; only an exact, case-sensitive match with the configured key
    ''' produces an identity.
    ''' </summary>
    Friend Shared Function ValidateAuthHeader(ByVal apikey As String) As IUserIdentity
        If String.IsNullOrEmpty(apikey) Then Return Nothing
        If apikey <> apiKeyConst Then Return Nothing

        Return New DashboardUserIdentity() With {.IsAuth = True}

    End Function
End Class
End Namespace
