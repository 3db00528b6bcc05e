''' <summary>
''' Wraps TabsFaltas2: PopulateForm loads it for the session's active civil year behind a wait
''' cursor, and the inherited year-changed events forward each new school or civil year to it.
''' </summary>
Public Class MenuFaltas
    Inherits UserControlWithAnoLectivo

    Public Sub PopulateForm()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Me.TabsFaltas2.AnoCivil = UserHelper.AnoCivilAtivoNaSessao
        Me.TabsFaltas2.PopulateForm(UserHelper.AnoCivilAtivoNaSessao)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub MenuFaltas_AnoLectivoChanged(ByVal AnoLectivo As Integer) Handles Me.AnoLectivoChanged
        Me.TabsFaltas2.Anolectivo = AnoLectivo
    End Sub

    Private Sub MenuFaltas_AnoCivilChanged(ByVal AnoCivil As Integer) Handles Me.AnoCivilChanged
        Me.TabsFaltas2.AnoCivil = AnoCivil
    End Sub
End Class
