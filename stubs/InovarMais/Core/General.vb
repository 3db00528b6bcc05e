' Stand-in for the shared core library's web helpers (InovarMais.Core.Web.Extensions.UI.General).
Imports System.Net
Imports System.Net.Sockets

Namespace Global.InovarMais.Core.Web.Extensions.UI
    Public Class General
        ''' <summary>The caller's address: the web request's when there is one (its forwarded-for header first), else this machine's own.</summary>
        Public Shared Function GetCallerIP(context As Object) As String
            Dim request As System.Web.HttpRequest = Nothing
            Try
                If System.Web.HttpContext.Current IsNot Nothing Then request = System.Web.HttpContext.Current.Request
            Catch ex As System.Web.HttpException
            End Try
            If request IsNot Nothing Then
                Dim forwarded As String = Nothing
                Dim address As String = Nothing
                Try
                    forwarded = request.ServerVariables("HTTP_X_FORWARDED_FOR")
                    address = request.UserHostAddress
                Catch ex As Exception When TypeOf ex Is NullReferenceException OrElse TypeOf ex Is PlatformNotSupportedException OrElse TypeOf ex Is System.Web.HttpException
                End Try
                If Not String.IsNullOrEmpty(forwarded) Then Return forwarded.Split(","c)(0).Trim()
                If Not String.IsNullOrEmpty(address) Then Return address
            End If
            Dim local = Dns.GetHostAddresses(Dns.GetHostName()).FirstOrDefault(Function(a) a.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(a))
            Return If(local, IPAddress.Loopback).ToString()
        End Function
    End Class
End Namespace
