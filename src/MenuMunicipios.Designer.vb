<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuMunicipios
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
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
        Me.TabP = New Gizmox.WebGUI.Forms.TabControl
        Me.TabFuncionarios = New Gizmox.WebGUI.Forms.TabPage
        Me.tabVencimentos = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuMunicipioVenc1 = New Pessoal.MenuMunicipioVenc
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.MenuFuncionariosMunicipios1 = New Pessoal.MenuFuncionariosMunicipios
        CType(Me.TabP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP.SuspendLayout()
        Me.TabFuncionarios.SuspendLayout()
        Me.tabVencimentos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabP
        '
        Me.TabP.Controls.Add(Me.TabFuncionarios)
        Me.TabP.Controls.Add(Me.tabVencimentos)
        Me.TabP.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabP.Location = New System.Drawing.Point(0, 0)
        Me.TabP.Name = "TabP"
        Me.TabP.SelectedIndex = 0
        Me.TabP.Size = New System.Drawing.Size(1000, 400)
        Me.TabP.TabIndex = 0
        '
        'TabFuncionarios
        '
        Me.TabFuncionarios.BackColor = System.Drawing.Color.White
        Me.TabFuncionarios.Controls.Add(Me.MenuFuncionariosMunicipios1)
        Me.TabFuncionarios.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabFuncionarios.ForeColor = System.Drawing.Color.Black
        Me.TabFuncionarios.Location = New System.Drawing.Point(0, 0)
        Me.TabFuncionarios.Name = "TabFuncionarios"
        Me.TabFuncionarios.Size = New System.Drawing.Size(992, 374)
        Me.TabFuncionarios.TabIndex = 0
        Me.TabFuncionarios.Text = "Funcionários"
        '
        'tabVencimentos
        '
        Me.tabVencimentos.BackColor = System.Drawing.Color.White
        Me.tabVencimentos.Controls.Add(Me.MenuMunicipioVenc1)
        Me.tabVencimentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabVencimentos.ForeColor = System.Drawing.Color.Black
        Me.tabVencimentos.Location = New System.Drawing.Point(0, 0)
        Me.tabVencimentos.Name = "tabVencimentos"
        Me.tabVencimentos.Size = New System.Drawing.Size(992, 374)
        Me.tabVencimentos.TabIndex = 1
        Me.tabVencimentos.Text = "Vencimentos"
        '
        'MenuMunicipioVenc1
        '
        Me.MenuMunicipioVenc1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuMunicipioVenc1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuMunicipioVenc1.Location = New System.Drawing.Point(0, 0)
        Me.MenuMunicipioVenc1.Name = "MenuMunicipioVenc1"
        Me.MenuMunicipioVenc1.Size = New System.Drawing.Size(992, 351)
        Me.MenuMunicipioVenc1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabP)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 400)
        Me.Panel2.TabIndex = 2
        '
        'MenuFuncionariosMunicipios1
        '
        Me.MenuFuncionariosMunicipios1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuFuncionariosMunicipios1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuFuncionariosMunicipios1.Location = New System.Drawing.Point(0, 0)
        Me.MenuFuncionariosMunicipios1.Name = "MenuFuncionariosMunicipios1"
        Me.MenuFuncionariosMunicipios1.Size = New System.Drawing.Size(992, 374)
        Me.MenuFuncionariosMunicipios1.TabIndex = 0
        '
        'MenuMunicipios
        '
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(1000, 400)
        CType(Me.TabP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP.ResumeLayout(False)
        Me.TabFuncionarios.ResumeLayout(False)
        Me.tabVencimentos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabP As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabVencimentos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuMunicipioVenc1 As Pessoal.MenuMunicipioVenc
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabFuncionarios As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuFuncionariosMunicipios1 As Pessoal.MenuFuncionariosMunicipios

End Class
