' Stand-in for the TaskBarEx progress window (TaskBarEx.FrmProgressBar): a small window that runs a long job and shows its progress.
Imports System.Windows.Forms

Namespace Global.TaskBarEx

    ''' <summary>
    ''' Shows a bar and the job's last message while RunTask's job runs (on the screen's thread); when the job ends the window
    ''' closes and the Terminou callback runs on the screen's thread.
    ''' </summary>
    Public Class FrmProgressBar
        Inherits Form

        Private Shared ReadOnly Running As New HashSet(Of String)
        Private ReadOnly _taskName As String
        Private ReadOnly _unique As Boolean
        Private ReadOnly _bar As New ProgressBar With {.Dock = DockStyle.Top, .Height = 24}
        Private ReadOnly _message As New Label With {.Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter}
        Private _finished As Action

        ''' <param name="taskName">Names the job (the callers add the user to it).</param>
        ''' <param name="unique">When True, a job of the same name cannot run twice at once.</param>
        Public Sub New(taskName As String, unique As Boolean)
            _taskName = taskName
            _unique = unique
            FormBorderStyle = FormBorderStyle.FixedDialog
            ControlBox = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Drawing.Size(360, 80)
            Padding = New Padding(10)
            Controls.Add(_message)
            Controls.Add(_bar)
        End Sub

        Public Sub SetTitle(title As String)
            Text = title
        End Sub

        ''' <summary>Registers what runs once the job has ended.</summary>
        Public Sub Terminou(finished As Action)
            _finished = finished
        End Sub

        ''' <summary>
        ''' Shows the window and runs the job on the screen's thread (Mono's WinForms controls and text drawing are not
        ''' thread-safe, and jobs build screens and reports), then closes and runs Terminou; a job
        ''' that fails throws its exception here, to the caller's Catch, and Terminou runs after the caller's handler, as
        ''' the callers expect.
        ''' </summary>
        Public Sub RunTask(job As Action)
            SyncLock Running
                If _unique AndAlso Not Running.Add(_taskName) Then Throw New InvalidOperationException("A tarefa " & _taskName & " já está a correr.")
            End SyncLock
            Dim ui = If(Threading.SynchronizationContext.Current, New WindowsFormsSynchronizationContext())
            Dim sessao = System.Web.HttpContext.Current
            Dim erro As Exception = Nothing
            Show(Form.ActiveForm)
            Application.DoEvents()
            Try
                job()
            Catch ex As Exception
                erro = ex
            Finally
                SyncLock Running
                    Running.Remove(_taskName)
                End SyncLock
            End Try
            If erro Is Nothing Then
                Ended()
                Return
            End If
            ' Terminou runs after the caller's handler, in this session (the screen's thread does not keep it between events under Mono).
            ui.Post(Sub(state)
                        System.Web.HttpContext.Current = sessao
                        Ended()
                    End Sub, Nothing)
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erro).Throw()
        End Sub

        Private Sub Ended()
            Close()
            _finished?.Invoke()
        End Sub

        ''' <summary>Moves the bar to value and shows the text (with the operation's name before it when given).</summary>
        Public Sub ReportProgress(value As Integer, Optional text As Object = Nothing, Optional operation As String = "")
            OnScreen(Sub()
                         _bar.Value = Math.Min(_bar.Maximum, Math.Max(_bar.Minimum, value))
                         _message.Text = If(String.IsNullOrEmpty(operation), "", operation & ": ") & Convert.ToString(text)
                     End Sub)
        End Sub

        Public Sub SetMinMaxProgressBar(min As Integer, max As Integer)
            OnScreen(Sub()
                         _bar.Minimum = min
                         _bar.Maximum = Math.Max(min, max)
                     End Sub)
        End Sub

        Private Sub OnScreen(change As Action)
            If IsDisposed Then Return
            If InvokeRequired Then BeginInvoke(change) Else change()
        End Sub
    End Class

End Namespace
