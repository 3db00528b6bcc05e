<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JMudaHorasFF
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtFF2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFF1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim lblFF1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblFF2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout
        '
        'lblFF1
        '
        lblFF1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblFF1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblFF1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblFF1.Location = New System.Drawing.Point(14, 9)
        lblFF1.Name = "lblFF1"
        lblFF1.Size = New System.Drawing.Size(120, 23)
        lblFF1.TabIndex = 0
        lblFF1.Text = "Passar horas da FF"
        lblFF1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(170, 77)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'txtFF2
        '
        Me.txtFF2.AllowDrag = false
        Me.txtFF2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtFF2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFF2.ForeColor = System.Drawing.Color.DimGray
        Me.txtFF2.Location = New System.Drawing.Point(135, 45)
        Me.txtFF2.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtFF2.MaxLength = 6
        Me.txtFF2.Name = "txtFF2"
        Me.txtFF2.Size = New System.Drawing.Size(58, 20)
        Me.txtFF2.TabIndex = 0
        Me.txtFF2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Far
        '
        'txtFF1
        '
        Me.txtFF1.AllowDrag = false
        Me.txtFF1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtFF1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFF1.ForeColor = System.Drawing.Color.DimGray
        Me.txtFF1.Location = New System.Drawing.Point(135, 11)
        Me.txtFF1.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtFF1.MaxLength = 6
        Me.txtFF1.Name = "txtFF1"
        Me.txtFF1.Size = New System.Drawing.Size(58, 20)
        Me.txtFF1.TabIndex = 0
        Me.txtFF1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Far
        '
        'lblFF2
        '
        lblFF2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblFF2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblFF2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblFF2.Location = New System.Drawing.Point(14, 42)
        lblFF2.Name = "lblFF2"
        lblFF2.Size = New System.Drawing.Size(109, 23)
        lblFF2.TabIndex = 0
        lblFF2.Text = "Para a FF"
        lblFF2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JMudaHorasFF
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(246,Byte),Integer), CType(CType(221,Byte),Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(4,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(lblFF2)
        Me.Controls.Add(lblFF1)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtFF1)
        Me.Controls.Add(Me.txtFF2)
        Me.CustomTemplate = "PopUp"
        Me.ForeColor = System.Drawing.Color.Empty
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Size = New System.Drawing.Size(219, 119)
        Me.Text = "ALTERAR HORAS FF"
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtFF1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFF2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
