Imports Nancy.Security

Namespace WebAPI
''' <summary>
''' Nancy identity whose user name is a consumer key; the two factory methods are the only places
''' its private fields are set.
''' </summary>
Public Class ConsumerIdentity
    Implements IUserIdentity

    Private _ConsumerKey As String
    Private _Claims As IEnumerable(Of String)

    Public ReadOnly Property UserName As String Implements IUserIdentity.UserName
        Get
            Return _ConsumerKey
        End Get
    End Property

    ''' <summary>
    ''' Nothing when built through ValidateAuthHeader, which sets no claims.
    ''' </summary>
    Public ReadOnly Property Claims As IEnumerable(Of String) Implements IUserIdentity.Claims
        Get
            Return _Claims
        End Get
    End Property

    ''' <summary>
    ''' Accepts any non-empty header verbatim as the consumer key, without checking it against
    ''' anything.
    ''' </summary>
    Friend Shared Function ValidateAuthHeader(ByVal authHeader As String) As IUserIdentity
        If String.IsNullOrEmpty(authHeader) Then Return Nothing
        Return New ConsumerIdentity() With {._ConsumerKey = authHeader}
    End Function

    ''' <summary>
    ''' Builds the identity from a key and claims supplied by the caller; neither value is checked
    ''' here.
    ''' </summary>
    Friend Shared Function GetIUserIdentity(ByVal consumerApiKey As String, _lClaims As IEnumerable(Of String)) As IUserIdentity
        Return New ConsumerIdentity() With {._ConsumerKey = consumerApiKey, ._Claims = _lClaims}
    End Function
End Class
End Namespace
