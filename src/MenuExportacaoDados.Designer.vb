<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuExportacaoDados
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
        Me.TabPExp = New Gizmox.WebGUI.Forms.TabControl()
        Me.TabReqFundos = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuMisi1 = New Pessoal.MenuMISI()
        Me.tabPessoalDocenteND = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuIGEFE1 = New Pessoal.MenuIGEFE()
        Me.TabPSepa = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuIGEFE_SEPA1 = New Pessoal.MenuIGEFESEPA()
        Me.TabPMunicipio = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuMunicipio1 = New Pessoal.MenuMunicipios()
        Me.TabPMunicipioEVVOTOR = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuMunicipioEVVOTOR1 = New Pessoal.MenuFuncionariosEVVOTOR()
        Me.TabPMunicipioSIGA = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuMunicipioSIGA1 = New Pessoal.MenuMunicipioSIGA_V2()
        Me.TabSIOE = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuSIOE = New Pessoal.MenuSIOE()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabPReact = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuPessoalReact1 = New Pessoal.MenuReact()
        CType(Me.TabPExp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPExp.SuspendLayout()
        Me.TabReqFundos.SuspendLayout()
        Me.tabPessoalDocenteND.SuspendLayout()
        Me.TabPSepa.SuspendLayout()
        Me.TabPMunicipio.SuspendLayout()
        Me.TabPMunicipioEVVOTOR.SuspendLayout()
        Me.TabPMunicipioSIGA.SuspendLayout()
        Me.TabSIOE.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPReact.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPExp
        '
        Me.TabPExp.Controls.Add(Me.TabReqFundos)
        Me.TabPExp.Controls.Add(Me.tabPessoalDocenteND)
        Me.TabPExp.Controls.Add(Me.TabPSepa)
        Me.TabPExp.Controls.Add(Me.TabPMunicipio)
        Me.TabPExp.Controls.Add(Me.TabPMunicipioEVVOTOR)
        Me.TabPExp.Controls.Add(Me.TabPMunicipioSIGA)
        Me.TabPExp.Controls.Add(Me.TabSIOE)
        Me.TabPExp.Controls.Add(Me.TabPReact)
        Me.TabPExp.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPExp.Location = New System.Drawing.Point(0, 0)
        Me.TabPExp.Name = "TabPExp"
        Me.TabPExp.SelectedIndex = 0
        Me.TabPExp.Size = New System.Drawing.Size(1000, 400)
        Me.TabPExp.TabIndex = 0
        '
        'TabReqFundos
        '
        Me.TabReqFundos.BackColor = System.Drawing.Color.White
        Me.TabReqFundos.Controls.Add(Me.MenuMisi1)
        Me.TabReqFundos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabReqFundos.ForeColor = System.Drawing.Color.Black
        Me.TabReqFundos.HeaderToolTip = "Exportação da Requisição de Fundos"
        Me.TabReqFundos.Location = New System.Drawing.Point(0, 0)
        Me.TabReqFundos.Name = "TabReqFundos"
        Me.TabReqFundos.Size = New System.Drawing.Size(992, 374)
        Me.TabReqFundos.TabIndex = 0
        Me.TabReqFundos.Text = "Requisição Fundos"
        '
        'MenuMisi1
        '
        Me.MenuMisi1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.MenuMisi1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuMisi1.Location = New System.Drawing.Point(0, 0)
        Me.MenuMisi1.Name = "MenuMisi1"
        Me.MenuMisi1.Size = New System.Drawing.Size(992, 374)
        Me.MenuMisi1.TabIndex = 0
        '
        'tabPessoalDocenteND
        '
        Me.tabPessoalDocenteND.BackColor = System.Drawing.Color.White
        Me.tabPessoalDocenteND.Controls.Add(Me.MenuIGEFE1)
        Me.tabPessoalDocenteND.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabPessoalDocenteND.ForeColor = System.Drawing.Color.Black
        Me.tabPessoalDocenteND.HeaderToolTip = "Exportação de dados de pessoal docente e não docente"
        Me.tabPessoalDocenteND.Location = New System.Drawing.Point(0, 0)
        Me.tabPessoalDocenteND.Name = "tabPessoalDocenteND"
        Me.tabPessoalDocenteND.Size = New System.Drawing.Size(992, 374)
        Me.tabPessoalDocenteND.TabIndex = 1
        Me.tabPessoalDocenteND.Text = "Dados PD / PND"
        '
        'MenuIGEFE1
        '
        Me.MenuIGEFE1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.MenuIGEFE1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuIGEFE1.Location = New System.Drawing.Point(0, 0)
        Me.MenuIGEFE1.Name = "MenuIGEFE1"
        Me.MenuIGEFE1.Size = New System.Drawing.Size(992, 351)
        Me.MenuIGEFE1.TabIndex = 0
        '
        'TabPSepa
        '
        Me.TabPSepa.BackColor = System.Drawing.Color.White
        Me.TabPSepa.Controls.Add(Me.MenuIGEFE_SEPA1)
        Me.TabPSepa.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPSepa.ForeColor = System.Drawing.Color.Black
        Me.TabPSepa.HeaderToolTip = "Exportação do ficheiro SEPA"
        Me.TabPSepa.Location = New System.Drawing.Point(0, 0)
        Me.TabPSepa.Name = "TabPSepa"
        Me.TabPSepa.Size = New System.Drawing.Size(992, 374)
        Me.TabPSepa.TabIndex = 2
        Me.TabPSepa.Text = "IGEFE - SEPA"
        '
        'MenuIGEFE_SEPA1
        '
        Me.MenuIGEFE_SEPA1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.MenuIGEFE_SEPA1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuIGEFE_SEPA1.Location = New System.Drawing.Point(0, 0)
        Me.MenuIGEFE_SEPA1.Name = "MenuIGEFE_SEPA1"
        Me.MenuIGEFE_SEPA1.Size = New System.Drawing.Size(992, 374)
        Me.MenuIGEFE_SEPA1.TabIndex = 0
        '
        'TabPMunicipio
        '
        Me.TabPMunicipio.BackColor = System.Drawing.Color.White
        Me.TabPMunicipio.Controls.Add(Me.MenuMunicipio1)
        Me.TabPMunicipio.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPMunicipio.ForeColor = System.Drawing.Color.Black
        Me.TabPMunicipio.HeaderToolTip = "Exportação de dados para o Município"
        Me.TabPMunicipio.Location = New System.Drawing.Point(0, 0)
        Me.TabPMunicipio.Name = "TabPMunicipio"
        Me.TabPMunicipio.Size = New System.Drawing.Size(992, 374)
        Me.TabPMunicipio.TabIndex = 3
        Me.TabPMunicipio.Text = "Município"
        '
        'MenuMunicipio1
        '
        Me.MenuMunicipio1.AnoCivil = 0
        Me.MenuMunicipio1.Anolectivo = 0
        Me.MenuMunicipio1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.MenuMunicipio1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuMunicipio1.Location = New System.Drawing.Point(0, 0)
        Me.MenuMunicipio1.Name = "MenuMunicipio1"
        Me.MenuMunicipio1.Size = New System.Drawing.Size(992, 374)
        Me.MenuMunicipio1.TabIndex = 0
        '
        'TabPMunicipioEVVOTOR
        '
        Me.TabPMunicipioEVVOTOR.BackColor = System.Drawing.Color.White
        Me.TabPMunicipioEVVOTOR.Controls.Add(Me.MenuMunicipioEVVOTOR1)
        Me.TabPMunicipioEVVOTOR.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPMunicipioEVVOTOR.ForeColor = System.Drawing.Color.Black
        Me.TabPMunicipioEVVOTOR.HeaderToolTip = "Exportação de dados para o Município"
        Me.TabPMunicipioEVVOTOR.Location = New System.Drawing.Point(0, 0)
        Me.TabPMunicipioEVVOTOR.Name = "TabPMunicipioEVVOTOR"
        Me.TabPMunicipioEVVOTOR.Size = New System.Drawing.Size(992, 374)
        Me.TabPMunicipioEVVOTOR.TabIndex = 4
        Me.TabPMunicipioEVVOTOR.Text = "Município EVVOTOR"
        '
        'MenuMunicipioEVVOTOR1
        '
        Me.MenuMunicipioEVVOTOR1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.MenuMunicipioEVVOTOR1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuMunicipioEVVOTOR1.Location = New System.Drawing.Point(0, 0)
        Me.MenuMunicipioEVVOTOR1.Name = "MenuMunicipioEVVOTOR1"
        Me.MenuMunicipioEVVOTOR1.Size = New System.Drawing.Size(992, 374)
        Me.MenuMunicipioEVVOTOR1.TabIndex = 0
        '
        'TabPMunicipioSIGA
        '
        Me.TabPMunicipioSIGA.BackColor = System.Drawing.Color.White
        Me.TabPMunicipioSIGA.Controls.Add(Me.MenuMunicipioSIGA1)
        Me.TabPMunicipioSIGA.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPMunicipioSIGA.ForeColor = System.Drawing.Color.Black
        Me.TabPMunicipioSIGA.Location = New System.Drawing.Point(0, 0)
        Me.TabPMunicipioSIGA.Name = "TabPMunicipioSIGA"
        Me.TabPMunicipioSIGA.Size = New System.Drawing.Size(992, 374)
        Me.TabPMunicipioSIGA.TabIndex = 5
        Me.TabPMunicipioSIGA.Text = "Município (SIGA)"
        '
        'MenuMunicipioSIGA1
        '
        Me.MenuMunicipioSIGA1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.MenuMunicipioSIGA1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuMunicipioSIGA1.Location = New System.Drawing.Point(0, 0)
        Me.MenuMunicipioSIGA1.Name = "MenuMunicipioSIGA1"
        Me.MenuMunicipioSIGA1.Size = New System.Drawing.Size(992, 374)
        Me.MenuMunicipioSIGA1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabPExp)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 400)
        Me.Panel2.TabIndex = 2
        '
        'TabPReact
        '
        Me.TabPReact.Controls.Add(Me.MenuPessoalReact1)
        Me.TabPReact.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPReact.ForeColor = System.Drawing.Color.Black
        Me.TabPReact.Location = New System.Drawing.Point(0, 0)
        Me.TabPReact.Name = "TabPReact"
        Me.TabPReact.Size = New System.Drawing.Size(992, 374)
        Me.TabPReact.TabIndex = 6
        Me.TabPReact.Text = "REACT"
        '
        'TabSIOE
        '
        Me.TabSIOE.BackColor = System.Drawing.Color.White
        Me.TabSIOE.Controls.Add(Me.MenuSIOE)
        Me.TabSIOE.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabSIOE.ForeColor = System.Drawing.Color.Black
        Me.TabSIOE.HeaderToolTip = "Exportação do ficheiro SIOE"
        Me.TabSIOE.Location = New System.Drawing.Point(0, 0)
        Me.TabSIOE.Name = "TabSIOE"
        Me.TabSIOE.Size = New System.Drawing.Size(992, 374)
        Me.TabSIOE.TabIndex = 6
        Me.TabSIOE.Text = "SIOE"
        '
        'MenuPessoalReact1
        '
        Me.MenuPessoalReact1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.MenuPessoalReact1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuPessoalReact1.Location = New System.Drawing.Point(0, 0)
        Me.MenuPessoalReact1.Name = "MenuPessoalReact1"
        Me.MenuPessoalReact1.Size = New System.Drawing.Size(992, 374)
        Me.MenuPessoalReact1.TabIndex = 0
        '
        'MenuExportacaoDados
        '
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(1000, 400)
        CType(Me.TabPExp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPExp.ResumeLayout(False)
        Me.TabReqFundos.ResumeLayout(False)
        Me.tabPessoalDocenteND.ResumeLayout(False)
        Me.TabPSepa.ResumeLayout(False)
        Me.TabPMunicipio.ResumeLayout(False)
        Me.TabPMunicipioEVVOTOR.ResumeLayout(False)
        Me.TabPMunicipioSIGA.ResumeLayout(False)
        Me.TabSIOE.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPReact.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabPExp As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabPessoalDocenteND As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuIGEFE1 As Pessoal.MenuIGEFE
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabReqFundos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuMisi1 As Pessoal.MenuMISI
    Friend WithEvents TabPSepa As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuIGEFE_SEPA1 As Pessoal.MenuIGEFESEPA
    Friend WithEvents TabPMunicipio As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuMunicipio1 As Pessoal.MenuMunicipios
    Friend WithEvents TabPMunicipioEVVOTOR As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuMunicipioEVVOTOR1 As Pessoal.MenuFuncionariosEVVOTOR
    Friend WithEvents TabPMunicipioSIGA As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuMunicipioSIGA1 As Pessoal.MenuMunicipioSIGA_V2
    Friend WithEvents TabSIOE As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuSIOE As Pessoal.MenuSIOE
    Friend WithEvents TabPReact As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuPessoalReact1 As Pessoal.MenuReact
End Class
