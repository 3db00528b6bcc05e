' Highlights input controls in red and adds a tooltip from the shared ToolTip1 showing the value
' currently stored. Text, masked and combo boxes get a 3-pixel red border plus tooltip, while a
' CheckBox only turns red. Bare Red comes from this Color import.
Imports System.Drawing.Color
Imports Inovar.MoreControls
Imports System.IO.File
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports System.Web
Partial Public Class ctrAtualizacaoDados
    Inherits UserControlWithAnoLectivo

#Region " Windows/WebGUI Form Designer "

#End Region

#Region "CONTROLOS_ATUALIZAR_DADOS"
#End Region

#Region "EVENTOS"
#End Region

#Region "Métodos"

    ''' <summary>
    ''' The tooltip is the fixed prefix joined with ValorToolTip, so Nothing shows just the prefix.
    ''' </summary>
    Private Sub AplicaEstiloTextBox(ByVal ctr As TextBox, ValorToolTip As String)
        ctr.BorderWidth = 3
        ctr.BorderColor = Red
        ToolTip1.SetToolTip(ctr, "Valor existente atualmente: " & ValorToolTip)
    End Sub
    ''' <summary>
    ''' Same styling as the TextBox overload, picked by the MaskedTextBox parameter type.
    ''' </summary>
    Private Sub AplicaEstiloTextBox(ByVal ctr As MaskedTextBox, ValorToolTip As String)
        ctr.BorderWidth = 3
        ctr.BorderColor = Red
        ToolTip1.SetToolTip(ctr, "Valor existente atualmente: " & ValorToolTip)
    End Sub
    ''' <summary>
    ''' Takes no tooltip value, so the stored value is not shown for check boxes.
    ''' </summary>
    Private Sub AplicaEstiloCheckBox(ByVal ctr As CheckBox)
        ctr.BackColor = Red
    End Sub

    Private Sub AplicaEstiloComboBox(ByVal ctr As ComboBox, ValorToolTip As String)
        ctr.BorderWidth = 3
        ctr.BorderColor = Red
        ToolTip1.SetToolTip(ctr, "Valor existente atualmente: " & ValorToolTip)
    End Sub

#End Region
End Class
