<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsereData
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.MonthCalendar1 = New Gizmox.WebGUI.Forms.MonthCalendar()
        Me.cmdOK = New Gizmox.WebGUI.Forms.Button()
        Me.txtData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.MonthCalendar1)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.txtData)
        Me.Panel1.Location = New System.Drawing.Point(1, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(181, 203)
        Me.Panel1.TabIndex = 1
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.MonthCalendar1.Location = New System.Drawing.Point(2, 36)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.SelectionEnd = New Date(2009, 1, 22, 0, 0, 0, 0)
        Me.MonthCalendar1.SelectionRange = New Gizmox.WebGUI.Forms.SelectionRange(New Date(2009, 1, 22, 0, 0, 0, 0), New Date(2009, 1, 22, 0, 0, 0, 0))
        Me.MonthCalendar1.SelectionStart = New Date(2009, 1, 22, 0, 0, 0, 0)
        Me.MonthCalendar1.Size = New System.Drawing.Size(157, 155)
        Me.MonthCalendar1.TabIndex = 2
        Me.MonthCalendar1.Value = New Date(2009, 1, 22, 0, 0, 0, 0)
        '
        'cmdOK
        '
        Me.cmdOK.CustomTemplate = "BtOkVerde_Style"
        Me.cmdOK.Location = New System.Drawing.Point(86, 10)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(23, 21)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "Ok"
        '
        'txtData
        '
        Me.txtData.AllowDrag = False
        Me.txtData.BackColor = System.Drawing.SystemColors.Info
        Me.txtData.CustomStyle = "Masked"
        Me.txtData.Location = New System.Drawing.Point(11, 11)
        Me.txtData.Mask = "##-##-####"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(69, 20)
        Me.txtData.TabIndex = 0
        '
        'BorderColor
        '
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        '
        'frmInsereData
        '
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.FormStyle = Gizmox.WebGUI.Forms.FormStyle.Window
        Me.Size = New System.Drawing.Size(184, 206)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmdOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents MonthCalendar1 As Gizmox.WebGUI.Forms.MonthCalendar
End Class
