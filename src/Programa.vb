Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports System.Web.Security
Imports System.Web.SessionState

''' <summary>
''' The program's start: the settings, a session for UserHelper (which keeps its state in
''' HttpContext.Current.Session), then the sign-in form, which opens the main window.
''' </summary>
Public Module Programa
    <STAThread>
    Sub Main()
        Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo("pt-PT")
        Threading.Thread.CurrentThread.CurrentUICulture = Threading.Thread.CurrentThread.CurrentCulture
        If Environment.GetCommandLineArgs().Contains("--web") Then WebHost.Servidor.Corre(New WebAPI.CustomBootstrapper()) : Return
        HttpContext.Current = CriaContexto()
        Corre(New frmLogin)
    End Sub

    ''' <summary>Runs the program from its first window; an error in an event is shown to the user and the program goes on, as the web session did.</summary>
    Public Sub Corre(janela As System.Windows.Forms.Form)
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf MostraErro
        System.Windows.Forms.Application.Run(janela)
        RemoveHandler System.Windows.Forms.Application.ThreadException, AddressOf MostraErro
    End Sub

    Private Sub MostraErro(sender As Object, e As Threading.ThreadExceptionEventArgs)
        For Each janela As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
            SoltaRato(janela)
        Next
        Utils.MostraMessageBox("Erro", e.Exception.Message)
    End Sub

    ''' <summary>Ends the click that the error broke off: Mono leaves its control holding the mouse and counting the click, so the
    ''' message's OK, and the next click on the control, went back to it as another double click.</summary>
    Private Sub SoltaRato(controlo As System.Windows.Forms.Control)
        If controlo.Capture Then
            controlo.Capture = False
            GetType(System.Windows.Forms.Control).GetField("mouse_clicks", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(controlo, 1)
        End If
        For Each filho As System.Windows.Forms.Control In controlo.Controls
            SoltaRato(filho)
        Next
    End Sub

    ''' <summary>
    ''' A request on this machine with an in-process session, as the web host gave one. Under Mono the
    ''' first HttpContext swaps the settings for a web site's, which this program has not: the sign-in
    ''' providers are read first and the program's own settings are put back.
    ''' </summary>
    Public Function CriaContexto() As HttpContext
        Dim cm = GetType(ConfigurationManager)
        Dim proprias = cm.GetField("configSystem", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim lidos = Roles.Provider IsNot Nothing AndAlso Membership.Provider IsNot Nothing
        Dim ctx As New HttpContext(New Hosting.SimpleWorkerRequest("/", AppDomain.CurrentDomain.BaseDirectory, "", "", TextWriter.Null))
        Dim sessao As New HttpSessionStateContainer(Guid.NewGuid().ToString("N"), New SessionStateItemCollection(),
            New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionStateMode.InProc, False)
        SessionStateUtility.AddHttpSessionStateToContext(ctx, sessao)
        cm.GetMethod("ChangeConfigurationSystem", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {proprias})
        Return ctx
    End Function
End Module
