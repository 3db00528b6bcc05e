' Stand-in for the shared core library's progress relay (InovarMais.Core.Shared.ProgressReporter): long jobs report through it to a progress window.
Namespace Global.InovarMais.Core.Shared
    ''' <summary>Passes a long job's progress on to whoever shows it.</summary>
    Public Class ProgressReporter
        ''' <summary>Receives (position, text, operation).</summary>
        Public Property OnReportProgress As Action(Of Integer, Object, String)
        ''' <summary>Receives (minimum, maximum) of the positions.</summary>
        Public Property OnSetMinMax As Action(Of Integer, Integer)

        Public Sub ReportProgress(value As Integer, text As Object, operation As String)
            OnReportProgress?.Invoke(value, text, operation)
        End Sub

        Public Sub SetMinMax(min As Integer, max As Integer)
            OnSetMinMax?.Invoke(min, max)
        End Sub
    End Class
End Namespace
