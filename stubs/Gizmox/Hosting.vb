' Stand-in for Visual WebGUI's web hosting (Gizmox.WebGUI.Server, .Hosting, .Forms.Hosts, .Forms.Skins): the program runs on the desktop, so the
' request router, browser preload, themes and the embedded ASP.NET page box are plain shells around the local request.
Imports System.Text.RegularExpressions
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

    ''' <summary>Box that shows an ASP.NET page of the site; on the desktop, the page's address on the program's web parts (setting PortaWeb), which a click opens in the system's browser or, where there is none, shows the page's tables plainly in the box.</summary>
    Public Class AspPageBox
        Inherits System.Windows.Forms.Panel

        Private ReadOnly _endereco As New System.Windows.Forms.LinkLabel With {.Dock = System.Windows.Forms.DockStyle.Top}
        Private ReadOnly _grelha As New System.Windows.Forms.DataGridView With {.Dock = System.Windows.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .Visible = False}
        Private _path As String

        Public Sub New()
            Controls.Add(_grelha)
            Controls.Add(_endereco)
            AddHandler _endereco.LinkClicked, Sub() Abre()
        End Sub

        Public Property Path As String
            Get
                Return _path
            End Get
            Set(value As String)
                _path = value
                _endereco.Text = "http://127.0.0.1:" & System.Configuration.ConfigurationManager.AppSettings("PortaWeb") & "/" & value.TrimStart("/"c)
            End Set
        End Property

        Private Sub Abre()
            Try
                Diagnostics.Process.Start(_endereco.Text)
            Catch ex As ComponentModel.Win32Exception
                Dim html As String
                Try
                    html = New Net.WebClient With {.Encoding = System.Text.Encoding.UTF8}.DownloadString(_endereco.Text)
                Catch erro As Net.WebException
                    System.Windows.Forms.MessageBox.Show(erro.Message, _endereco.Text)
                    Return
                End Try
                _grelha.Columns.Clear()
                For Each linha As Match In Regex.Matches(html, "<tr[^>]*>(.*?)</tr>", RegexOptions.Singleline)
                    Dim celulas = Regex.Matches(linha.Groups(1).Value, "<t[hd][^>]*>(.*?)</t[hd]>", RegexOptions.Singleline).Cast(Of Match)().
                        Select(Function(c) Trim(Net.WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", "")))).ToArray()
                    If _grelha.Columns.Count = 0 Then
                        For Each c In celulas : _grelha.Columns.Add(c, c) : Next
                    ElseIf celulas.Length = _grelha.Columns.Count Then
                        _grelha.Rows.Add(celulas)
                    End If
                Next
                _grelha.Visible = True
            End Try
        End Sub
    End Class

End Namespace
