' Asks for a source and a destination funding-source number, both drawn from three values given to
' PopulateForm. The event is raised only when the two differ. PopulateForm records the allowed set
' and pre-fills the two boxes with its first two arguments. CmdGravar's handler validates the
' boxes in order and focuses the first one that fails before returning.
Imports Gizmox.WebGUI.Forms

Public Class JPassaHorasFF
    Inherits InovarMais.Core.Web.FormBase

    Public Event MudarHoras(ByVal FFde As Integer, _
                            ByVal FFPara As Integer)

    ''' <summary>
    ''' These hold the allowed set and default to 0 if PopulateForm was never called.
    ''' </summary>
    Private _FF1 As Integer = 0
    Private _FF2 As Integer = 0
    Private _FF3 As Integer = 0
    Public Sub PopulateForm(ByVal FF1 As Integer, _
                            ByVal FF2 As Integer, _
                            ByVal FF3 As Integer)

        Me.Cursor = Cursors.WaitCursor
        txtFF1.Validator = Utils.PositiveInteger
        txtFF2.Validator = Utils.PositiveInteger
        _FF1 = FF1
        _FF2 = FF2
        _FF3 = FF3
        txtFF1.Text = FF1
        txtFF2.Text = FF2
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CmdGravar_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles CmdGravar.Click

        If Not IsNumeric(txtFF1.Text) Then
            MyMsg.W("Fonte de Financiamento inválida")
            txtFF1.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtFF2.Text) Then
            MyMsg.W("Fonte de Financiamento inválida")
            txtFF2.Focus()
            Exit Sub
        End If

        Dim FF1 As Integer = txtFF1.Text
        Dim FF2 As Integer = txtFF2.Text

        ' Membership covers all three stored values, including the one not shown in a box. For
        ' example, the set {5, 7, 9} accepts 9 here.
        If Not New Integer() {_FF1, _FF2, _FF3}.Contains(FF1) Then
            MyMsg.W("Fonte de Financiamento inválida")
            txtFF1.Focus()
            Exit Sub
        End If

        If Not New Integer() {_FF1, _FF2, _FF3}.Contains(FF2) Then
            MyMsg.W("Fonte de Financiamento inválida")
            txtFF2.Focus()
            Exit Sub
        End If

        ' Both values are in the set at this point, so entries such as 7 and 7 are stopped only by
        ' this check.
        If FF1 = FF2 Then
            MyMsg.W("As Fontes de Financiamento não podem ser iguais")
            txtFF2.Focus()
            Exit Sub
        End If

        Me.Close()
        Me.Dispose()
        RaiseEvent MudarHoras(FF1, FF2)
    End Sub

End Class
