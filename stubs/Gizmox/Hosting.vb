' Stand-in for Visual WebGUI's web hosting (Gizmox.WebGUI.Server, .Hosting, .Forms.Hosts, .Forms.Skins): the program runs on the desktop, so the
' request router, browser preload, themes and the embedded ASP.NET page box are plain shells around the local request.
Imports System.Web

Namespace Global.Gizmox.WebGUI.Hosting

    ''' <summary>The host's view of a request.</summary>
    Public Class HostContext
        Public ReadOnly Property Request As HttpRequest
            Get
                Return HttpContext.Current?.Request
            End Get
        End Property
    End Class

    ''' <summary>Answers a request.</summary>
    Public Class HostHttpHandler
    End Class

End Namespace

Namespace Global.Gizmox.WebGUI.Server

    ''' <summary>A request as the server classifies it.</summary>
    Public Class Context
        Public ReadOnly Property Request As New ContextRequest
    End Class

    Public Class ContextRequest
        Public Property Type As Common.Interfaces.RequestType = Common.Interfaces.RequestType.Unknown
    End Class

    ''' <summary>Picks the handler of a request.</summary>
    Public Class Router
        Protected Overridable Function GetHttpHandler(hostContext As Hosting.HostContext, context As Context) As Hosting.HostHttpHandler
            Return New Hosting.HostHttpHandler()
        End Function
    End Class

    ''' <summary>The first page a browser loads; on the desktop every browser is supported.</summary>
    Public Class Preload
        Inherits Hosting.HostHttpHandler
        Protected ReadOnly Property Context As Context

        Public Sub New(context As Context)
            Me.Context = context
        End Sub

        Protected Overridable Function GetBrowserFileName() As String
            Return ""
        End Function

        Protected Overridable Function IsSupportedBrowser(hostContext As Hosting.HostContext) As Boolean
            Return True
        End Function
    End Class

End Namespace

Namespace Global.Gizmox.WebGUI.Forms.Skins

    ''' <summary>A look for the screens; the desktop keeps the WinForms look.</summary>
    Public Class Theme
        Inherits System.ComponentModel.Component
    End Class

End Namespace

Namespace Global.Gizmox.WebGUI.Forms.Hosts

    ''' <summary>Box that shows an ASP.NET page of the site; on the desktop it names the page it would show.</summary>
    Public Class AspPageBox
        Inherits System.Windows.Forms.Label

        Public Property Path As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class

End Namespace
