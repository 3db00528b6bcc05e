<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuGestaoUtilizadores
    Inherits UserControlWithAnoLectivo


    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabUtilizadores = New Gizmox.WebGUI.Forms.TabControl
        Me.tabGestaoUtilizadores = New Gizmox.WebGUI.Forms.TabPage
        Me.GestaoUtilizadores1 = New Pessoal.MenuUtilizadores
        Me.tabAcessos = New Gizmox.WebGUI.Forms.TabPage
        Me.AcessoMenus1 = New Pessoal.AcessoMenus
        Me.tabAcessosUtil = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuControloAcessos1 = New Pessoal.MenuControloAcessos
        Me.tabDiretorCiclo = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuDiretorCiclo1 = New Pessoal.MenuDiretorCiclo
        Me.tabAlteracaoUtilizador = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuAlteracaoUtilizadores1 = New Pessoal.MenuAlteracoesUtilizadores
        CType(Me.TabUtilizadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabUtilizadores.SuspendLayout()
        Me.tabGestaoUtilizadores.SuspendLayout()
        Me.tabAcessos.SuspendLayout()
        Me.tabAcessosUtil.SuspendLayout()
        Me.tabDiretorCiclo.SuspendLayout()
        Me.tabAlteracaoUtilizador.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabUtilizadores
        '
        Me.TabUtilizadores.Controls.Add(Me.tabGestaoUtilizadores)
        Me.TabUtilizadores.Controls.Add(Me.tabAcessos)
        Me.TabUtilizadores.Controls.Add(Me.tabAcessosUtil)
        Me.TabUtilizadores.Controls.Add(Me.tabDiretorCiclo)
        Me.TabUtilizadores.Controls.Add(Me.tabAlteracaoUtilizador)
        Me.TabUtilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabUtilizadores.Location = New System.Drawing.Point(0, 0)
        Me.TabUtilizadores.Name = "TabUtilizadores"
        Me.TabUtilizadores.SelectedIndex = 0
        Me.TabUtilizadores.Size = New System.Drawing.Size(1240, 643)
        Me.TabUtilizadores.TabIndex = 0
        '
        'tabGestaoUtilizadores
        '
        Me.tabGestaoUtilizadores.BackColor = System.Drawing.Color.White
        Me.tabGestaoUtilizadores.Controls.Add(Me.GestaoUtilizadores1)
        Me.tabGestaoUtilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabGestaoUtilizadores.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabGestaoUtilizadores.Location = New System.Drawing.Point(4, 22)
        Me.tabGestaoUtilizadores.Name = "tabGestaoUtilizadores"
        Me.tabGestaoUtilizadores.Size = New System.Drawing.Size(1232, 617)
        Me.tabGestaoUtilizadores.TabIndex = 0
        Me.tabGestaoUtilizadores.Text = "Gestão Utilizadores"
        '
        'GestaoUtilizadores1
        '
        Me.GestaoUtilizadores1.AnoCivil = 0
        Me.GestaoUtilizadores1.Anolectivo = 0
        Me.GestaoUtilizadores1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.GestaoUtilizadores1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GestaoUtilizadores1.Location = New System.Drawing.Point(0, 0)
        Me.GestaoUtilizadores1.Name = "GestaoUtilizadores1"
        Me.GestaoUtilizadores1.Size = New System.Drawing.Size(1232, 617)
        Me.GestaoUtilizadores1.TabIndex = 0
        '
        'tabAcessos
        '
        Me.tabAcessos.BackColor = System.Drawing.Color.White
        Me.tabAcessos.Controls.Add(Me.AcessoMenus1)
        Me.tabAcessos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabAcessos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabAcessos.Location = New System.Drawing.Point(4, 22)
        Me.tabAcessos.Name = "tabAcessos"
        Me.tabAcessos.Size = New System.Drawing.Size(1232, 617)
        Me.tabAcessos.TabIndex = 1
        Me.tabAcessos.Text = "Acessos Perfis"
        '
        'AcessoMenus1
        '
        Me.AcessoMenus1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.AcessoMenus1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.AcessoMenus1.Location = New System.Drawing.Point(0, 0)
        Me.AcessoMenus1.Name = "AcessoMenus1"
        Me.AcessoMenus1.Size = New System.Drawing.Size(1232, 592)
        Me.AcessoMenus1.TabIndex = 0
        '
        'tabAcessosUtil
        '
        Me.tabAcessosUtil.Controls.Add(Me.MenuControloAcessos1)
        Me.tabAcessosUtil.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabAcessosUtil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabAcessosUtil.Location = New System.Drawing.Point(0, 0)
        Me.tabAcessosUtil.Name = "tabAcessosUtil"
        Me.tabAcessosUtil.Size = New System.Drawing.Size(1232, 617)
        Me.tabAcessosUtil.TabIndex = 2
        Me.tabAcessosUtil.Text = "Acesso Utilizadores"
        '
        'MenuControloAcessos1
        '
        Me.MenuControloAcessos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.MenuControloAcessos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuControloAcessos1.Location = New System.Drawing.Point(0, 0)
        Me.MenuControloAcessos1.Name = "MenuControloAcessos1"
        Me.MenuControloAcessos1.Size = New System.Drawing.Size(1232, 617)
        Me.MenuControloAcessos1.TabIndex = 0
        '
        'tabDiretorCiclo
        '
        Me.tabDiretorCiclo.Controls.Add(Me.MenuDiretorCiclo1)
        Me.tabDiretorCiclo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabDiretorCiclo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabDiretorCiclo.Location = New System.Drawing.Point(0, 0)
        Me.tabDiretorCiclo.Name = "tabDiretorCiclo"
        Me.tabDiretorCiclo.Size = New System.Drawing.Size(1232, 617)
        Me.tabDiretorCiclo.TabIndex = 3
        Me.tabDiretorCiclo.Text = "Diretores de Ciclo"
        '
        'MenuDiretorCiclo1
        '
        Me.MenuDiretorCiclo1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.MenuDiretorCiclo1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuDiretorCiclo1.Location = New System.Drawing.Point(0, 0)
        Me.MenuDiretorCiclo1.Name = "MenuDiretorCiclo1"
        Me.MenuDiretorCiclo1.Size = New System.Drawing.Size(1232, 617)
        Me.MenuDiretorCiclo1.TabIndex = 0
        '
        'tabAlteracaoUtilizador
        '
        Me.tabAlteracaoUtilizador.Controls.Add(Me.MenuAlteracaoUtilizadores1)
        Me.tabAlteracaoUtilizador.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabAlteracaoUtilizador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabAlteracaoUtilizador.Location = New System.Drawing.Point(0, 0)
        Me.tabAlteracaoUtilizador.Name = "tabAlteracaoUtilizador"
        Me.tabAlteracaoUtilizador.Size = New System.Drawing.Size(1232, 617)
        Me.tabAlteracaoUtilizador.TabIndex = 4
        Me.tabAlteracaoUtilizador.Text = "Alterações Feitas P/ Utilizadores"
        '
        'MenuAlteracaoUtilizadores1
        '
        Me.MenuAlteracaoUtilizadores1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.MenuAlteracaoUtilizadores1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuAlteracaoUtilizadores1.Location = New System.Drawing.Point(0, 0)
        Me.MenuAlteracaoUtilizadores1.Name = "MenuAlteracaoUtilizadores1"
        Me.MenuAlteracaoUtilizadores1.Size = New System.Drawing.Size(1232, 617)
        Me.MenuAlteracaoUtilizadores1.TabIndex = 0
        '
        'MenuGestaoUtilizadores
        '
        Me.Controls.Add(Me.TabUtilizadores)
        Me.Size = New System.Drawing.Size(1240, 643)
        CType(Me.TabUtilizadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabUtilizadores.ResumeLayout(False)
        Me.tabGestaoUtilizadores.ResumeLayout(False)
        Me.tabAcessos.ResumeLayout(False)
        Me.tabAcessosUtil.ResumeLayout(False)
        Me.tabDiretorCiclo.ResumeLayout(False)
        Me.tabAlteracaoUtilizador.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabUtilizadores As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabGestaoUtilizadores As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabAcessos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents GestaoUtilizadores1 As Pessoal.MenuUtilizadores
    Friend WithEvents AcessoMenus1 As Pessoal.AcessoMenus
    Friend WithEvents tabAcessosUtil As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuControloAcessos1 As Pessoal.MenuControloAcessos
    Friend WithEvents tabDiretorCiclo As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuDiretorCiclo1 As Pessoal.MenuDiretorCiclo
    Friend WithEvents tabAlteracaoUtilizador As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuAlteracaoUtilizadores1 As Pessoal.MenuAlteracoesUtilizadores

End Class
