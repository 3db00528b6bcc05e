Public Class JDiasSubRef
    Inherits InovarMais.Core.Web.FormBase

    Public Event AlterouDados(ByVal TotalDias As Double)

    Public Sub PopulateForm(ByVal Dias As Integer)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        txtDias.Validator = Utils.PositiveInteger
        ' The Integer converts implicitly to text, so 22 shows as "22".
        txtDias.Text = Dias
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        ' Text is converted to Double before closing; empty or non-numeric text keeps the form open.
        Dim totalDias As Double
        If Not Double.TryParse(txtDias.Text, totalDias) Then Return
        Me.Close()
        Me.Dispose()
        RaiseEvent AlterouDados(totalDias)
    End Sub

End Class
