Namespace Global.InovarDiretorApi

    ''' <summary>What the director is told about absences: those waiting for the dispatch, and those dispatched lately.</summary>
    Public Class NotificacoesDiretor
        Public Property FaltasPorDespachar As Integer
        Public Property FaltasDespachadas As Integer

        Public Sub New(faltasPorDespachar As Integer, faltasDespachadas As Integer)
            Me.FaltasPorDespachar = faltasPorDespachar
            Me.FaltasDespachadas = faltasDespachadas
        End Sub
    End Class

End Namespace
