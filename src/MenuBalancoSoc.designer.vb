<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuBalancoSoc
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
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
        Me.TabMapas = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabQuadro_1 = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabBalSocQ11 = New Pessoal.TabBalSocQ1()
        Me.tabQuadro_2 = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabBalSocQ21 = New Pessoal.TabBalSocQ2()
        Me.tabQuadro_3 = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabBalSocQ31 = New Pessoal.TabBalSocQ3()
        Me.tabQuadro_4 = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabBalSocQ41 = New Pessoal.TabBalSocQ4()
        Me.tabQuadro_5 = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabBalSocQ51 = New Pessoal.TabBalSocQ5()
        Me.tabQuadro_6 = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabBalSocQ61 = New Pessoal.TabBalSocQ2()
        Me.tabQuadro_9 = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel7 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabBalSocQ91 = New Pessoal.TabBalSocQ9()
        CType(Me.TabMapas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMapas.SuspendLayout()
        Me.tabQuadro_1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tabQuadro_2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabQuadro_3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tabQuadro_4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabQuadro_5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.tabQuadro_6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tabQuadro_9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabMapas
        '
        Me.TabMapas.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TabMapas.Controls.Add(Me.tabQuadro_1)
        Me.TabMapas.Controls.Add(Me.tabQuadro_2)
        Me.TabMapas.Controls.Add(Me.tabQuadro_3)
        Me.TabMapas.Controls.Add(Me.tabQuadro_4)
        Me.TabMapas.Controls.Add(Me.tabQuadro_5)
        Me.TabMapas.Controls.Add(Me.tabQuadro_6)
        Me.TabMapas.Controls.Add(Me.tabQuadro_9)
        Me.TabMapas.Location = New System.Drawing.Point(0, 0)
        Me.TabMapas.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.TabMapas.Name = "TabMapas"
        Me.TabMapas.SelectedIndex = 0
        Me.TabMapas.Size = New System.Drawing.Size(929, 378)
        Me.TabMapas.TabIndex = 0
        '
        'tabQuadro_1
        '
        Me.tabQuadro_1.BackColor = System.Drawing.Color.White
        Me.tabQuadro_1.Controls.Add(Me.Panel4)
        Me.tabQuadro_1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQuadro_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabQuadro_1.Location = New System.Drawing.Point(0, 0)
        Me.tabQuadro_1.Name = "tabQuadro_1"
        Me.tabQuadro_1.Size = New System.Drawing.Size(921, 352)
        Me.tabQuadro_1.TabIndex = 0
        Me.tabQuadro_1.Text = "Q 1"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TabBalSocQ11)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(921, 352)
        Me.Panel4.TabIndex = 1
        '
        'TabBalSocQ11
        '
        Me.TabBalSocQ11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.On
        Me.TabBalSocQ11.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalSocQ11.Location = New System.Drawing.Point(0, 0)
        Me.TabBalSocQ11.Name = "TabBalSocQ11"
        Me.TabBalSocQ11.Size = New System.Drawing.Size(921, 352)
        Me.TabBalSocQ11.TabIndex = 0
        '
        'tabQuadro_2
        '
        Me.tabQuadro_2.BackColor = System.Drawing.Color.White
        Me.tabQuadro_2.Controls.Add(Me.Panel2)
        Me.tabQuadro_2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQuadro_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabQuadro_2.Location = New System.Drawing.Point(4, 22)
        Me.tabQuadro_2.Name = "tabQuadro_2"
        Me.tabQuadro_2.Size = New System.Drawing.Size(921, 352)
        Me.tabQuadro_2.TabIndex = 1
        Me.tabQuadro_2.Text = "Q 2"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabBalSocQ21)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(921, 352)
        Me.Panel2.TabIndex = 0
        '
        'TabBalSocQ21
        '
        Me.TabBalSocQ21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.On
        Me.TabBalSocQ21.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalSocQ21.Location = New System.Drawing.Point(0, 0)
        Me.TabBalSocQ21.Name = "TabBalSocQ21"
        Me.TabBalSocQ21.Size = New System.Drawing.Size(921, 352)
        Me.TabBalSocQ21.TabIndex = 0
        '
        'tabQuadro_3
        '
        Me.tabQuadro_3.BackColor = System.Drawing.Color.White
        Me.tabQuadro_3.Controls.Add(Me.Panel3)
        Me.tabQuadro_3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQuadro_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabQuadro_3.Location = New System.Drawing.Point(0, 0)
        Me.tabQuadro_3.Name = "tabQuadro_3"
        Me.tabQuadro_3.Size = New System.Drawing.Size(921, 352)
        Me.tabQuadro_3.TabIndex = 2
        Me.tabQuadro_3.Text = "Q 3"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabBalSocQ31)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(921, 352)
        Me.Panel3.TabIndex = 0
        '
        'TabBalSocQ31
        '
        Me.TabBalSocQ31.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.On
        Me.TabBalSocQ31.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalSocQ31.Location = New System.Drawing.Point(0, 0)
        Me.TabBalSocQ31.Name = "TabBalSocQ31"
        Me.TabBalSocQ31.Size = New System.Drawing.Size(921, 352)
        Me.TabBalSocQ31.TabIndex = 0
        '
        'tabQuadro_4
        '
        Me.tabQuadro_4.BackColor = System.Drawing.Color.White
        Me.tabQuadro_4.Controls.Add(Me.Panel1)
        Me.tabQuadro_4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQuadro_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabQuadro_4.Location = New System.Drawing.Point(0, 0)
        Me.tabQuadro_4.Name = "tabQuadro_4"
        Me.tabQuadro_4.Size = New System.Drawing.Size(921, 352)
        Me.tabQuadro_4.TabIndex = 3
        Me.tabQuadro_4.Text = "Q 4"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabBalSocQ41)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(921, 352)
        Me.Panel1.TabIndex = 0
        '
        'TabBalSocQ41
        '
        Me.TabBalSocQ41.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.On
        Me.TabBalSocQ41.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalSocQ41.Location = New System.Drawing.Point(0, 0)
        Me.TabBalSocQ41.Name = "TabBalSocQ41"
        Me.TabBalSocQ41.Size = New System.Drawing.Size(921, 352)
        Me.TabBalSocQ41.TabIndex = 0
        '
        'tabQuadro_5
        '
        Me.tabQuadro_5.BackColor = System.Drawing.Color.White
        Me.tabQuadro_5.Controls.Add(Me.Panel5)
        Me.tabQuadro_5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQuadro_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabQuadro_5.Location = New System.Drawing.Point(0, 0)
        Me.tabQuadro_5.Name = "tabQuadro_5"
        Me.tabQuadro_5.Size = New System.Drawing.Size(921, 352)
        Me.tabQuadro_5.TabIndex = 4
        Me.tabQuadro_5.Text = "Q 5"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TabBalSocQ51)
        Me.Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(921, 352)
        Me.Panel5.TabIndex = 0
        '
        'TabBalSocQ51
        '
        Me.TabBalSocQ51.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.On
        Me.TabBalSocQ51.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalSocQ51.Location = New System.Drawing.Point(0, 0)
        Me.TabBalSocQ51.Name = "TabBalSocQ51"
        Me.TabBalSocQ51.Size = New System.Drawing.Size(921, 352)
        Me.TabBalSocQ51.TabIndex = 0
        '
        'tabQuadro_6
        '
        Me.tabQuadro_6.BackColor = System.Drawing.Color.White
        Me.tabQuadro_6.Controls.Add(Me.Panel6)
        Me.tabQuadro_6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQuadro_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabQuadro_6.Location = New System.Drawing.Point(0, 0)
        Me.tabQuadro_6.Name = "tabQuadro_6"
        Me.tabQuadro_6.Size = New System.Drawing.Size(921, 352)
        Me.tabQuadro_6.TabIndex = 5
        Me.tabQuadro_6.Text = "Q 6"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TabBalSocQ61)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(921, 352)
        Me.Panel6.TabIndex = 0
        '
        'TabBalSocQ61
        '
        Me.TabBalSocQ61.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.On
        Me.TabBalSocQ61.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalSocQ61.Location = New System.Drawing.Point(0, 0)
        Me.TabBalSocQ61.Name = "TabBalSocQ61"
        Me.TabBalSocQ61.Size = New System.Drawing.Size(921, 352)
        Me.TabBalSocQ61.TabIndex = 0
        '
        'tabQuadro_9
        '
        Me.tabQuadro_9.BackColor = System.Drawing.Color.White
        Me.tabQuadro_9.Controls.Add(Me.Panel7)
        Me.tabQuadro_9.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQuadro_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabQuadro_9.Location = New System.Drawing.Point(0, 0)
        Me.tabQuadro_9.Name = "tabQuadro_9"
        Me.tabQuadro_9.Size = New System.Drawing.Size(921, 352)
        Me.tabQuadro_9.TabIndex = 6
        Me.tabQuadro_9.Text = "Q 9"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TabBalSocQ91)
        Me.Panel7.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(921, 352)
        Me.Panel7.TabIndex = 0
        '
        'TabBalSocQ91
        '
        Me.TabBalSocQ91.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.On
        Me.TabBalSocQ91.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalSocQ91.Location = New System.Drawing.Point(0, 0)
        Me.TabBalSocQ91.Name = "TabBalSocQ91"
        Me.TabBalSocQ91.Size = New System.Drawing.Size(921, 352)
        Me.TabBalSocQ91.TabIndex = 0
        '
        'MenuBalancoSoc
        '
        Me.Controls.Add(Me.TabMapas)
        Me.Size = New System.Drawing.Size(929, 378)
        CType(Me.TabMapas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMapas.ResumeLayout(False)
        Me.tabQuadro_1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.tabQuadro_2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.tabQuadro_3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.tabQuadro_4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tabQuadro_5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.tabQuadro_6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.tabQuadro_9.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabMapas As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabQuadro_2 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents tabQuadro_1 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabBalSocQ11 As Pessoal.TabBalSocQ1
    Friend WithEvents tabQuadro_4 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabBalSocQ21 As Pessoal.TabBalSocQ2
    Friend WithEvents TabBalSocQ41 As Pessoal.TabBalSocQ4
    Friend WithEvents tabQuadro_3 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabBalSocQ31 As Pessoal.TabBalSocQ3
    Friend WithEvents tabQuadro_5 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel5 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabBalSocQ51 As Pessoal.TabBalSocQ5
    Friend WithEvents tabQuadro_6 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabBalSocQ61 As Pessoal.TabBalSocQ2
    Friend WithEvents tabQuadro_9 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel7 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabBalSocQ91 As Pessoal.TabBalSocQ9

End Class
