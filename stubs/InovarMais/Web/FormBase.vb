' Stand-in for the shared core library's web base form and user control (InovarMais.Core.Web.FormBase, UserControlBase): downloads, background tasks, session.
Imports System.Configuration
Imports System.IO
Imports InovarMais.Core.Shared

Namespace Global.InovarMais.Core.Web

    Public Class FormBase
        Inherits Gizmox.WebGUI.Forms.Form
        Private ReadOnly _tasks As New AsyncTasks()

        ''' <summary>On opening, each control takes the look its CustomTemplate names.</summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            Style.Estilos.AplicaATodos(Me)
            MyBase.OnLoad(e)
        End Sub

        Public Sub SendFile(path As String, Optional fileName As String = Nothing, Optional contentType As DownloadContentType = DownloadContentType.Default)
            Downloads.Save(File.ReadAllBytes(path), If(fileName, IO.Path.GetFileName(path)))
        End Sub

        Public Sub SendFile(stream As Stream, fileName As String, Optional contentType As DownloadContentType = DownloadContentType.Default)
            Downloads.Save(Downloads.ReadAll(stream), fileName)
        End Sub

        Public Sub SendFile(bytes As Byte(), fileName As String, Optional contentType As DownloadContentType = DownloadContentType.Default)
            Downloads.Save(bytes, fileName)
        End Sub

        ''' <summary>Runs work after the current event, then done, on the screen's thread; see AsyncTasks.</summary>
        Public Sub StartAsyncTask(work As Action, done As Action, intervalMs As Integer, title As String, Optional arg As Object = Nothing)
            _tasks.Start(work, done)
        End Sub

        ''' <summary>Tells the screen the background work is over, so done runs.</summary>
        Public Sub SetAsyncTaskAsFinished()
            _tasks.Finish()
        End Sub

        Public ReadOnly Property SessionId As String
            Get
                Return Session.SessionID
            End Get
        End Property

        ''' <summary>The folder the site's files live in (ends with a separator); callers may name the screen asking.</summary>
        Public Function GetPhysicalWebPath(Optional screen As Object = Nothing) As String
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        End Function
    End Class

    Public Class UserControlBase
        Inherits Gizmox.WebGUI.Forms.UserControl
        Private ReadOnly _tasks As New AsyncTasks()

        ''' <summary>On opening, each control takes the look its CustomTemplate names.</summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            Style.Estilos.AplicaATodos(Me)
            MyBase.OnLoad(e)
        End Sub

        Public Sub SendFile(path As String, Optional fileName As String = Nothing, Optional contentType As DownloadContentType = DownloadContentType.Default)
            Downloads.Save(File.ReadAllBytes(path), If(fileName, IO.Path.GetFileName(path)))
        End Sub

        Public Sub SendFile(stream As Stream, fileName As String, Optional contentType As DownloadContentType = DownloadContentType.Default)
            Downloads.Save(Downloads.ReadAll(stream), fileName)
        End Sub

        Public Sub SendFile(bytes As Byte(), fileName As String, Optional contentType As DownloadContentType = DownloadContentType.Default)
            Downloads.Save(bytes, fileName)
        End Sub

        ''' <summary>Runs work after the current event, then done, on the screen's thread; see AsyncTasks.</summary>
        Public Sub StartAsyncTask(work As Action, done As Action, intervalMs As Integer, title As String, Optional arg As Object = Nothing)
            _tasks.Start(work, done)
        End Sub

        ''' <summary>Tells the screen the background work is over, so done runs.</summary>
        Public Sub SetAsyncTaskAsFinished()
            _tasks.Finish()
        End Sub

        Public ReadOnly Property SessionId As String
            Get
                Return Session.SessionID
            End Get
        End Property

        ''' <summary>The folder the site's files live in (ends with a separator); callers may name the screen asking.</summary>
        Public Function GetPhysicalWebPath(Optional screen As Object = Nothing) As String
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        End Function
    End Class

    ''' <summary>Files sent to the user land in the downloads folder that the setting PastaDownloads names.</summary>
    Friend Module Downloads
        Public Function Folder() As String
            Dim setting = ConfigurationManager.AppSettings("PastaDownloads")
            Dim path = IO.Path.GetFullPath(IO.Path.Combine(Environment.CurrentDirectory, If(String.IsNullOrEmpty(setting), "downloads", setting)))
            Directory.CreateDirectory(path)
            Return path
        End Function

        Public Sub Save(bytes As Byte(), fileName As String)
            File.WriteAllBytes(Path.Combine(Folder(), Path.GetFileName(fileName.Replace("\", "/"))), bytes)
        End Sub

        Public Function ReadAll(stream As Stream) As Byte()
            If stream.CanSeek Then stream.Position = 0
            Using copy As New MemoryStream()
                stream.CopyTo(copy)
                Return copy.ToArray()
            End Using
        End Function
    End Module

    ''' <summary>
    ''' A screen's background task: work runs on the screen's thread once the handler that started it has returned (Mono's
    ''' WinForms controls and text drawing are not thread-safe, and the work builds screens and reports); once it returns or
    ''' calls SetAsyncTaskAsFinished, done runs once on the screen's thread (the browser's polling interval is not needed).
    ''' </summary>
    Friend Class AsyncTasks
        Private _ui As Threading.SynchronizationContext
        Private _done As Action
        Private _sessao As System.Web.HttpContext

        Public Sub Start(work As Action, done As Action)
            _ui = If(Threading.SynchronizationContext.Current, New System.Windows.Forms.WindowsFormsSynchronizationContext())
            _sessao = System.Web.HttpContext.Current
            _done = done
            _ui.Post(Sub(state) NaSessao(Sub()
                                             Try
                                                 work()
                                             Catch ex As Exception
                                                 Trace.TraceError(ex.ToString())
                                             Finally
                                                 Finish()
                                             End Try
                                         End Sub), Nothing)
        End Sub

        Public Sub Finish()
            Dim done = Threading.Interlocked.Exchange(_done, Nothing)
            If done IsNot Nothing Then _ui.Post(Sub(state) NaSessao(done), Nothing)
        End Sub

        ''' <summary>Runs a step in the session that started the task (the program's session, UserHelper, which Mono does not carry with the screen's thread), then gives the thread back the one it had.</summary>
        Private Sub NaSessao(passo As Action)
            Dim antes = System.Web.HttpContext.Current
            System.Web.HttpContext.Current = _sessao
            Try
                passo()
            Finally
                System.Web.HttpContext.Current = antes
            End Try
        End Sub
    End Class

End Namespace
