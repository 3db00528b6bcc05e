' Represents a caller for Nancy's security pipeline, created only through ValidateAuthHeader from
' a raw authorization header. ValidateAuthInovarCCReader.GetLogin resolves the header, and its
' login, password and authorization flag are copied into private fields exposed read-only.
Imports Nancy.Security

Namespace WebAPI
Public Class CCReaderUserIdentity
    Implements IUserIdentity

#Region "Attributes"
    Private _UserName As String
    Private _Password As String
    Private _IsValid As Boolean
    Private _Claims As IEnumerable(Of String)
#End Region
#Region "Properties"

    Public ReadOnly Property Password As String
        Get
            Return _Password
        End Get
    End Property

    Public ReadOnly Property UserName As String Implements IUserIdentity.UserName
        Get
            Return _UserName
        End Get
    End Property

    Public ReadOnly Property IsValid() As Boolean
        Get
            Return _IsValid
        End Get
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns Nothing for a null or empty header or when GetLogin finds no login. Otherwise the
    ''' returned identity may still have IsValid False, so callers must check IsValid before
    ''' granting access.
    ''' </summary>
    Friend Shared Function ValidateAuthHeader(ByVal authHeader As String) As IUserIdentity

        If String.IsNullOrEmpty(authHeader) Then
            Return Nothing
        End If

        Dim currentUser = ValidateAuthInovarCCReader.GetLogin(authHeader)


        If currentUser Is Nothing Then
            Return Nothing
        End If

        Return New CCReaderUserIdentity With {._UserName = currentUser.Login, ._IsValid = currentUser.IsAuth, ._Password = currentUser.Pass}
    End Function
#End Region

#Region "Implementation IUserIdentity"

    Public ReadOnly Property Claims As IEnumerable(Of String) Implements IUserIdentity.Claims
        Get
            Return _Claims
        End Get
    End Property

#End Region
End Class
End Namespace
