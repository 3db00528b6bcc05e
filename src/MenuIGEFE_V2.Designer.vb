<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuIGEFE_V2
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TabControl1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.TabPPessoal = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.mnIgefe = New Pessoal.MenuIGEFE()
        Me.TabPSEPA = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.mnIgefeSepa = New Pessoal.MenuIGEFESEPA()
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPPessoal.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPSEPA.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPPessoal)
        Me.TabControl1.Controls.Add(Me.TabPSEPA)
        Me.TabControl1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(992, 475)
        Me.TabControl1.TabIndex = 0
        '
        'TabPPessoal
        '
        Me.TabPPessoal.BackColor = System.Drawing.Color.White
        Me.TabPPessoal.Controls.Add(Me.Panel1)
        Me.TabPPessoal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPPessoal.ForeColor = System.Drawing.Color.Black
        Me.TabPPessoal.Location = New System.Drawing.Point(4, 22)
        Me.TabPPessoal.Name = "TabPPessoal"
        Me.TabPPessoal.Size = New System.Drawing.Size(984, 449)
        Me.TabPPessoal.TabIndex = 0
        Me.TabPPessoal.Text = "Pessoal"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.mnIgefe)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(978, 443)
        Me.Panel1.TabIndex = 0
        '
        'mnIgefe
        '
        Me.mnIgefe.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.mnIgefe.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.mnIgefe.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.mnIgefe.Location = New System.Drawing.Point(0, 0)
        Me.mnIgefe.Name = "mnIgefe"
        Me.mnIgefe.Size = New System.Drawing.Size(984, 449)
        Me.mnIgefe.TabIndex = 0
        '
        'TabPSEPA
        '
        Me.TabPSEPA.BackColor = System.Drawing.Color.White
        Me.TabPSEPA.Controls.Add(Me.Panel2)
        Me.TabPSEPA.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPSEPA.ForeColor = System.Drawing.Color.Black
        Me.TabPSEPA.Location = New System.Drawing.Point(4, 22)
        Me.TabPSEPA.Name = "TabPSEPA"
        Me.TabPSEPA.Size = New System.Drawing.Size(984, 449)
        Me.TabPSEPA.TabIndex = 1
        Me.TabPSEPA.Text = "SEPA"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.mnIgefeSepa)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(978, 443)
        Me.Panel2.TabIndex = 0
        '
        'mnIgefeSepa
        '
        Me.mnIgefeSepa.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.mnIgefeSepa.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.mnIgefeSepa.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.mnIgefeSepa.Location = New System.Drawing.Point(0, 0)
        Me.mnIgefeSepa.Name = "mnIgefeSepa"
        Me.mnIgefeSepa.Size = New System.Drawing.Size(984, 449)
        Me.mnIgefeSepa.TabIndex = 0
        '
        'MenuIGEFE_V2
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Size = New System.Drawing.Size(992, 475)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPPessoal.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPSEPA.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TabControl1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents TabPPessoal As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabPSEPA As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents mnIgefe As Pessoal.MenuIGEFE
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents mnIgefeSepa As Pessoal.MenuIGEFESEPA

End Class
