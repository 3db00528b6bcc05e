<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JVencimentoProcExtra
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabAbonosVencimentoExtra1 = New TabAbonosVencimentoExtra()
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Controls.Add(Me.TabAbonosVencimentoExtra1)
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel3.Location = New System.Drawing.Point(0, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(681, 526)
        Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Controls.Add(Panel3)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(681, 526)
        Me.Panel1.TabIndex = 0
        '
        'TabAbonosVencimentoExtra1
        '
        Me.TabAbonosVencimentoExtra1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TabAbonosVencimentoExtra1.Location = New System.Drawing.Point(0, 0)
        Me.TabAbonosVencimentoExtra1.Name = "TabAbonosVencimentoExtra1"
        Me.TabAbonosVencimentoExtra1.Size = New System.Drawing.Size(681, 526)
        Me.TabAbonosVencimentoExtra1.TabIndex = 0
        '
        'JVencimentoProcExtra
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(681, 526)
        Me.Text = "VENCIMENTO"
        Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabAbonosVencimentoExtra1 As TabAbonosVencimentoExtra
End Class
