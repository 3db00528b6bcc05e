<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuVencimentos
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
        Me.TabVencimentos = New Gizmox.WebGUI.Forms.TabControl
        Me.tabAnoMes = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuAnoMes1 = New Pessoal.MenuAnoMes
        Me.tabAbonos = New Gizmox.WebGUI.Forms.TabPage
        Me.TabAbonos1 = New Pessoal.TabAbonos
        Me.tabFolhas = New Gizmox.WebGUI.Forms.TabPage
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.MenuFolhas1 = New Pessoal.MenuFolhas
        Me.tabGuias = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuGuias1 = New Pessoal.MenuGuias
        Me.tabCGA = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuCGA1 = New Pessoal.MenuCGA
        Me.tabSS = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuSS1 = New Pessoal.MenuSS
        Me.tabINSS = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuINSS1 = New Pessoal.MenuINSS
        Me.tabINSSAngola = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuINSS_Angola1 = New Pessoal.MenuINSS_Angola
        Me.tabADSE = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuADSE1 = New Pessoal.MenuADSE
        Me.tabADM = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuADM1 = New Pessoal.MenuADM
        Me.TabIRSMensal = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuIRSAnual1 = New Pessoal.MenuIRS_Anual
        Me.tabIRSAnual = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuIRSAnualFinal1 = New Pessoal.MenuIRS_AnualFinal
        Me.TabBanco = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuBanco1 = New Pessoal.MenuBanco
        Me.TabBancoMultiMoeda = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuBancoMultiMoeda1 = New Pessoal.MenuBancoMultiMoeda
        Me.TabBancoAngola = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuBancoAngola1 = New Pessoal.MenuBancoAngola
        Me.tabRequisicaoFundos = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuRequisicaoFundos1 = New Pessoal.MenuRequisicaoFundos
        Me.tabMISI = New Gizmox.WebGUI.Forms.TabPage
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel
        Me.tabIGEFE = New Gizmox.WebGUI.Forms.TabPage
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel
        Me.TabValidacao = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuValidacao1 = New Pessoal.MenuValidacao
        Me.BarraImpressoesVencimentos1 = New Pessoal.BarraImpressoesVencimentos
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label

        Label1 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        CType(Me.TabVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabVencimentos.SuspendLayout()
        Me.tabAnoMes.SuspendLayout()
        Me.tabAbonos.SuspendLayout()
        Me.tabFolhas.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabGuias.SuspendLayout()
        Me.tabCGA.SuspendLayout()
        Me.tabSS.SuspendLayout()
        Me.tabINSS.SuspendLayout()
        Me.tabINSSAngola.SuspendLayout()
        Me.tabADSE.SuspendLayout()
        Me.tabADM.SuspendLayout()
        Me.TabIRSMensal.SuspendLayout()
        Me.tabIRSAnual.SuspendLayout()
        Me.TabBanco.SuspendLayout()
        Me.TabBancoMultiMoeda.SuspendLayout()
        Me.TabBancoAngola.SuspendLayout()
        Me.tabRequisicaoFundos.SuspendLayout()
        Me.tabMISI.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tabIGEFE.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabValidacao.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(992, 360)
        Label1.TabIndex = 0
        Label1.Text = "Esta funcionalidade passou para o menu ""Diversos » Exportação Dados » Requisição F" & _
            "undos"""
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(992, 360)
        Label2.TabIndex = 0
        Label2.Text = "Esta funcionalidade passou para o menu ""Diversos » Exportação Dados » Dados PD / P" & _
            "ND"""
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabVencimentos
        '
        Me.TabVencimentos.Controls.Add(Me.tabAnoMes)
        Me.TabVencimentos.Controls.Add(Me.tabAbonos)
        Me.TabVencimentos.Controls.Add(Me.tabFolhas)
        Me.TabVencimentos.Controls.Add(Me.tabGuias)
        Me.TabVencimentos.Controls.Add(Me.tabCGA)
        Me.TabVencimentos.Controls.Add(Me.tabSS)
        Me.TabVencimentos.Controls.Add(Me.tabINSS)
        Me.TabVencimentos.Controls.Add(Me.tabINSSAngola)
        Me.TabVencimentos.Controls.Add(Me.tabADSE)
        Me.TabVencimentos.Controls.Add(Me.tabADM)
        Me.TabVencimentos.Controls.Add(Me.TabIRSMensal)
        Me.TabVencimentos.Controls.Add(Me.tabIRSAnual)
        Me.TabVencimentos.Controls.Add(Me.TabBanco)
        Me.TabVencimentos.Controls.Add(Me.TabBancoMultiMoeda)
        Me.TabVencimentos.Controls.Add(Me.TabBancoAngola)
        Me.TabVencimentos.Controls.Add(Me.tabRequisicaoFundos)
        Me.TabVencimentos.Controls.Add(Me.tabMISI)
        Me.TabVencimentos.Controls.Add(Me.tabIGEFE)
        Me.TabVencimentos.Controls.Add(Me.TabValidacao)
        Me.TabVencimentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabVencimentos.Location = New System.Drawing.Point(0, 0)
        Me.TabVencimentos.Name = "TabVencimentos"
        Me.TabVencimentos.SelectedIndex = 0
        Me.TabVencimentos.Size = New System.Drawing.Size(1000, 386)
        Me.TabVencimentos.TabIndex = 0
        '
        'tabAnoMes
        '
        Me.tabAnoMes.Controls.Add(Me.MenuAnoMes1)
        Me.tabAnoMes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabAnoMes.Location = New System.Drawing.Point(0, 0)
        Me.tabAnoMes.Name = "tabAnoMes"
        Me.tabAnoMes.Size = New System.Drawing.Size(1092, 356)
        Me.tabAnoMes.TabIndex = 0
        Me.tabAnoMes.Text = "Ano/Mês"
        '
        'MenuAnoMes1
        '
        Me.MenuAnoMes1.AnoCivil = 0
        Me.MenuAnoMes1.Anolectivo = 0
        Me.MenuAnoMes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuAnoMes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuAnoMes1.Location = New System.Drawing.Point(0, 0)
        Me.MenuAnoMes1.Name = "MenuAnoMes1"
        Me.MenuAnoMes1.Size = New System.Drawing.Size(992, 383)
        Me.MenuAnoMes1.TabIndex = 0
        '
        'tabAbonos
        '
        Me.tabAbonos.Controls.Add(Me.TabAbonos1)
        Me.tabAbonos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabAbonos.Location = New System.Drawing.Point(0, 0)
        Me.tabAbonos.Name = "tabAbonos"
        Me.tabAbonos.Size = New System.Drawing.Size(1092, 356)
        Me.tabAbonos.TabIndex = 1
        Me.tabAbonos.Text = "Abonos"
        '
        'TabAbonos1
        '
        Me.TabAbonos1.AnoCivil = 0
        Me.TabAbonos1.Anolectivo = 0
        Me.TabAbonos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TabAbonos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabAbonos1.Location = New System.Drawing.Point(0, 0)
        Me.TabAbonos1.Name = "TabAbonos1"
        Me.TabAbonos1.Size = New System.Drawing.Size(1092, 356)
        Me.TabAbonos1.TabIndex = 0
        '
        'tabFolhas
        '
        Me.tabFolhas.Controls.Add(Me.Panel2)
        Me.tabFolhas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabFolhas.Location = New System.Drawing.Point(4, 22)
        Me.tabFolhas.Name = "tabFolhas"
        Me.tabFolhas.Size = New System.Drawing.Size(1092, 356)
        Me.tabFolhas.TabIndex = 2
        Me.tabFolhas.Text = "Folhas"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.AutoSize = True
        Me.Panel2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.MenuFolhas1)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1092, 356)
        Me.Panel2.TabIndex = 1
        '
        'MenuFolhas1
        '
        Me.MenuFolhas1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuFolhas1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuFolhas1.Location = New System.Drawing.Point(0, 0)
        Me.MenuFolhas1.Name = "MenuFolhas1"
        Me.MenuFolhas1.Size = New System.Drawing.Size(1092, 356)
        Me.MenuFolhas1.TabIndex = 0
        '
        'tabGuias
        '
        Me.tabGuias.Controls.Add(Me.MenuGuias1)
        Me.tabGuias.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabGuias.Location = New System.Drawing.Point(0, 0)
        Me.tabGuias.Name = "tabGuias"
        Me.tabGuias.Size = New System.Drawing.Size(1092, 356)
        Me.tabGuias.TabIndex = 3
        Me.tabGuias.Text = "Guias"
        '
        'MenuGuias1
        '
        Me.MenuGuias1.AutoScroll = True
        Me.MenuGuias1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuGuias1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuGuias1.Location = New System.Drawing.Point(0, 0)
        Me.MenuGuias1.Name = "MenuGuias1"
        Me.MenuGuias1.Size = New System.Drawing.Size(992, 374)
        Me.MenuGuias1.TabIndex = 0
        '
        'tabCGA
        '
        Me.tabCGA.Controls.Add(Me.MenuCGA1)
        Me.tabCGA.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabCGA.Location = New System.Drawing.Point(0, 0)
        Me.tabCGA.Name = "tabCGA"
        Me.tabCGA.Size = New System.Drawing.Size(1092, 356)
        Me.tabCGA.TabIndex = 4
        Me.tabCGA.Text = "CGA"
        '
        'MenuCGA1
        '
        Me.MenuCGA1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuCGA1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuCGA1.Location = New System.Drawing.Point(0, 0)
        Me.MenuCGA1.Name = "MenuCGA1"
        Me.MenuCGA1.Size = New System.Drawing.Size(992, 374)
        Me.MenuCGA1.TabIndex = 0
        '
        'tabSS
        '
        Me.tabSS.Controls.Add(Me.MenuSS1)
        Me.tabSS.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabSS.Location = New System.Drawing.Point(0, 0)
        Me.tabSS.Name = "tabSS"
        Me.tabSS.Size = New System.Drawing.Size(1092, 356)
        Me.tabSS.TabIndex = 5
        Me.tabSS.Text = "SS"
        '
        'MenuSS1
        '
        Me.MenuSS1.AutoScroll = True
        Me.MenuSS1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuSS1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuSS1.Location = New System.Drawing.Point(0, 0)
        Me.MenuSS1.Name = "MenuSS1"
        Me.MenuSS1.Size = New System.Drawing.Size(992, 374)
        Me.MenuSS1.TabIndex = 0
        '
        'tabINSS
        '
        Me.tabINSS.Controls.Add(Me.MenuINSS1)
        Me.tabINSS.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabINSS.Location = New System.Drawing.Point(0, 0)
        Me.tabINSS.Name = "tabINSS"
        Me.tabINSS.Size = New System.Drawing.Size(1092, 356)
        Me.tabINSS.TabIndex = 6
        Me.tabINSS.Text = "INSS"
        '
        'MenuINSS1
        '
        Me.MenuINSS1.AutoScroll = True
        Me.MenuINSS1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuINSS1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuINSS1.Location = New System.Drawing.Point(0, 0)
        Me.MenuINSS1.Name = "MenuINSS1"
        Me.MenuINSS1.Size = New System.Drawing.Size(1092, 356)
        Me.MenuINSS1.TabIndex = 0
        '
        'tabINSSAngola
        '
        Me.tabINSSAngola.Controls.Add(Me.MenuINSS_Angola1)
        Me.tabINSSAngola.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabINSSAngola.Location = New System.Drawing.Point(0, 0)
        Me.tabINSSAngola.Name = "tabINSSAngola"
        Me.tabINSSAngola.Size = New System.Drawing.Size(1092, 356)
        Me.tabINSSAngola.TabIndex = 7
        Me.tabINSSAngola.Text = "INSS"
        '
        'MenuINSS_Angola1
        '
        Me.MenuINSS_Angola1.AutoScroll = True
        Me.MenuINSS_Angola1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuINSS_Angola1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuINSS_Angola1.Location = New System.Drawing.Point(0, 0)
        Me.MenuINSS_Angola1.Name = "MenuINSS_Angola1"
        Me.MenuINSS_Angola1.Size = New System.Drawing.Size(1092, 356)
        Me.MenuINSS_Angola1.TabIndex = 0
        '
        'tabADSE
        '
        Me.tabADSE.Controls.Add(Me.MenuADSE1)
        Me.tabADSE.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabADSE.Location = New System.Drawing.Point(0, 0)
        Me.tabADSE.Name = "tabADSE"
        Me.tabADSE.Size = New System.Drawing.Size(1092, 356)
        Me.tabADSE.TabIndex = 8
        Me.tabADSE.Text = "ADSE"
        '
        'MenuADSE1
        '
        Me.MenuADSE1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuADSE1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuADSE1.Location = New System.Drawing.Point(0, 0)
        Me.MenuADSE1.Name = "MenuADSE1"
        Me.MenuADSE1.Size = New System.Drawing.Size(992, 374)
        Me.MenuADSE1.TabIndex = 0
        '
        'tabADM
        '
        Me.tabADM.Controls.Add(Me.MenuADM1)
        Me.tabADM.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabADM.Location = New System.Drawing.Point(0, 0)
        Me.tabADM.Name = "tabADM"
        Me.tabADM.Size = New System.Drawing.Size(1092, 356)
        Me.tabADM.TabIndex = 9
        Me.tabADM.Text = "ADM"
        '
        'MenuADM1
        '
        Me.MenuADM1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuADM1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuADM1.Location = New System.Drawing.Point(0, 0)
        Me.MenuADM1.Name = "MenuADM1"
        Me.MenuADM1.Size = New System.Drawing.Size(992, 360)
        Me.MenuADM1.TabIndex = 0
        '
        'TabIRSMensal
        '
        Me.TabIRSMensal.Controls.Add(Me.MenuIRSAnual1)
        Me.TabIRSMensal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabIRSMensal.Location = New System.Drawing.Point(0, 0)
        Me.TabIRSMensal.Name = "TabIRSMensal"
        Me.TabIRSMensal.Size = New System.Drawing.Size(1092, 356)
        Me.TabIRSMensal.TabIndex = 10
        Me.TabIRSMensal.Text = "IRS-M"
        '
        'MenuIRSAnual1
        '
        Me.MenuIRSAnual1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuIRSAnual1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuIRSAnual1.Location = New System.Drawing.Point(0, 0)
        Me.MenuIRSAnual1.Name = "MenuIRSAnual1"
        Me.MenuIRSAnual1.Size = New System.Drawing.Size(992, 360)
        Me.MenuIRSAnual1.TabIndex = 0
        '
        'tabIRSAnual
        '
        Me.tabIRSAnual.Controls.Add(Me.MenuIRSAnualFinal1)
        Me.tabIRSAnual.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabIRSAnual.Location = New System.Drawing.Point(0, 0)
        Me.tabIRSAnual.Name = "tabIRSAnual"
        Me.tabIRSAnual.Size = New System.Drawing.Size(1092, 356)
        Me.tabIRSAnual.TabIndex = 11
        Me.tabIRSAnual.Text = "IRS-A"
        '
        'MenuIRSAnualFinal1
        '
        Me.MenuIRSAnualFinal1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuIRSAnualFinal1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuIRSAnualFinal1.Location = New System.Drawing.Point(0, 0)
        Me.MenuIRSAnualFinal1.Name = "MenuIRSAnualFinal1"
        Me.MenuIRSAnualFinal1.Size = New System.Drawing.Size(992, 374)
        Me.MenuIRSAnualFinal1.TabIndex = 0
        '
        'TabBanco
        '
        Me.TabBanco.Controls.Add(Me.MenuBanco1)
        Me.TabBanco.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBanco.Location = New System.Drawing.Point(0, 0)
        Me.TabBanco.Name = "TabBanco"
        Me.TabBanco.Size = New System.Drawing.Size(1092, 356)
        Me.TabBanco.TabIndex = 12
        Me.TabBanco.Text = "Banco"
        '
        'MenuBanco1
        '
        Me.MenuBanco1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuBanco1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuBanco1.Location = New System.Drawing.Point(0, 0)
        Me.MenuBanco1.Name = "MenuBanco1"
        Me.MenuBanco1.Size = New System.Drawing.Size(992, 374)
        Me.MenuBanco1.TabIndex = 0
        '
        'TabBancoMultiMoeda
        '
        Me.TabBancoMultiMoeda.Controls.Add(Me.MenuBancoMultiMoeda1)
        Me.TabBancoMultiMoeda.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBancoMultiMoeda.Location = New System.Drawing.Point(0, 0)
        Me.TabBancoMultiMoeda.Name = "TabBancoMultiMoeda"
        Me.TabBancoMultiMoeda.Size = New System.Drawing.Size(1092, 356)
        Me.TabBancoMultiMoeda.TabIndex = 13
        Me.TabBancoMultiMoeda.Text = "Banco"
        '
        'MenuBancoMultiMoeda1
        '
        Me.MenuBancoMultiMoeda1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuBancoMultiMoeda1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuBancoMultiMoeda1.Location = New System.Drawing.Point(0, 0)
        Me.MenuBancoMultiMoeda1.Name = "MenuBancoMultiMoeda1"
        Me.MenuBancoMultiMoeda1.Size = New System.Drawing.Size(992, 374)
        Me.MenuBancoMultiMoeda1.TabIndex = 12
        '
        'TabBancoAngola
        '
        Me.TabBancoAngola.Controls.Add(Me.MenuBancoAngola1)
        Me.TabBancoAngola.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBancoAngola.Location = New System.Drawing.Point(0, 0)
        Me.TabBancoAngola.Name = "TabBancoAngola"
        Me.TabBancoAngola.Size = New System.Drawing.Size(1092, 356)
        Me.TabBancoAngola.TabIndex = 14
        Me.TabBancoAngola.Text = "Banco"
        '
        'MenuBancoAngola1
        '
        Me.MenuBancoAngola1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuBancoAngola1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuBancoAngola1.Location = New System.Drawing.Point(0, 0)
        Me.MenuBancoAngola1.Name = "MenuBancoAngola1"
        Me.MenuBancoAngola1.Size = New System.Drawing.Size(1092, 356)
        Me.MenuBancoAngola1.TabIndex = 12
        '
        'tabRequisicaoFundos
        '
        Me.tabRequisicaoFundos.Controls.Add(Me.MenuRequisicaoFundos1)
        Me.tabRequisicaoFundos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabRequisicaoFundos.Location = New System.Drawing.Point(0, 0)
        Me.tabRequisicaoFundos.Name = "tabRequisicaoFundos"
        Me.tabRequisicaoFundos.Size = New System.Drawing.Size(1092, 356)
        Me.tabRequisicaoFundos.TabIndex = 15
        Me.tabRequisicaoFundos.Text = "R. Fundos"
        '
        'MenuRequisicaoFundos1
        '
        Me.MenuRequisicaoFundos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuRequisicaoFundos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuRequisicaoFundos1.Location = New System.Drawing.Point(0, 0)
        Me.MenuRequisicaoFundos1.Name = "MenuRequisicaoFundos1"
        Me.MenuRequisicaoFundos1.Size = New System.Drawing.Size(992, 374)
        Me.MenuRequisicaoFundos1.TabIndex = 0
        '
        'tabMISI
        '
        Me.tabMISI.Controls.Add(Me.Panel4)
        Me.tabMISI.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabMISI.Location = New System.Drawing.Point(0, 0)
        Me.tabMISI.Name = "tabMISI"
        Me.tabMISI.Size = New System.Drawing.Size(1092, 356)
        Me.tabMISI.TabIndex = 16
        Me.tabMISI.Text = "MISI"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Label1)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 360)
        Me.Panel4.TabIndex = 0
        '
        'tabIGEFE
        '
        Me.tabIGEFE.Controls.Add(Me.Panel3)
        Me.tabIGEFE.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabIGEFE.Location = New System.Drawing.Point(0, 0)
        Me.tabIGEFE.Name = "tabIGEFE"
        Me.tabIGEFE.Size = New System.Drawing.Size(1092, 356)
        Me.tabIGEFE.TabIndex = 17
        Me.tabIGEFE.Text = "IGEFE"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Label2)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(992, 360)
        Me.Panel3.TabIndex = 0
        '
        'TabValidacao
        '
        Me.TabValidacao.Controls.Add(Me.MenuValidacao1)
        Me.TabValidacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabValidacao.Location = New System.Drawing.Point(0, 0)
        Me.TabValidacao.Name = "TabValidacao"
        Me.TabValidacao.Size = New System.Drawing.Size(992, 356)
        Me.TabValidacao.TabIndex = 18
        Me.TabValidacao.Text = "Validador"
        '
        'MenuValidacao1
        '
        Me.MenuValidacao1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuValidacao1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuValidacao1.Location = New System.Drawing.Point(0, 0)
        Me.MenuValidacao1.Name = "MenuValidacao1"
        Me.MenuValidacao1.Size = New System.Drawing.Size(992, 360)
        Me.MenuValidacao1.TabIndex = 0
        '
        'BarraImpressoesVencimentos1
        '
        Me.BarraImpressoesVencimentos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoesVencimentos1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.BarraImpressoesVencimentos1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoesVencimentos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoesVencimentos1.Location = New System.Drawing.Point(0, 386)
        Me.BarraImpressoesVencimentos1.Name = "BarraImpressoesVencimentos1"
        Me.BarraImpressoesVencimentos1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoesVencimentos1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabVencimentos)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 386)
        Me.Panel1.TabIndex = 2
        '
        'MenuVencimentos
        '
        Me.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BarraImpressoesVencimentos1)
        Me.Size = New System.Drawing.Size(1100, 409)
        CType(Me.TabVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabVencimentos.ResumeLayout(False)
        Me.tabAnoMes.ResumeLayout(False)
        Me.tabAbonos.ResumeLayout(False)
        Me.tabFolhas.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.tabGuias.ResumeLayout(False)
        Me.tabCGA.ResumeLayout(False)
        Me.tabSS.ResumeLayout(False)
        Me.tabINSS.ResumeLayout(False)
        Me.tabINSSAngola.ResumeLayout(False)
        Me.tabADSE.ResumeLayout(False)
        Me.tabADM.ResumeLayout(False)
        Me.TabIRSMensal.ResumeLayout(False)
        Me.tabIRSAnual.ResumeLayout(False)
        Me.TabBanco.ResumeLayout(False)
        Me.TabBancoMultiMoeda.ResumeLayout(False)
        Me.TabBancoAngola.ResumeLayout(False)
        Me.tabRequisicaoFundos.ResumeLayout(False)
        Me.tabMISI.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.tabIGEFE.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabValidacao.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabVencimentos As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabFolhas As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabGuias As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabCGA As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabSS As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabRequisicaoFundos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabIRSAnual As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents BarraImpressoesVencimentos1 As Pessoal.BarraImpressoesVencimentos
    Friend WithEvents MenuFolhas1 As Pessoal.MenuFolhas
    Friend WithEvents MenuGuias1 As Pessoal.MenuGuias
    Friend WithEvents MenuCGA1 As Pessoal.MenuCGA
    Friend WithEvents MenuSS1 As Pessoal.MenuSS
    Friend WithEvents MenuIRSAnualFinal1 As Pessoal.MenuIRS_AnualFinal
    Friend WithEvents tabAbonos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabAbonos1 As Pessoal.TabAbonos
    Friend WithEvents tabAnoMes As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuAnoMes1 As Pessoal.MenuAnoMes
    Friend WithEvents MenuRequisicaoFundos1 As Pessoal.MenuRequisicaoFundos
    Friend WithEvents tabADSE As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuADSE1 As Pessoal.MenuADSE
    Friend WithEvents tabMISI As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabBanco As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuBanco1 As Pessoal.MenuBanco
    Friend WithEvents TabBancoMultiMoeda As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuBancoMultiMoeda1 As Pessoal.MenuBancoMultiMoeda
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabValidacao As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuValidacao1 As Pessoal.MenuValidacao
    Friend WithEvents TabIRSMensal As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuIRSAnual1 As Pessoal.MenuIRS_Anual
    Friend WithEvents tabIGEFE As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabINSS As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuINSS1 As Pessoal.MenuINSS
    Friend WithEvents tabADM As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuADM1 As Pessoal.MenuADM
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents tabINSSAngola As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuINSS_Angola1 As Pessoal.MenuINSS_Angola
    Friend WithEvents TabBancoAngola As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuBancoAngola1 As Pessoal.MenuBancoAngola

End Class
