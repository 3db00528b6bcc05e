''' <summary>
''' Dialog that shows a day count for editing and, on save, reports the entered value to subscribers
''' through AlterouDados as a Double.
''' </summary>
Public Class JAbonoFalhasV
    Inherits InovarMais.Core.Web.FormBase

    Public Event AlterouDados(ByVal TotalDias As Double)

    Public Sub PopulateForm(ByVal Dias As Integer)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        txtDias.Validator = Utils.PositiveInteger
        txtDias.Text = Dias
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        ' The form is closed and disposed before txtDias.Text is read and the event is raised, so
        ' handlers run after the dialog is gone.
        Me.Close()
        Me.Dispose()
        ' Text is parsed to Double before raising; empty or non-numeric text
        ' raises no event.
        Dim totalDias As Double
        If Double.TryParse(txtDias.Text, totalDias) Then
            RaiseEvent AlterouDados(totalDias)
        End If
    End Sub

End Class
