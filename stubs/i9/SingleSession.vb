' Stand-in for the shared single-session library (i9.SingleSession): the header bar, the one-user-per-session check, the news and manuals viewers.
Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms
Imports InovarMais.Core.Shared

Namespace Global.i9.SingleSession

    Public Class SingleSessionManager
        ''' <summary>
        ''' The first call in a session records its user in the session (a log-out, which empties it, forgets
        ''' the user). A later call with another user runs the redirect (the log-out) and returns True; the
        ''' same user returns False.
        ''' </summary>
        Public Shared Function CheckIfDiferentUserAndRedirect(context As Object, session As Object, ip As String, pkUtilizador As Integer, redirect As Action) As Boolean
            Dim sessao = System.Web.HttpContext.Current?.Session
            If session Is Nothing OrElse sessao Is Nothing Then Return False
            Dim known = sessao("i9.SingleSession.Utilizador")
            sessao("i9.SingleSession.Utilizador") = pkUtilizador
            If known Is Nothing OrElse CInt(known) = pkUtilizador Then Return False
            If redirect IsNot Nothing Then redirect()
            Return True
        End Function
    End Class

End Namespace

Namespace Global.i9.SingleSession.UI

    ''' <summary>The bar at the top of the main window: log-out, show/hide, help, dashboard, RGPD, videos, news, and the portal link.</summary>
    Public Class BarraCabecalho
        Inherits Gizmox.WebGUI.Forms.UserControl

        Public Property OnLogOut As Action
        Public Property OnShowHide As Action
        Public Property OnDashboard As Action
        Public Property OnHelp As Action
        Public Property OnRGPD As Action

        Private ReadOnly btnSair As Button = NewButton("btnSair", "Sair", Sub() OnLogOut?.Invoke())
        Private ReadOnly btHide As Button = NewButton("btHide", "▲", Sub() OnShowHide?.Invoke())
        Private ReadOnly btnAjuda As Button = NewButton("btnAjuda", "Ajuda", Sub() OnHelp?.Invoke())
        Private ReadOnly btnDashboard As Button = NewButton("btnDashboard", "Dashboard", Sub() OnDashboard?.Invoke())
        Private ReadOnly btnRGPD As Button = NewButton("btnRGPD", "RGPD", Sub() OnRGPD?.Invoke())
        Private ReadOnly btnYouTube As Button = NewButton("btnYouTube", "Vídeos", Sub() ManuaisHelper.OpenViewer(_app, New List(Of String), "", ""))
        Private ReadOnly btnNotificacoes As Button = NewButton("btnNotificacoes", "Notícias", Sub() Call New NoticiasHelper(_app, "").OpenViewer())
        Private ReadOnly lnkPortal As New Gizmox.WebGUI.Forms.LinkLabel With {.Name = "lnkPortal", .Text = "Portal", .Dock = DockStyle.Left, .AutoSize = True, .Visible = False}
        Private _app As AppItem
        Private _portal As String = ""

        Public Property PkUtilizador As Integer

        Public Sub New()
            Height = 32
            For Each c As Control In New Control() {btnNotificacoes, btnYouTube, btnRGPD, btnDashboard, btnAjuda, btHide, btnSair}
                Controls.Add(c)
            Next
            Controls.Add(lnkPortal)
            AddHandler lnkPortal.LinkClicked, Sub(s, e) If _portal <> "" Then Process.Start(_portal)
        End Sub

        Private Shared Function NewButton(name As String, text As String, click As Action) As Button
            Dim b As New Gizmox.WebGUI.Forms.Button With {.Name = name, .Text = text, .Dock = DockStyle.Right, .AutoSize = True}
            AddHandler b.Click, Sub(s, e) click()
            Return b
        End Function

        ''' <summary>Fills the bar for the application and user; a portal address shows the portal link.</summary>
        Public Sub Populate(app As AppItem, pkUtilizador As Integer, extra As Object, portal As String)
            _app = app
            Me.PkUtilizador = pkUtilizador
            _portal = If(portal, "")
            lnkPortal.Visible = _portal <> ""
        End Sub

        Public Property YouTubeVisible As Boolean
            Get
                Return btnYouTube.Visible
            End Get
            Set(value As Boolean)
                btnYouTube.Visible = value
            End Set
        End Property

        Public Property NotificacoesVisible As Boolean
            Get
                Return btnNotificacoes.Visible
            End Get
            Set(value As Boolean)
                btnNotificacoes.Visible = value
            End Set
        End Property

        Public Property RGPDVisible As Boolean
            Get
                Return btnRGPD.Visible
            End Get
            Set(value As Boolean)
                btnRGPD.Visible = value
            End Set
        End Property

        Public Property DashboardVisible As Boolean
            Get
                Return btnDashboard.Visible
            End Get
            Set(value As Boolean)
                btnDashboard.Visible = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The documents shipped beside the program in a folder (Noticias, Manuais) opened in a list; a double-click sends the
    ''' file to the user as the program's other files go (the downloads folder); the publisher's online feeds are not part of this installation.
    ''' </summary>
    Friend Class DocumentViewer
        Inherits Gizmox.WebGUI.Forms.Form

        Public Shared Sub Open(folder As String, title As String, filtros As IEnumerable(Of String))
            Dim dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, folder)
            Dim files = If(Directory.Exists(dir), Directory.GetFiles(dir), New String() {}).
                Where(Function(f) filtros Is Nothing OrElse Not filtros.Any() OrElse filtros.Any(Function(x) Path.GetFileName(f).IndexOf(x, StringComparison.OrdinalIgnoreCase) >= 0)).ToList()
            If files.Count = 0 Then Return
            Using v As New DocumentViewer
                v.Text = title
                Dim list As New Gizmox.WebGUI.Forms.ListBox With {.Dock = DockStyle.Fill}
                list.Items.AddRange(files.Select(Function(f) Path.GetFileName(f)).ToArray())
                AddHandler list.DoubleClick, Sub(s, e) If list.SelectedIndex >= 0 Then InovarMais.Core.Web.Downloads.Save(File.ReadAllBytes(files(list.SelectedIndex)), Path.GetFileName(files(list.SelectedIndex)))
                v.Controls.Add(list)
                v.ShowDialog()
            End Using
        End Sub
    End Class

    Public Class NoticiasHelper
        Private ReadOnly _app As AppItem
        Private ReadOnly _filtro As String

        Public Sub New(app As AppItem, filtro As String)
            _app = app
            _filtro = filtro
        End Sub

        ''' <summary>Lists the news files of the Noticias folder; nothing opens when there are none.</summary>
        Public Sub OpenViewer()
            DocumentViewer.Open("Noticias", "Notícias - " & _app.ToString(), If(String.IsNullOrEmpty(_filtro), Nothing, {_filtro}))
        End Sub
    End Class

    Public Class ManuaisHelper
        ''' <summary>Lists the manuals of the Manuais folder whose names hold one of the given words (all when none).</summary>
        Public Shared Sub OpenViewer(app As AppItem, filtros As List(Of String), titulo As String, extra As String)
            DocumentViewer.Open("Manuais", If(String.IsNullOrEmpty(titulo), "Manuais - " & app.ToString(), titulo), filtros)
        End Sub
    End Class

End Namespace
