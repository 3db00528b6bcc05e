' Stand-in for Visual WebGUI (Gizmox.WebGUI.Forms): each control is the System.Windows.Forms control of the same name.
Namespace Global.Gizmox.WebGUI.Forms

    Public Class DataGridViewCellStyle
        Inherits System.Windows.Forms.DataGridViewCellStyle
    End Class

    Public Class Label
        Inherits System.Windows.Forms.Label
    End Class

    Public Class DataGridViewTextBoxColumn
        Inherits System.Windows.Forms.DataGridViewTextBoxColumn
    End Class

    Public Class TextBox
        Inherits System.Windows.Forms.TextBox
    End Class

    Public Class Button
        Inherits System.Windows.Forms.Button
    End Class

    Public Class DataGridViewColumnHeaderCell
        Inherits System.Windows.Forms.DataGridViewColumnHeaderCell
    End Class

    Public Class MaskedTextBox
        Inherits System.Windows.Forms.MaskedTextBox
    End Class

    Public Class ToolTip
        Inherits System.Windows.Forms.ToolTip
    End Class

    Public Class Panel
        Inherits System.Windows.Forms.Panel
    End Class

    Public Class CheckBox
        Inherits System.Windows.Forms.CheckBox
    End Class

    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
    End Class

    Public Class GroupBox
        Inherits System.Windows.Forms.GroupBox
    End Class

    Public Class DataGridView
        Inherits System.Windows.Forms.DataGridView
    End Class

    Public Class DataGridViewRow
        Inherits System.Windows.Forms.DataGridViewRow
    End Class

    Public Class FlowLayoutPanel
        Inherits System.Windows.Forms.FlowLayoutPanel
    End Class

    Public Class RowStyle
        Inherits System.Windows.Forms.RowStyle
    End Class

    Public Class KeyEventArgs
        Inherits System.Windows.Forms.KeyEventArgs
        Public Sub New(keyData As System.Windows.Forms.Keys)
            MyBase.New(keyData)
        End Sub
    End Class

    Public Class ColumnStyle
        Inherits System.Windows.Forms.ColumnStyle
    End Class

    Public Class DataGridViewCheckBoxColumn
        Inherits System.Windows.Forms.DataGridViewCheckBoxColumn
    End Class

    Public Class DataGridViewColumn
        Inherits System.Windows.Forms.DataGridViewColumn
    End Class

    Public Class TabPage
        Inherits System.Windows.Forms.TabPage
    End Class

    Public Class DataGridViewCellEventArgs
        Inherits System.Windows.Forms.DataGridViewCellEventArgs
        Public Sub New(columnIndex As Integer, rowIndex As Integer)
            MyBase.New(columnIndex, rowIndex)
        End Sub
    End Class

    Public Class TableLayoutPanel
        Inherits System.Windows.Forms.TableLayoutPanel
    End Class

    Public Class Control
        Inherits System.Windows.Forms.Control
    End Class

    Public Class RadioButton
        Inherits System.Windows.Forms.RadioButton
    End Class

    Public Class DateTimePicker
        Inherits System.Windows.Forms.DateTimePicker
    End Class

    Public Class Form
        Inherits System.Windows.Forms.Form
    End Class

    Public Class LinkLabel
        Inherits System.Windows.Forms.LinkLabel
    End Class

    Public Class DataGridViewComboBoxColumn
        Inherits System.Windows.Forms.DataGridViewComboBoxColumn
    End Class

    Public Class TabControl
        Inherits System.Windows.Forms.TabControl
    End Class

    Public Class MenuItem
        Inherits System.Windows.Forms.MenuItem
    End Class

    Public Class DataGridViewImageColumn
        Inherits System.Windows.Forms.DataGridViewImageColumn
    End Class

    Public Class LinkLabelLinkClickedEventArgs
        Inherits System.Windows.Forms.LinkLabelLinkClickedEventArgs
        Public Sub New(link As System.Windows.Forms.LinkLabel.Link)
            MyBase.New(link)
        End Sub
    End Class

    Public Class FormClosingEventArgs
        Inherits System.Windows.Forms.FormClosingEventArgs
        Public Sub New(closeReason As System.Windows.Forms.CloseReason, cancel As Boolean)
            MyBase.New(closeReason, cancel)
        End Sub
    End Class

    Public Class DataGridViewCellCancelEventArgs
        Inherits System.Windows.Forms.DataGridViewCellCancelEventArgs
        Public Sub New(columnIndex As Integer, rowIndex As Integer)
            MyBase.New(columnIndex, rowIndex)
        End Sub
    End Class

    Public Class PictureBox
        Inherits System.Windows.Forms.PictureBox
    End Class

    Public Class DataGridViewButtonColumn
        Inherits System.Windows.Forms.DataGridViewButtonColumn
    End Class

    Public Class ContextMenu
        Inherits System.Windows.Forms.ContextMenu
    End Class

    Public Class SplitContainer
        Inherits System.Windows.Forms.SplitContainer
    End Class

    Public Class KeyPressEventArgs
        Inherits System.Windows.Forms.KeyPressEventArgs
        Public Sub New(keyChar As Char)
            MyBase.New(keyChar)
        End Sub
    End Class

    Public Class MonthCalendar
        Inherits System.Windows.Forms.MonthCalendar
    End Class

    Public Class ListBox
        Inherits System.Windows.Forms.ListBox
    End Class

    Public Class TreeNode
        Inherits System.Windows.Forms.TreeNode
    End Class

    Public Class DataGridViewComboBoxCell
        Inherits System.Windows.Forms.DataGridViewComboBoxCell
    End Class

    Public Class UserControl
        Inherits System.Windows.Forms.UserControl
    End Class

    Public Class NumericUpDown
        Inherits System.Windows.Forms.NumericUpDown
    End Class

    Public Class FormClosedEventArgs
        Inherits System.Windows.Forms.FormClosedEventArgs
        Public Sub New(closeReason As System.Windows.Forms.CloseReason)
            MyBase.New(closeReason)
        End Sub
    End Class

    Public Class ErrorProvider
        Inherits System.Windows.Forms.ErrorProvider
    End Class

    Public Class CheckedListBox
        Inherits System.Windows.Forms.CheckedListBox
    End Class

    Public Class TreeView
        Inherits System.Windows.Forms.TreeView
    End Class

End Namespace
