' Marks a control in red, adding a tooltip that shows the value currently stored, and does nothing
' while _ApenasConsulta is set.
Partial Public Class ctrAtualizaDados_Transf
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' A red border of width 3 is applied; a repeat call only reapplies the same border and
    ''' replaces the tooltip text.
    ''' </summary>
    Private Sub AplicaEstiloTextBox(ByVal ctr As Gizmox.WebGUI.Forms.TextBox, ByVal ValorToolTip As String)
        If Not _ApenasConsulta Then
            ctr.BorderWidth = 3
            ctr.BorderColor = Drawing.Color.Red
            ToolTip1.SetToolTip(ctr, "Valor existente atualmente: " & ValorToolTip)
        End If
    End Sub
    ''' <summary>
    ''' The CheckBox gets a red background instead of a border, and no tooltip, because this method
    ''' takes no current value.
    ''' </summary>
    Private Sub AplicaEstiloCheckBox(ByVal ctr As Gizmox.WebGUI.Forms.CheckBox)
        If Not _ApenasConsulta Then
            ctr.BackColor = Drawing.Color.Red
        End If
    End Sub
    Private Sub AplicaEstiloComboBox(ByVal ctr As Gizmox.WebGUI.Forms.ComboBox, ByVal ValorToolTip As String)
        If Not _ApenasConsulta Then
            ctr.BorderWidth = 3
            ctr.BorderColor = Drawing.Color.Red
            ToolTip1.SetToolTip(ctr, "Valor existente atualmente: " & ValorToolTip)
        End If
    End Sub


End Class
