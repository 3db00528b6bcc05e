<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuDiversos
    Inherits Pessoal.UserControlWithAnoLectivo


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
        Me.TabGestao = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabEscola = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.DadosEscola1 = New Pessoal.DadosEscola()
        Me.tabConfiguracoes = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuConfiguracoes1 = New Pessoal.MenuConfiguracoes()
        Me.tabUtilizadores = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuUtilizadores1 = New Pessoal.MenuGestaoUtilizadores()
        Me.TabTabelasConfig = New Gizmox.WebGUI.Forms.TabPage()
        Me.TabsFaltas1 = New Pessoal.TabsFaltas()
        Me.tabEmails = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuEmails1 = New Pessoal.MenuEmails()
        Me.tabFotos = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuFotos1 = New Pessoal.MenuFotos()
        Me.TabAuxilios = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuAuxilios1 = New Pessoal.MenuAuxilios()
        Me.TabPExportacaoDados = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuExportacaoDados1 = New Pessoal.MenuExportacaoDados()
        Me.TabPMunicipios = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabPMunicipiosEVVOTOR = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.BarraImpressoesVencimentos1 = New Pessoal.BarraImpressoesVencimentos()
        Me.tabTabelas = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        CType(Me.TabGestao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGestao.SuspendLayout()
        Me.tabEscola.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabConfiguracoes.SuspendLayout()
        Me.tabUtilizadores.SuspendLayout()
        Me.TabTabelasConfig.SuspendLayout()
        Me.tabEmails.SuspendLayout()
        Me.tabFotos.SuspendLayout()
        Me.TabAuxilios.SuspendLayout()
        Me.TabPExportacaoDados.SuspendLayout()
        Me.TabPMunicipios.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPMunicipiosEVVOTOR.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(0, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(992, 351)
        Label4.TabIndex = 0
        Label4.Text = "Esta funcionalidade passou para o menu ""Diversos » Exportação Dados » Município"""
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(992, 351)
        Label1.TabIndex = 0
        Label1.Text = "Esta funcionalidade passou para o menu ""Diversos » Exportação Dados » Município"""
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabGestao
        '
        Me.TabGestao.Controls.Add(Me.tabEscola)
        Me.TabGestao.Controls.Add(Me.tabConfiguracoes)
        Me.TabGestao.Controls.Add(Me.tabUtilizadores)
        Me.TabGestao.Controls.Add(Me.TabTabelasConfig)
        Me.TabGestao.Controls.Add(Me.tabEmails)
        Me.TabGestao.Controls.Add(Me.tabFotos)
        Me.TabGestao.Controls.Add(Me.TabAuxilios)
        Me.TabGestao.Controls.Add(Me.TabPExportacaoDados)
        Me.TabGestao.Controls.Add(Me.TabPMunicipios)
        Me.TabGestao.Controls.Add(Me.TabPMunicipiosEVVOTOR)
        Me.TabGestao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabGestao.Location = New System.Drawing.Point(0, 0)
        Me.TabGestao.Name = "TabGestao"
        Me.TabGestao.SelectedIndex = 0
        Me.TabGestao.Size = New System.Drawing.Size(1000, 377)
        Me.TabGestao.TabIndex = 0
        '
        'tabEscola
        '
        Me.tabEscola.Controls.Add(Me.Panel1)
        Me.tabEscola.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabEscola.Location = New System.Drawing.Point(0, 0)
        Me.tabEscola.Name = "tabEscola"
        Me.tabEscola.Size = New System.Drawing.Size(992, 347)
        Me.tabEscola.TabIndex = 0
        Me.tabEscola.Text = "Escola"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.DadosEscola1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 374)
        Me.Panel1.TabIndex = 1
        '
        'DadosEscola1
        '
        Me.DadosEscola1.AnoCivil = 0
        Me.DadosEscola1.Anolectivo = 0
        Me.DadosEscola1.AutoScroll = True
        Me.DadosEscola1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DadosEscola1.Location = New System.Drawing.Point(0, 0)
        Me.DadosEscola1.Name = "DadosEscola1"
        Me.DadosEscola1.Size = New System.Drawing.Size(976, 490)
        Me.DadosEscola1.TabIndex = 0
        '
        'tabConfiguracoes
        '
        Me.tabConfiguracoes.Controls.Add(Me.MenuConfiguracoes1)
        Me.tabConfiguracoes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabConfiguracoes.Location = New System.Drawing.Point(0, 0)
        Me.tabConfiguracoes.Name = "tabConfiguracoes"
        Me.tabConfiguracoes.Size = New System.Drawing.Size(992, 347)
        Me.tabConfiguracoes.TabIndex = 1
        Me.tabConfiguracoes.Text = "Configurações"
        '
        'MenuConfiguracoes1
        '
        Me.MenuConfiguracoes1.AnoCivil = 0
        Me.MenuConfiguracoes1.Anolectivo = 0
        Me.MenuConfiguracoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuConfiguracoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuConfiguracoes1.Location = New System.Drawing.Point(0, 0)
        Me.MenuConfiguracoes1.Name = "MenuConfiguracoes1"
        Me.MenuConfiguracoes1.Size = New System.Drawing.Size(992, 347)
        Me.MenuConfiguracoes1.TabIndex = 0
        '
        'tabUtilizadores
        '
        Me.tabUtilizadores.Controls.Add(Me.MenuUtilizadores1)
        Me.tabUtilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabUtilizadores.Location = New System.Drawing.Point(4, 22)
        Me.tabUtilizadores.Name = "tabUtilizadores"
        Me.tabUtilizadores.Size = New System.Drawing.Size(992, 347)
        Me.tabUtilizadores.TabIndex = 2
        Me.tabUtilizadores.Text = "Utilizadores"
        '
        'MenuUtilizadores1
        '
        Me.MenuUtilizadores1.AnoCivil = 0
        Me.MenuUtilizadores1.Anolectivo = 0
        Me.MenuUtilizadores1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuUtilizadores1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuUtilizadores1.Location = New System.Drawing.Point(0, 0)
        Me.MenuUtilizadores1.Name = "MenuUtilizadores1"
        Me.MenuUtilizadores1.Size = New System.Drawing.Size(992, 347)
        Me.MenuUtilizadores1.TabIndex = 0
        '
        'TabTabelasConfig
        '
        Me.TabTabelasConfig.Controls.Add(Me.TabsFaltas1)
        Me.TabTabelasConfig.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabTabelasConfig.Location = New System.Drawing.Point(0, 0)
        Me.TabTabelasConfig.Name = "TabTabelasConfig"
        Me.TabTabelasConfig.Size = New System.Drawing.Size(992, 347)
        Me.TabTabelasConfig.TabIndex = 3
        Me.TabTabelasConfig.Text = "Tabelas"
        '
        'TabsFaltas1
        '
        Me.TabsFaltas1.AnoCivil = 0
        Me.TabsFaltas1.Anolectivo = 0
        Me.TabsFaltas1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TabsFaltas1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabsFaltas1.Location = New System.Drawing.Point(0, 0)
        Me.TabsFaltas1.Name = "TabsFaltas1"
        Me.TabsFaltas1.Size = New System.Drawing.Size(992, 347)
        Me.TabsFaltas1.TabIndex = 0
        '
        'tabEmails
        '
        Me.tabEmails.Controls.Add(Me.MenuEmails1)
        Me.tabEmails.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabEmails.Location = New System.Drawing.Point(0, 0)
        Me.tabEmails.Name = "tabEmails"
        Me.tabEmails.Size = New System.Drawing.Size(992, 351)
        Me.tabEmails.TabIndex = 4
        Me.tabEmails.Text = "Emails"
        '
        'MenuEmails1
        '
        Me.MenuEmails1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuEmails1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuEmails1.Location = New System.Drawing.Point(0, 0)
        Me.MenuEmails1.Name = "MenuEmails1"
        Me.MenuEmails1.Size = New System.Drawing.Size(992, 351)
        Me.MenuEmails1.TabIndex = 0
        '
        'tabFotos
        '
        Me.tabFotos.Controls.Add(Me.MenuFotos1)
        Me.tabFotos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabFotos.Location = New System.Drawing.Point(0, 0)
        Me.tabFotos.Name = "tabFotos"
        Me.tabFotos.Size = New System.Drawing.Size(992, 351)
        Me.tabFotos.TabIndex = 5
        Me.tabFotos.Text = "Fotos"
        '
        'MenuFotos1
        '
        Me.MenuFotos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuFotos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuFotos1.Location = New System.Drawing.Point(0, 0)
        Me.MenuFotos1.Name = "MenuFotos1"
        Me.MenuFotos1.Size = New System.Drawing.Size(992, 351)
        Me.MenuFotos1.TabIndex = 0
        '
        'TabAuxilios
        '
        Me.TabAuxilios.Controls.Add(Me.MenuAuxilios1)
        Me.TabAuxilios.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabAuxilios.Location = New System.Drawing.Point(0, 0)
        Me.TabAuxilios.Name = "TabAuxilios"
        Me.TabAuxilios.Size = New System.Drawing.Size(992, 351)
        Me.TabAuxilios.TabIndex = 6
        Me.TabAuxilios.Text = "Auxílios"
        '
        'MenuAuxilios1
        '
        Me.MenuAuxilios1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuAuxilios1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuAuxilios1.Location = New System.Drawing.Point(0, 0)
        Me.MenuAuxilios1.Name = "MenuAuxilios1"
        Me.MenuAuxilios1.Size = New System.Drawing.Size(992, 351)
        Me.MenuAuxilios1.TabIndex = 0
        '
        'TabPExportacaoDados
        '
        Me.TabPExportacaoDados.Controls.Add(Me.MenuExportacaoDados1)
        Me.TabPExportacaoDados.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPExportacaoDados.Location = New System.Drawing.Point(0, 0)
        Me.TabPExportacaoDados.Name = "TabPExportacaoDados"
        Me.TabPExportacaoDados.Size = New System.Drawing.Size(992, 351)
        Me.TabPExportacaoDados.TabIndex = 7
        Me.TabPExportacaoDados.Text = "Exportação Dados"
        '
        'MenuExportacaoDados1
        '
        Me.MenuExportacaoDados1.AnoCivil = 0
        Me.MenuExportacaoDados1.Anolectivo = 0
        Me.MenuExportacaoDados1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuExportacaoDados1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuExportacaoDados1.Location = New System.Drawing.Point(0, 0)
        Me.MenuExportacaoDados1.Name = "MenuExportacaoDados1"
        Me.MenuExportacaoDados1.Size = New System.Drawing.Size(992, 351)
        Me.MenuExportacaoDados1.TabIndex = 0
        '
        'TabPMunicipios
        '
        Me.TabPMunicipios.Controls.Add(Me.Panel3)
        Me.TabPMunicipios.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPMunicipios.Location = New System.Drawing.Point(0, 0)
        Me.TabPMunicipios.Name = "TabPMunicipios"
        Me.TabPMunicipios.Size = New System.Drawing.Size(992, 351)
        Me.TabPMunicipios.TabIndex = 8
        Me.TabPMunicipios.Text = "Municípios"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Label4)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(992, 351)
        Me.Panel3.TabIndex = 0
        '
        'TabPMunicipiosEVVOTOR
        '
        Me.TabPMunicipiosEVVOTOR.Controls.Add(Me.Panel4)
        Me.TabPMunicipiosEVVOTOR.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPMunicipiosEVVOTOR.Location = New System.Drawing.Point(0, 0)
        Me.TabPMunicipiosEVVOTOR.Name = "TabPMunicipiosEVVOTOR"
        Me.TabPMunicipiosEVVOTOR.Size = New System.Drawing.Size(992, 347)
        Me.TabPMunicipiosEVVOTOR.TabIndex = 9
        Me.TabPMunicipiosEVVOTOR.Text = "Municípios EVVOTOR"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Label1)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 351)
        Me.Panel4.TabIndex = 0
        '
        'BarraImpressoesVencimentos1
        '
        Me.BarraImpressoesVencimentos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoesVencimentos1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.BarraImpressoesVencimentos1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoesVencimentos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoesVencimentos1.Location = New System.Drawing.Point(0, 375)
        Me.BarraImpressoesVencimentos1.Name = "BarraImpressoesVencimentos1"
        Me.BarraImpressoesVencimentos1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoesVencimentos1.TabIndex = 1
        '
        'tabTabelas
        '
        Me.tabTabelas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabTabelas.Location = New System.Drawing.Point(0, 0)
        Me.tabTabelas.Name = "tabTabelas"
        Me.tabTabelas.Size = New System.Drawing.Size(100, 100)
        Me.tabTabelas.TabIndex = 0
        Me.tabTabelas.Text = "Tabelas"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabGestao)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 377)
        Me.Panel2.TabIndex = 2
        '
        'MenuDiversos
        '
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BarraImpressoesVencimentos1)
        Me.Size = New System.Drawing.Size(1000, 400)
        CType(Me.TabGestao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGestao.ResumeLayout(False)
        Me.tabEscola.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tabConfiguracoes.ResumeLayout(False)
        Me.tabUtilizadores.ResumeLayout(False)
        Me.TabTabelasConfig.ResumeLayout(False)
        Me.tabEmails.ResumeLayout(False)
        Me.tabFotos.ResumeLayout(False)
        Me.TabAuxilios.ResumeLayout(False)
        Me.TabPExportacaoDados.ResumeLayout(False)
        Me.TabPMunicipios.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPMunicipiosEVVOTOR.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabGestao As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabUtilizadores As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents BarraImpressoesVencimentos1 As Pessoal.BarraImpressoesVencimentos
    Friend WithEvents tabEscola As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabConfiguracoes As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabTabelas As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuConfiguracoes1 As Pessoal.MenuConfiguracoes
    Friend WithEvents MenuUtilizadores1 As Pessoal.MenuGestaoUtilizadores
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DadosEscola1 As Pessoal.DadosEscola
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabTabelasConfig As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabsFaltas1 As Pessoal.TabsFaltas
    Friend WithEvents tabEmails As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuEmails1 As Pessoal.MenuEmails
    Friend WithEvents tabFotos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuFotos1 As Pessoal.MenuFotos
    Friend WithEvents TabAuxilios As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuAuxilios1 As Pessoal.MenuAuxilios
    Friend WithEvents TabPMunicipios As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabPMunicipiosEVVOTOR As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabPExportacaoDados As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuExportacaoDados1 As Pessoal.MenuExportacaoDados
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
End Class
