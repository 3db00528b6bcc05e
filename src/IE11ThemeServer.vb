' Routes requests through the base router but sends any request of unknown type to a preload
' gateway that also accepts IE11 user agents. The preload gateway asks the base browser check
' first. It reads the user agent only when that check rejects the browser.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Themes
Imports Gizmox.WebGUI.Server
Imports Gizmox.WebGUI.Hosting
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common

''' <summary>
''' Router class.
''' </summary>
Public Class RouterWithIE11
    Inherits Router

    Protected Overrides Function GetHttpHandler(ByVal hostContext As Gizmox.WebGUI.Hosting.HostContext, ByVal context As Gizmox.WebGUI.Server.Context) As Gizmox.WebGUI.Hosting.HostHttpHandler

        Dim oReturn As HostHttpHandler = Nothing
        Dim objRequestType As Gizmox.WebGUI.Common.Interfaces.RequestType = context.Request.Type
        ' The base handler is built for every request. For an Unknown request its result is then
        ' replaced by the preload gateway.
        oReturn = MyBase.GetHttpHandler(hostContext, context)
        If objRequestType = Gizmox.WebGUI.Common.Interfaces.RequestType.Unknown Then
            oReturn = New IE11Preload(context)
        End If
        Return oReturn
    End Function

End Class

''' <summary>
'''  Preload gateway Class
''' </summary>
Public Class IE11Preload
    Inherits Preload

#Region "2008 R2 Support"
    Public Sub New(objContext As Gizmox.WebGUI.Server.Context)
        MyBase.New(objContext)
    End Sub

#End Region
    Protected Overrides Function GetBrowserFileName() As String
        Return MyBase.GetBrowserFileName()
    End Function

    ''' <summary>
    ''' The user agent is consulted only as a fallback when the base check rejects the browser.
    ''' </summary>
    Protected Overrides Function IsSupportedBrowser(hostContext As Gizmox.WebGUI.Hosting.HostContext) As Boolean
        Dim blnReturn = False
        blnReturn = MyBase.IsSupportedBrowser(hostContext)
        If blnReturn Then
            Return True
        Else
            ' Check specifically for 11
            Dim strUserAgent = hostContext.Request.UserAgent
            ' A missing or empty user agent keeps the base result, which is False on this path.
            If String.IsNullOrEmpty(strUserAgent) Then
                Return blnReturn
            End If
            ' Both substrings must appear, matched case-sensitively. A user agent with "Windows NT
            ' 10.0" and "rv:11.0" passes, while one with "rv:11.0" but no "Windows NT" does not.
            Dim blnIsIE11 = strUserAgent.Contains("Windows NT") AndAlso strUserAgent.Contains("rv:11.0")
            blnReturn = blnReturn Or blnIsIE11
        End If
        Return blnReturn
    End Function
End Class
