Partial Class MenuConfiguracoes
    Inherits Pessoal.UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox5 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Dim Label21 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox8 As Gizmox.WebGUI.Forms.GroupBox
        Dim GroupBox9 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label26 As Gizmox.WebGUI.Forms.Label
        Me.pnlComunFaltaGestorSuper = New Gizmox.WebGUI.Forms.Panel()
        Me.btUtilizDespFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.Label22 = New Gizmox.WebGUI.Forms.Label()
        Me.chkComunFaltaGestorSupervisor = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtEmailComunicacaoFaltas = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblEmailFaltas = New Gizmox.WebGUI.Forms.Label()
        Me.rdbtAutorizacaoPreviaSim = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rdbtAutorizacaoPreviaNao = New Gizmox.WebGUI.Forms.RadioButton()
        Me.btEncerraTempoServNaoDoc = New Gizmox.WebGUI.Forms.Button()
        Me.btEncerraTempoServDocente = New Gizmox.WebGUI.Forms.Button()
        Me.cmdNovoAno = New Gizmox.WebGUI.Forms.Button()
        Me.DGAno = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAnoCivil = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckAnoCivilActivo = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtAnoLectivo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckAnoLectivoActivo = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.PK_VencimentosAnosCivis = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtEmailResponderPara = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkUsarEmailInstitucional = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btInfo = New Gizmox.WebGUI.Forms.Button()
        Me.txtEmailNomeAmigavel = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkSSL = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtPortaSMTP = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtPasswordSMTP = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtServidorSMTP = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLoginSMTP = New Gizmox.WebGUI.Forms.TextBox()
        Me.paGestaoVencimentos = New Gizmox.WebGUI.Forms.Panel()
        Me.paFuncResponsavelVenc = New Gizmox.WebGUI.Forms.Panel()
        Me.cmbFuncResponsavel = New Gizmox.WebGUI.Forms.ComboBox()
        Me.optGestaoVencNao = New Gizmox.WebGUI.Forms.RadioButton()
        Me.optGestaoVencSim = New Gizmox.WebGUI.Forms.RadioButton()
        Me.optGestaoSim = New Gizmox.WebGUI.Forms.RadioButton()
        Me.optGestaoNao = New Gizmox.WebGUI.Forms.RadioButton()
        Me.txtPortalUnicard = New Gizmox.WebGUI.Forms.TextBox()
        Me.btPostoAcessoSige = New Gizmox.WebGUI.Forms.Button()
        Me.txtWebService = New Gizmox.WebGUI.Forms.TextBox()
        Me.optSSSim = New Gizmox.WebGUI.Forms.RadioButton()
        Me.optSSNao = New Gizmox.WebGUI.Forms.RadioButton()
        Me.btLog = New Gizmox.WebGUI.Forms.Button()
        Me.cmbTipoTaxaIRS = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbTemposDias = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Update1 = New Pessoal.Updater()
        Me.cmdApagarEscola = New Gizmox.WebGUI.Forms.Button()
        Me.pictLogotipoEscola = New Gizmox.WebGUI.Forms.PictureBox()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox7 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btPoliticas = New Gizmox.WebGUI.Forms.Button()
        Me.GBAniversarios = New Gizmox.WebGUI.Forms.GroupBox()
        Me.cmbHoraEnvioEmailsAniversario = New Gizmox.WebGUI.Forms.ComboBox()
        Me.chkConfigHorasEmailAniversario = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btEnvios = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarAnexoAniversario = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnexoEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAniversario_Texto = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAniversario_Assunto = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAniversario_BCC = New Gizmox.WebGUI.Forms.TextBox()
        Me.grpEdubox = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btnInfoEduboxFaltas = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlEduboxFaltas = New Gizmox.WebGUI.Forms.Panel()
        Me.btEduboxFaltasTest = New Gizmox.WebGUI.Forms.Button()
        Me.txtEduboxFaltasLogin = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEduboxFaltasEndpoint = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEduboxFaltasPassw = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkEduboxFaltas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btPessoalAExportarSIGA = New Gizmox.WebGUI.Forms.Button()
        Me.lblChaveEdubox = New Gizmox.WebGUI.Forms.Label()
        Me.btnInfoEdubox = New Gizmox.WebGUI.Forms.Panel()
        Me.chkEdubox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btnGerarSenhaEdubox = New Gizmox.WebGUI.Forms.Button()
        Me.txtSenhaEdubox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Label20 = New Gizmox.WebGUI.Forms.Label()
        Label21 = New Gizmox.WebGUI.Forms.Label()
        Label23 = New Gizmox.WebGUI.Forms.Label()
        Label24 = New Gizmox.WebGUI.Forms.Label()
        GroupBox8 = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox9 = New Gizmox.WebGUI.Forms.GroupBox()
        Label26 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout
        Me.pnlComunFaltaGestorSuper.SuspendLayout
        GroupBox2.SuspendLayout
        CType(Me.DGAno,System.ComponentModel.ISupportInitialize).BeginInit
        GroupBox3.SuspendLayout
        GroupBox4.SuspendLayout
        Me.paGestaoVencimentos.SuspendLayout
        Me.paFuncResponsavelVenc.SuspendLayout
        GroupBox5.SuspendLayout
        GroupBox6.SuspendLayout
        GroupBox8.SuspendLayout
        GroupBox9.SuspendLayout
        Me.Panel2.SuspendLayout
        CType(Me.pictLogotipoEscola,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel4.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.GBAniversarios.SuspendLayout
        Me.grpEdubox.SuspendLayout
        Me.pnlEduboxFaltas.SuspendLayout
        Me.SuspendLayout
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.pnlComunFaltaGestorSuper)
        GroupBox1.Controls.Add(Me.chkComunFaltaGestorSupervisor)
        GroupBox1.Controls.Add(Me.txtEmailComunicacaoFaltas)
        GroupBox1.Controls.Add(Me.lblEmailFaltas)
        GroupBox1.Controls.Add(Me.rdbtAutorizacaoPreviaSim)
        GroupBox1.Controls.Add(Me.rdbtAutorizacaoPreviaNao)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox1.Location = New System.Drawing.Point(3, 3)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(485, 167)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = false
        GroupBox1.Text = "Configurações das Faltas"
        '
        'pnlComunFaltaGestorSuper
        '
        Me.pnlComunFaltaGestorSuper.Controls.Add(Me.btUtilizDespFaltas)
        Me.pnlComunFaltaGestorSuper.Controls.Add(Me.Label22)
        Me.pnlComunFaltaGestorSuper.Location = New System.Drawing.Point(33, 102)
        Me.pnlComunFaltaGestorSuper.Name = "pnlComunFaltaGestorSuper"
        Me.pnlComunFaltaGestorSuper.Size = New System.Drawing.Size(445, 57)
        Me.pnlComunFaltaGestorSuper.TabIndex = 2
        Me.pnlComunFaltaGestorSuper.Visible = false
        '
        'btUtilizDespFaltas
        '
        Me.btUtilizDespFaltas.BackColor = System.Drawing.Color.White
        Me.btUtilizDespFaltas.CustomTemplate = "BtSoTexto"
        Me.btUtilizDespFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btUtilizDespFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btUtilizDespFaltas.Location = New System.Drawing.Point(331, 18)
        Me.btUtilizDespFaltas.Name = "btUtilizDespFaltas"
        Me.btUtilizDespFaltas.Size = New System.Drawing.Size(111, 22)
        Me.btUtilizDespFaltas.TabIndex = 1
        Me.btUtilizDespFaltas.Text = "Despacho final"
        Me.ToolTip1.SetToolTip(Me.btUtilizDespFaltas, "Lista de utilizadores que podem dar o despacho final do pedido de faltas")
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label22.Location = New System.Drawing.Point(3, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(310, 46)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "- Esta funcionalidade pressupõe o uso da gestão de processos e que os gestores tê"& _ 
            "m o respetivo email institucional preenchido."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkComunFaltaGestorSupervisor
        '
        Me.chkComunFaltaGestorSupervisor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkComunFaltaGestorSupervisor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkComunFaltaGestorSupervisor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkComunFaltaGestorSupervisor.Location = New System.Drawing.Point(6, 78)
        Me.chkComunFaltaGestorSupervisor.Name = "chkComunFaltaGestorSupervisor"
        Me.chkComunFaltaGestorSupervisor.Size = New System.Drawing.Size(468, 18)
        Me.chkComunFaltaGestorSupervisor.TabIndex = 1
        Me.chkComunFaltaGestorSupervisor.Text = "Ativar comunicação de faltas com o fluxo: ""Pedido » Gestor » Despacho Final"""
        '
        'txtEmailComunicacaoFaltas
        '
        Me.txtEmailComunicacaoFaltas.AllowDrag = false
        Me.txtEmailComunicacaoFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmailComunicacaoFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmailComunicacaoFaltas.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmailComunicacaoFaltas.Location = New System.Drawing.Point(237, 41)
        Me.txtEmailComunicacaoFaltas.MaxLength = 255
        Me.txtEmailComunicacaoFaltas.Name = "txtEmailComunicacaoFaltas"
        Me.txtEmailComunicacaoFaltas.Size = New System.Drawing.Size(240, 20)
        Me.txtEmailComunicacaoFaltas.TabIndex = 0
        Me.txtEmailComunicacaoFaltas.Visible = false
        '
        'lblEmailFaltas
        '
        Me.lblEmailFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEmailFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblEmailFaltas.Location = New System.Drawing.Point(33, 35)
        Me.lblEmailFaltas.Name = "lblEmailFaltas"
        Me.lblEmailFaltas.Size = New System.Drawing.Size(206, 32)
        Me.lblEmailFaltas.TabIndex = 0
        Me.lblEmailFaltas.Text = "Email(s) P/ Envio de Comunicações de Faltas (separar por "";"")"
        Me.lblEmailFaltas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmailFaltas.Visible = false
        '
        'rdbtAutorizacaoPreviaSim
        '
        Me.rdbtAutorizacaoPreviaSim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.rdbtAutorizacaoPreviaSim.Location = New System.Drawing.Point(346, 16)
        Me.rdbtAutorizacaoPreviaSim.Name = "rdbtAutorizacaoPreviaSim"
        Me.rdbtAutorizacaoPreviaSim.Size = New System.Drawing.Size(44, 24)
        Me.rdbtAutorizacaoPreviaSim.TabIndex = 0
        Me.rdbtAutorizacaoPreviaSim.Text = "Sim"
        '
        'rdbtAutorizacaoPreviaNao
        '
        Me.rdbtAutorizacaoPreviaNao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.rdbtAutorizacaoPreviaNao.Location = New System.Drawing.Point(435, 16)
        Me.rdbtAutorizacaoPreviaNao.Name = "rdbtAutorizacaoPreviaNao"
        Me.rdbtAutorizacaoPreviaNao.Size = New System.Drawing.Size(44, 24)
        Me.rdbtAutorizacaoPreviaNao.TabIndex = 0
        Me.rdbtAutorizacaoPreviaNao.Text = "Não"
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label1.Location = New System.Drawing.Point(8, 15)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(265, 19)
        Label1.TabIndex = 0
        Label1.Text = "Pedido e Autorização de Faltas ativado ?"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.btEncerraTempoServNaoDoc)
        GroupBox2.Controls.Add(Me.btEncerraTempoServDocente)
        GroupBox2.Controls.Add(Me.cmdNovoAno)
        GroupBox2.Controls.Add(Me.DGAno)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox2.Location = New System.Drawing.Point(2, 282)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(486, 140)
        GroupBox2.TabIndex = 0
        GroupBox2.TabStop = false
        GroupBox2.Text = "Configuração do Ano Civil / Letivo"
        '
        'btEncerraTempoServNaoDoc
        '
        Me.btEncerraTempoServNaoDoc.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btEncerraTempoServNaoDoc.BackColor = System.Drawing.Color.White
        Me.btEncerraTempoServNaoDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btEncerraTempoServNaoDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btEncerraTempoServNaoDoc.Location = New System.Drawing.Point(141, 18)
        Me.btEncerraTempoServNaoDoc.Name = "btEncerraTempoServNaoDoc"
        Me.btEncerraTempoServNaoDoc.Size = New System.Drawing.Size(23, 25)
        Me.btEncerraTempoServNaoDoc.TabIndex = 1
        Me.btEncerraTempoServNaoDoc.Text = "EN"
        Me.ToolTip1.SetToolTip(Me.btEncerraTempoServNaoDoc, "Encerrar Registo Biografico do Ano (Não Docentes)")
        '
        'btEncerraTempoServDocente
        '
        Me.btEncerraTempoServDocente.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btEncerraTempoServDocente.BackColor = System.Drawing.Color.White
        Me.btEncerraTempoServDocente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btEncerraTempoServDocente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btEncerraTempoServDocente.Location = New System.Drawing.Point(368, 18)
        Me.btEncerraTempoServDocente.Name = "btEncerraTempoServDocente"
        Me.btEncerraTempoServDocente.Size = New System.Drawing.Size(23, 25)
        Me.btEncerraTempoServDocente.TabIndex = 1
        Me.btEncerraTempoServDocente.Text = "ED"
        Me.ToolTip1.SetToolTip(Me.btEncerraTempoServDocente, "Encerrar Registo Biografico do Ano (Docentes)")
        '
        'cmdNovoAno
        '
        Me.cmdNovoAno.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdNovoAno.BackColor = System.Drawing.Color.White
        Me.cmdNovoAno.CustomTemplate = "BtAdicionar_Style"
        Me.cmdNovoAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdNovoAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.cmdNovoAno.Location = New System.Drawing.Point(455, 18)
        Me.cmdNovoAno.Name = "cmdNovoAno"
        Me.cmdNovoAno.Size = New System.Drawing.Size(23, 25)
        Me.cmdNovoAno.TabIndex = 1
        Me.cmdNovoAno.Text = "+"
        Me.ToolTip1.SetToolTip(Me.cmdNovoAno, "Criar Novo Ano Civil / Lectivo")
        '
        'DGAno
        '
        Me.DGAno.AllowDrag = false
        Me.DGAno.AllowUserToAddRows = false
        Me.DGAno.AllowUserToDeleteRows = false
        Me.DGAno.AllowUserToResizeColumns = false
        Me.DGAno.AllowUserToResizeRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAno.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAno.BackgroundColor = System.Drawing.Color.White
        Me.DGAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAno.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAno.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAno.ColumnHeadersHeight = 26
        Me.DGAno.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoCivil, Me.dgckAnoCivilActivo, Me.dgtAnoLectivo, Me.dgckAnoLectivoActivo, Me.PK_VencimentosAnosCivis})
        Me.DGAno.DisableNavigation = true
        Me.DGAno.Location = New System.Drawing.Point(4, 17)
        Me.DGAno.Name = "DGAno"
        Me.DGAno.RowHeadersVisible = false
        Me.DGAno.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAno.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAno.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAno.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAno.Size = New System.Drawing.Size(478, 120)
        Me.DGAno.TabIndex = 0
        '
        'dgtAnoCivil
        '
        Me.dgtAnoCivil.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtAnoCivil.DataPropertyName = "AnoCivil"
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnoCivil.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtAnoCivil.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoCivil.HeaderText = "Ano Civil"
        Me.dgtAnoCivil.Name = "dgtAnoCivil"
        Me.dgtAnoCivil.ReadOnly = true
        Me.dgtAnoCivil.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoCivil.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAnoCivil.Width = 140
        '
        'dgckAnoCivilActivo
        '
        Me.dgckAnoCivilActivo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgckAnoCivilActivo.DataPropertyName = "AnoActivo"
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = false
        Me.dgckAnoCivilActivo.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgckAnoCivilActivo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckAnoCivilActivo.HeaderText = "Ativo"
        Me.dgckAnoCivilActivo.Name = "dgckAnoCivilActivo"
        Me.dgckAnoCivilActivo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtAnoLectivo
        '
        Me.dgtAnoLectivo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtAnoLectivo.DataPropertyName = "AnoLectivo"
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnoLectivo.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtAnoLectivo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoLectivo.HeaderText = "Ano Letivo"
        Me.dgtAnoLectivo.Name = "dgtAnoLectivo"
        Me.dgtAnoLectivo.ReadOnly = true
        Me.dgtAnoLectivo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoLectivo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAnoLectivo.Width = 140
        '
        'dgckAnoLectivoActivo
        '
        Me.dgckAnoLectivoActivo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgckAnoLectivoActivo.DataPropertyName = "AnoLectivoActivo"
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = false
        Me.dgckAnoLectivoActivo.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgckAnoLectivoActivo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckAnoLectivoActivo.HeaderText = "Ativo"
        Me.dgckAnoLectivoActivo.Name = "dgckAnoLectivoActivo"
        Me.dgckAnoLectivoActivo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'PK_VencimentosAnosCivis
        '
        Me.PK_VencimentosAnosCivis.DataPropertyName = "PK_VencimentosAnosCivis"
        Me.PK_VencimentosAnosCivis.DefaultCellStyle = DataGridViewCellStyle8
        Me.PK_VencimentosAnosCivis.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.PK_VencimentosAnosCivis.HeaderText = "PK_VencimentosAnosCivis"
        Me.PK_VencimentosAnosCivis.Name = "PK_VencimentosAnosCivis"
        Me.PK_VencimentosAnosCivis.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.PK_VencimentosAnosCivis.Visible = false
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Label25)
        GroupBox3.Controls.Add(Me.txtEmailResponderPara)
        GroupBox3.Controls.Add(Me.chkUsarEmailInstitucional)
        GroupBox3.Controls.Add(Me.btInfo)
        GroupBox3.Controls.Add(Me.txtEmailNomeAmigavel)
        GroupBox3.Controls.Add(Label11)
        GroupBox3.Controls.Add(Me.chkSSL)
        GroupBox3.Controls.Add(Me.txtPortaSMTP)
        GroupBox3.Controls.Add(Label9)
        GroupBox3.Controls.Add(Label4)
        GroupBox3.Controls.Add(Label2)
        GroupBox3.Controls.Add(Me.txtPasswordSMTP)
        GroupBox3.Controls.Add(Me.txtServidorSMTP)
        GroupBox3.Controls.Add(Label3)
        GroupBox3.Controls.Add(Me.txtLoginSMTP)
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox3.Location = New System.Drawing.Point(3, 607)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(485, 184)
        GroupBox3.TabIndex = 0
        GroupBox3.TabStop = false
        GroupBox3.Text = "Configuração da Conta de Email"
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label25.Location = New System.Drawing.Point(3, 100)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(109, 23)
        Label25.TabIndex = 0
        Label25.Text = "Responder para"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmailResponderPara
        '
        Me.txtEmailResponderPara.AllowDrag = false
        Me.txtEmailResponderPara.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmailResponderPara.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmailResponderPara.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmailResponderPara.Location = New System.Drawing.Point(115, 103)
        Me.txtEmailResponderPara.MaxLength = 100
        Me.txtEmailResponderPara.Name = "txtEmailResponderPara"
        Me.txtEmailResponderPara.Size = New System.Drawing.Size(338, 20)
        Me.txtEmailResponderPara.TabIndex = 0
        '
        'chkUsarEmailInstitucional
        '
        Me.chkUsarEmailInstitucional.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUsarEmailInstitucional.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkUsarEmailInstitucional.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkUsarEmailInstitucional.Location = New System.Drawing.Point(2, 158)
        Me.chkUsarEmailInstitucional.Name = "chkUsarEmailInstitucional"
        Me.chkUsarEmailInstitucional.Size = New System.Drawing.Size(415, 18)
        Me.chkUsarEmailInstitucional.TabIndex = 1
        Me.chkUsarEmailInstitucional.Text = "Usar email institucional, dos funcionários, para envio de emails"
        '
        'btInfo
        '
        Me.btInfo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btInfo.BackColor = System.Drawing.Color.White
        Me.btInfo.CustomTemplate = "BtInfo_Style"
        Me.btInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btInfo.Location = New System.Drawing.Point(457, 17)
        Me.btInfo.Name = "btInfo"
        Me.btInfo.Size = New System.Drawing.Size(23, 25)
        Me.btInfo.TabIndex = 1
        Me.btInfo.Text = "ED"
        Me.ToolTip1.SetToolTip(Me.btInfo, "Informação sobre a configuração da conta de email")
        '
        'txtEmailNomeAmigavel
        '
        Me.txtEmailNomeAmigavel.AllowDrag = false
        Me.txtEmailNomeAmigavel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmailNomeAmigavel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmailNomeAmigavel.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmailNomeAmigavel.Location = New System.Drawing.Point(116, 130)
        Me.txtEmailNomeAmigavel.MaxLength = 100
        Me.txtEmailNomeAmigavel.Name = "txtEmailNomeAmigavel"
        Me.txtEmailNomeAmigavel.Size = New System.Drawing.Size(337, 20)
        Me.txtEmailNomeAmigavel.TabIndex = 0
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label11.Location = New System.Drawing.Point(4, 127)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(109, 23)
        Label11.TabIndex = 0
        Label11.Text = "Nome amigável"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSSL
        '
        Me.chkSSL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSSL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkSSL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkSSL.Location = New System.Drawing.Point(381, 78)
        Me.chkSSL.Name = "chkSSL"
        Me.chkSSL.Size = New System.Drawing.Size(77, 17)
        Me.chkSSL.TabIndex = 1
        Me.chkSSL.Text = "SSL\ TLS"
        Me.chkSSL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPortaSMTP
        '
        Me.txtPortaSMTP.AllowDrag = false
        Me.txtPortaSMTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPortaSMTP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPortaSMTP.ForeColor = System.Drawing.Color.DimGray
        Me.txtPortaSMTP.Location = New System.Drawing.Point(342, 75)
        Me.txtPortaSMTP.Name = "txtPortaSMTP"
        Me.txtPortaSMTP.Size = New System.Drawing.Size(34, 20)
        Me.txtPortaSMTP.TabIndex = 0
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label9.Location = New System.Drawing.Point(298, 74)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(41, 23)
        Label9.TabIndex = 0
        Label9.Text = "Porta"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label4.Location = New System.Drawing.Point(3, 72)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(109, 23)
        Label4.TabIndex = 0
        Label4.Text = "Password SMTP"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label2.Location = New System.Drawing.Point(3, 17)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(109, 22)
        Label2.TabIndex = 0
        Label2.Text = "Servidor de SMTP"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPasswordSMTP
        '
        Me.txtPasswordSMTP.AllowDrag = false
        Me.txtPasswordSMTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPasswordSMTP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPasswordSMTP.ForeColor = System.Drawing.Color.DimGray
        Me.txtPasswordSMTP.Location = New System.Drawing.Point(115, 75)
        Me.txtPasswordSMTP.Name = "txtPasswordSMTP"
        Me.txtPasswordSMTP.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswordSMTP.Size = New System.Drawing.Size(153, 20)
        Me.txtPasswordSMTP.TabIndex = 0
        '
        'txtServidorSMTP
        '
        Me.txtServidorSMTP.AllowDrag = false
        Me.txtServidorSMTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtServidorSMTP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtServidorSMTP.ForeColor = System.Drawing.Color.DimGray
        Me.txtServidorSMTP.Location = New System.Drawing.Point(115, 20)
        Me.txtServidorSMTP.Name = "txtServidorSMTP"
        Me.txtServidorSMTP.Size = New System.Drawing.Size(336, 20)
        Me.txtServidorSMTP.TabIndex = 0
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label3.Location = New System.Drawing.Point(3, 42)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(109, 23)
        Label3.TabIndex = 0
        Label3.Text = "Login SMTP"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLoginSMTP
        '
        Me.txtLoginSMTP.AllowDrag = false
        Me.txtLoginSMTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtLoginSMTP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtLoginSMTP.ForeColor = System.Drawing.Color.DimGray
        Me.txtLoginSMTP.Location = New System.Drawing.Point(115, 45)
        Me.txtLoginSMTP.Name = "txtLoginSMTP"
        Me.txtLoginSMTP.Size = New System.Drawing.Size(336, 20)
        Me.txtLoginSMTP.TabIndex = 0
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label5.Location = New System.Drawing.Point(147, 9)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(128, 19)
        Label5.TabIndex = 0
        Label5.Text = "Logotipo da Escola :"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label6.Location = New System.Drawing.Point(8, 15)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(321, 19)
        Label6.TabIndex = 0
        Label6.Text = "Utiliza Gestão de Processos"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        GroupBox4.Controls.Add(Me.paGestaoVencimentos)
        GroupBox4.Controls.Add(Me.optGestaoSim)
        GroupBox4.Controls.Add(Me.optGestaoNao)
        GroupBox4.Controls.Add(Label6)
        GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox4.Location = New System.Drawing.Point(3, 174)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(485, 106)
        GroupBox4.TabIndex = 0
        GroupBox4.TabStop = false
        GroupBox4.Text = "Configurações de Gestão"
        '
        'paGestaoVencimentos
        '
        Me.paGestaoVencimentos.Controls.Add(Me.paFuncResponsavelVenc)
        Me.paGestaoVencimentos.Controls.Add(Me.optGestaoVencNao)
        Me.paGestaoVencimentos.Controls.Add(Label7)
        Me.paGestaoVencimentos.Controls.Add(Me.optGestaoVencSim)
        Me.paGestaoVencimentos.Location = New System.Drawing.Point(5, 40)
        Me.paGestaoVencimentos.Name = "paGestaoVencimentos"
        Me.paGestaoVencimentos.Size = New System.Drawing.Size(476, 62)
        Me.paGestaoVencimentos.TabIndex = 1
        Me.paGestaoVencimentos.Visible = false
        '
        'paFuncResponsavelVenc
        '
        Me.paFuncResponsavelVenc.Controls.Add(Me.cmbFuncResponsavel)
        Me.paFuncResponsavelVenc.Controls.Add(Label8)
        Me.paFuncResponsavelVenc.Location = New System.Drawing.Point(1, 28)
        Me.paFuncResponsavelVenc.Name = "paFuncResponsavelVenc"
        Me.paFuncResponsavelVenc.Size = New System.Drawing.Size(470, 29)
        Me.paFuncResponsavelVenc.TabIndex = 1
        Me.paFuncResponsavelVenc.Visible = false
        '
        'cmbFuncResponsavel
        '
        Me.cmbFuncResponsavel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFuncResponsavel.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbFuncResponsavel.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFuncResponsavel.Location = New System.Drawing.Point(181, 4)
        Me.cmbFuncResponsavel.MaxDropDownItems = 12
        Me.cmbFuncResponsavel.Name = "cmbFuncResponsavel"
        Me.cmbFuncResponsavel.Size = New System.Drawing.Size(287, 25)
        Me.cmbFuncResponsavel.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbFuncResponsavel, "Funcionário(a) responsável por todos os vencimentos")
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label8.Location = New System.Drawing.Point(5, 5)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(176, 19)
        Label8.TabIndex = 0
        Label8.Text = "Funcionário(a) Responsável"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optGestaoVencNao
        '
        Me.optGestaoVencNao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.optGestaoVencNao.Location = New System.Drawing.Point(430, 4)
        Me.optGestaoVencNao.Name = "optGestaoVencNao"
        Me.optGestaoVencNao.Size = New System.Drawing.Size(44, 24)
        Me.optGestaoVencNao.TabIndex = 0
        Me.optGestaoVencNao.Text = "Não"
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label7.Location = New System.Drawing.Point(2, 4)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(318, 19)
        Label7.TabIndex = 0
        Label7.Text = "Utiliza Gestão de Processos (Vencimentos)"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optGestaoVencSim
        '
        Me.optGestaoVencSim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.optGestaoVencSim.Location = New System.Drawing.Point(341, 4)
        Me.optGestaoVencSim.Name = "optGestaoVencSim"
        Me.optGestaoVencSim.Size = New System.Drawing.Size(44, 24)
        Me.optGestaoVencSim.TabIndex = 0
        Me.optGestaoVencSim.Text = "Sim"
        '
        'optGestaoSim
        '
        Me.optGestaoSim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.optGestaoSim.Location = New System.Drawing.Point(346, 16)
        Me.optGestaoSim.Name = "optGestaoSim"
        Me.optGestaoSim.Size = New System.Drawing.Size(44, 24)
        Me.optGestaoSim.TabIndex = 0
        Me.optGestaoSim.Text = "Sim"
        '
        'optGestaoNao
        '
        Me.optGestaoNao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.optGestaoNao.Location = New System.Drawing.Point(435, 16)
        Me.optGestaoNao.Name = "optGestaoNao"
        Me.optGestaoNao.Size = New System.Drawing.Size(44, 24)
        Me.optGestaoNao.TabIndex = 0
        Me.optGestaoNao.Text = "Não"
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label12.Location = New System.Drawing.Point(3, 17)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(135, 22)
        Label12.TabIndex = 0
        Label12.Text = "Endereço WebService"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        GroupBox5.Controls.Add(Me.txtPortalUnicard)
        GroupBox5.Controls.Add(Label13)
        GroupBox5.Controls.Add(Me.btPostoAcessoSige)
        GroupBox5.Controls.Add(Label12)
        GroupBox5.Controls.Add(Me.txtWebService)
        GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox5.Location = New System.Drawing.Point(3, 795)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(485, 67)
        GroupBox5.TabIndex = 0
        GroupBox5.TabStop = false
        GroupBox5.Text = "Configuração S.I.G.E 3"
        '
        'txtPortalUnicard
        '
        Me.txtPortalUnicard.AllowDrag = false
        Me.txtPortalUnicard.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPortalUnicard.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPortalUnicard.ForeColor = System.Drawing.Color.DimGray
        Me.txtPortalUnicard.Location = New System.Drawing.Point(95, 43)
        Me.txtPortalUnicard.Name = "txtPortalUnicard"
        Me.txtPortalUnicard.Size = New System.Drawing.Size(247, 20)
        Me.txtPortalUnicard.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtPortalUnicard, "Endereço do Portal Unicard")
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label13.Location = New System.Drawing.Point(4, 41)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(108, 22)
        Label13.TabIndex = 0
        Label13.Text = "Portal Unicard"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btPostoAcessoSige
        '
        Me.btPostoAcessoSige.BackColor = System.Drawing.Color.White
        Me.btPostoAcessoSige.CustomTemplate = "BtSoTexto"
        Me.btPostoAcessoSige.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPostoAcessoSige.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btPostoAcessoSige.Location = New System.Drawing.Point(348, 42)
        Me.btPostoAcessoSige.Name = "btPostoAcessoSige"
        Me.btPostoAcessoSige.Size = New System.Drawing.Size(112, 22)
        Me.btPostoAcessoSige.TabIndex = 1
        Me.btPostoAcessoSige.Text = "Pontos de acesso"
        Me.ToolTip1.SetToolTip(Me.btPostoAcessoSige, "Pontos de controlo de acesso para efeitos de assiduidade")
        '
        'txtWebService
        '
        Me.txtWebService.AllowDrag = false
        Me.txtWebService.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtWebService.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtWebService.ForeColor = System.Drawing.Color.DimGray
        Me.txtWebService.Location = New System.Drawing.Point(140, 20)
        Me.txtWebService.Name = "txtWebService"
        Me.txtWebService.Size = New System.Drawing.Size(319, 20)
        Me.txtWebService.TabIndex = 0
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label10.Location = New System.Drawing.Point(3, 16)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(300, 29)
        Label10.TabIndex = 0
        Label10.Text = "Aplicar fórmula de cálculo do número de dias (para horários incompletos) "
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(Me.optSSSim)
        GroupBox6.Controls.Add(Me.optSSNao)
        GroupBox6.Controls.Add(Label10)
        GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox6.Location = New System.Drawing.Point(3, 425)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(485, 49)
        GroupBox6.TabIndex = 0
        GroupBox6.TabStop = false
        GroupBox6.Text = "Configuração do Ficheiro Para a Segurança Social"
        '
        'optSSSim
        '
        Me.optSSSim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.optSSSim.Location = New System.Drawing.Point(341, 17)
        Me.optSSSim.Name = "optSSSim"
        Me.optSSSim.Size = New System.Drawing.Size(44, 24)
        Me.optSSSim.TabIndex = 0
        Me.optSSSim.Text = "Sim"
        '
        'optSSNao
        '
        Me.optSSNao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.optSSNao.Location = New System.Drawing.Point(430, 17)
        Me.optSSNao.Name = "optSSNao"
        Me.optSSNao.Size = New System.Drawing.Size(44, 24)
        Me.optSSNao.TabIndex = 0
        Me.optSSNao.Text = "Não"
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label14.Location = New System.Drawing.Point(4, 85)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(108, 22)
        Label14.TabIndex = 0
        Label14.Text = "Assunto do Email"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label15.Location = New System.Drawing.Point(3, 56)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(153, 22)
        Label15.TabIndex = 0
        Label15.Text = "Email para efeitos de Bcc"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label16.Location = New System.Drawing.Point(4, 135)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(108, 22)
        Label16.TabIndex = 0
        Label16.Text = "Texto do Email"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label17.Location = New System.Drawing.Point(4, 111)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(95, 22)
        Label17.TabIndex = 0
        Label17.Text = "Anexo Email"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label18.Location = New System.Drawing.Point(304, 112)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(160, 22)
        Label18.TabIndex = 0
        Label18.Text = "(ex.: postal de aniversário)"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label19.Location = New System.Drawing.Point(3, 54)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(109, 23)
        Label19.TabIndex = 0
        Label19.Text = "Password"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label20.Location = New System.Drawing.Point(3, 4)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(109, 22)
        Label20.TabIndex = 0
        Label20.Text = "Endereço Web"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label21.Location = New System.Drawing.Point(3, 29)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(109, 23)
        Label21.TabIndex = 0
        Label21.Text = "Login"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label23.Location = New System.Drawing.Point(10, 155)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(101, 32)
        Label23.TabIndex = 0
        Label23.Text = "(campo necessário para o envio)"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label24.Location = New System.Drawing.Point(147, 26)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(212, 17)
        Label24.TabIndex = 0
        Label24.Text = "(Tamanho recomendado de 103 x 86 px)"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        GroupBox8.Controls.Add(Me.btLog)
        GroupBox8.Controls.Add(Me.cmbTipoTaxaIRS)
        GroupBox8.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox8.Location = New System.Drawing.Point(3, 481)
        GroupBox8.Name = "GroupBox8"
        GroupBox8.Size = New System.Drawing.Size(485, 50)
        GroupBox8.TabIndex = 0
        GroupBox8.TabStop = false
        GroupBox8.Text = "Aplicação da taxa de IRS aos meses com retroativos"
        '
        'btLog
        '
        Me.btLog.BackColor = System.Drawing.Color.White
        Me.btLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btLog.Location = New System.Drawing.Point(431, 17)
        Me.btLog.Name = "btLog"
        Me.btLog.Size = New System.Drawing.Size(45, 25)
        Me.btLog.TabIndex = 0
        Me.btLog.Text = "Log"
        Me.ToolTip1.SetToolTip(Me.btLog, "Registo de alterações")
        '
        'cmbTipoTaxaIRS
        '
        Me.cmbTipoTaxaIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoTaxaIRS.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbTipoTaxaIRS.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoTaxaIRS.DropDownWidth = 500
        Me.cmbTipoTaxaIRS.Location = New System.Drawing.Point(10, 20)
        Me.cmbTipoTaxaIRS.MaxDropDownItems = 12
        Me.cmbTipoTaxaIRS.Name = "cmbTipoTaxaIRS"
        Me.cmbTipoTaxaIRS.Size = New System.Drawing.Size(403, 25)
        Me.cmbTipoTaxaIRS.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbTipoTaxaIRS, "Funcionário(a) responsável por todos os vencimentos")
        '
        'GroupBox9
        '
        GroupBox9.Controls.Add(Label26)
        GroupBox9.Controls.Add(Me.cmbTemposDias)
        GroupBox9.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        GroupBox9.Location = New System.Drawing.Point(3, 534)
        GroupBox9.Name = "GroupBox9"
        GroupBox9.Size = New System.Drawing.Size(485, 65)
        GroupBox9.TabIndex = 0
        GroupBox9.TabStop = false
        GroupBox9.Text = "Configuração de tempos em dia por conta das férias"
        '
        'Label26
        '
        Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label26.Location = New System.Drawing.Point(8, 22)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(426, 38)
        Label26.TabIndex = 0
        Label26.Text = "Docentes 2.º/3.º/Sec: n.º tempos a considerar como 1 dia de falta por conta das f"& _ 
            "érias (ponto 5 do Artigo 94.º do ECD)"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTemposDias
        '
        Me.cmbTemposDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTemposDias.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbTemposDias.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTemposDias.DropDownWidth = 42
        Me.cmbTemposDias.Location = New System.Drawing.Point(440, 28)
        Me.cmbTemposDias.MaxDropDownItems = 2
        Me.cmbTemposDias.Name = "cmbTemposDias"
        Me.cmbTemposDias.Size = New System.Drawing.Size(34, 25)
        Me.cmbTemposDias.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101,Byte),Integer), CType(CType(147,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 502!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 2!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 153!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 9!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 32!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(992, 527)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel2.Controls.Add(Label24)
        Me.Panel2.Controls.Add(Me.Update1)
        Me.Panel2.Controls.Add(Me.cmdApagarEscola)
        Me.Panel2.Controls.Add(Me.pictLogotipoEscola)
        Me.Panel2.Controls.Add(Label5)
        Me.Panel2.Controls.Add(Me.btGravar)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(515, 2)
        Me.Panel2.Name = "Panel2"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel2, 3)
        Me.Panel2.Size = New System.Drawing.Size(477, 480)
        Me.Panel2.TabIndex = 0
        '
        'Update1
        '
        Me.Update1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.Update1.BackColor = System.Drawing.Color.Transparent
        Me.Update1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Update1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Update1.Location = New System.Drawing.Point(3, 211)
        Me.Update1.Name = "Update1"
        Me.Update1.Size = New System.Drawing.Size(245, 140)
        Me.Update1.TabIndex = 11
        '
        'cmdApagarEscola
        '
        Me.cmdApagarEscola.BackColor = System.Drawing.Color.White
        Me.cmdApagarEscola.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmdApagarEscola.CustomTemplate = "BtApagar_Style"
        Me.cmdApagarEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdApagarEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.cmdApagarEscola.Location = New System.Drawing.Point(354, 188)
        Me.cmdApagarEscola.Name = "cmdApagarEscola"
        Me.cmdApagarEscola.Size = New System.Drawing.Size(23, 25)
        Me.cmdApagarEscola.TabIndex = 1
        Me.cmdApagarEscola.Text = "A"
        Me.ToolTip1.SetToolTip(Me.cmdApagarEscola, "Apagar Logotipo")
        '
        'pictLogotipoEscola
        '
        Me.pictLogotipoEscola.BackColor = System.Drawing.Color.Transparent
        Me.pictLogotipoEscola.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Stretch
        Me.pictLogotipoEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.pictLogotipoEscola.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.pictLogotipoEscola.Location = New System.Drawing.Point(150, 51)
        Me.pictLogotipoEscola.Name = "pictLogotipoEscola"
        Me.pictLogotipoEscola.Size = New System.Drawing.Size(198, 160)
        Me.pictLogotipoEscola.TabIndex = 11
        Me.pictLogotipoEscola.TabStop = false
        Me.ToolTip1.SetToolTip(Me.pictLogotipoEscola, "Duplo Clique para Inserir/Alterar Logotipo")
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btGravar.Location = New System.Drawing.Point(3, 3)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar Configurações")
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = true
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel4, 2)
        Me.Panel4.Controls.Add(GroupBox9)
        Me.Panel4.Controls.Add(GroupBox8)
        Me.Panel4.Controls.Add(Me.GroupBox7)
        Me.Panel4.Controls.Add(Me.GBAniversarios)
        Me.Panel4.Controls.Add(Me.grpEdubox)
        Me.Panel4.Controls.Add(GroupBox6)
        Me.Panel4.Controls.Add(GroupBox5)
        Me.Panel4.Controls.Add(GroupBox4)
        Me.Panel4.Controls.Add(GroupBox2)
        Me.Panel4.Controls.Add(GroupBox3)
        Me.Panel4.Controls.Add(GroupBox1)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(5, 2)
        Me.Panel4.Name = "Panel4"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel4, 5)
        Me.Panel4.Size = New System.Drawing.Size(510, 520)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btPoliticas)
        Me.GroupBox7.CustomTemplate = "TemporarioTitulo"
        Me.GroupBox7.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(2, 1333)
        Me.GroupBox7.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(486, 58)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = false
        Me.GroupBox7.Text = "Segurança e privacidade"
        '
        'btPoliticas
        '
        Me.btPoliticas.BackColor = System.Drawing.Color.White
        Me.btPoliticas.CustomTemplate = "BtSoTexto"
        Me.btPoliticas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPoliticas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btPoliticas.Location = New System.Drawing.Point(8, 25)
        Me.btPoliticas.Name = "btPoliticas"
        Me.btPoliticas.Size = New System.Drawing.Size(244, 23)
        Me.btPoliticas.TabIndex = 0
        Me.btPoliticas.Text = "Definições RGPD"
        Me.ToolTip1.SetToolTip(Me.btPoliticas, "Configurar DPO e políticas de privacidade e utilização")
        '
        'GBAniversarios
        '
        Me.GBAniversarios.Controls.Add(Label23)
        Me.GBAniversarios.Controls.Add(Me.cmbHoraEnvioEmailsAniversario)
        Me.GBAniversarios.Controls.Add(Me.chkConfigHorasEmailAniversario)
        Me.GBAniversarios.Controls.Add(Me.btEnvios)
        Me.GBAniversarios.Controls.Add(Me.btApagarAnexoAniversario)
        Me.GBAniversarios.Controls.Add(Label18)
        Me.GBAniversarios.Controls.Add(Label17)
        Me.GBAniversarios.Controls.Add(Me.txtAnexoEmail)
        Me.GBAniversarios.Controls.Add(Label16)
        Me.GBAniversarios.Controls.Add(Me.txtAniversario_Texto)
        Me.GBAniversarios.Controls.Add(Me.txtAniversario_Assunto)
        Me.GBAniversarios.Controls.Add(Label14)
        Me.GBAniversarios.Controls.Add(Label15)
        Me.GBAniversarios.Controls.Add(Me.txtAniversario_BCC)
        Me.GBAniversarios.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBAniversarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GBAniversarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GBAniversarios.Location = New System.Drawing.Point(3, 1064)
        Me.GBAniversarios.Name = "GBAniversarios"
        Me.GBAniversarios.Size = New System.Drawing.Size(485, 264)
        Me.GBAniversarios.TabIndex = 0
        Me.GBAniversarios.TabStop = false
        Me.GBAniversarios.Text = "Configuração de envio de emails para aniversários"
        '
        'cmbHoraEnvioEmailsAniversario
        '
        Me.cmbHoraEnvioEmailsAniversario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbHoraEnvioEmailsAniversario.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbHoraEnvioEmailsAniversario.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoraEnvioEmailsAniversario.Location = New System.Drawing.Point(393, 28)
        Me.cmbHoraEnvioEmailsAniversario.MaxDropDownItems = 12
        Me.cmbHoraEnvioEmailsAniversario.Name = "cmbHoraEnvioEmailsAniversario"
        Me.cmbHoraEnvioEmailsAniversario.Size = New System.Drawing.Size(67, 25)
        Me.cmbHoraEnvioEmailsAniversario.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbHoraEnvioEmailsAniversario, "Enviar emails a partir desta hora")
        Me.cmbHoraEnvioEmailsAniversario.Visible = false
        '
        'chkConfigHorasEmailAniversario
        '
        Me.chkConfigHorasEmailAniversario.AutoSize = true
        Me.chkConfigHorasEmailAniversario.CustomTemplate = "TemporarioCheckBox"
        Me.chkConfigHorasEmailAniversario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkConfigHorasEmailAniversario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkConfigHorasEmailAniversario.Location = New System.Drawing.Point(7, 30)
        Me.chkConfigHorasEmailAniversario.Name = "chkConfigHorasEmailAniversario"
        Me.chkConfigHorasEmailAniversario.Size = New System.Drawing.Size(367, 17)
        Me.chkConfigHorasEmailAniversario.TabIndex = 2
        Me.chkConfigHorasEmailAniversario.Text = "Indicar a hora a partir da qual devem ser enviados os emails"
        '
        'btEnvios
        '
        Me.btEnvios.BackColor = System.Drawing.Color.White
        Me.btEnvios.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEnvios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btEnvios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btEnvios.Location = New System.Drawing.Point(10, 224)
        Me.btEnvios.Name = "btEnvios"
        Me.btEnvios.Size = New System.Drawing.Size(87, 25)
        Me.btEnvios.TabIndex = 1
        Me.btEnvios.Text = "Envios"
        Me.ToolTip1.SetToolTip(Me.btEnvios, "Emails enviados")
        '
        'btApagarAnexoAniversario
        '
        Me.btApagarAnexoAniversario.BackColor = System.Drawing.Color.White
        Me.btApagarAnexoAniversario.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btApagarAnexoAniversario.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexoAniversario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btApagarAnexoAniversario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btApagarAnexoAniversario.Location = New System.Drawing.Point(281, 110)
        Me.btApagarAnexoAniversario.Name = "btApagarAnexoAniversario"
        Me.btApagarAnexoAniversario.Size = New System.Drawing.Size(23, 25)
        Me.btApagarAnexoAniversario.TabIndex = 1
        Me.btApagarAnexoAniversario.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexoAniversario, "Apagar anexo")
        '
        'txtAnexoEmail
        '
        Me.txtAnexoEmail.AllowDrag = false
        Me.txtAnexoEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAnexoEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexoEmail.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexoEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexoEmail.Location = New System.Drawing.Point(114, 113)
        Me.txtAnexoEmail.MaxLength = 100
        Me.txtAnexoEmail.Name = "txtAnexoEmail"
        Me.txtAnexoEmail.ReadOnly = true
        Me.txtAnexoEmail.Size = New System.Drawing.Size(164, 20)
        Me.txtAnexoEmail.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtAnexoEmail, "Click para inserir/alterar o anexo")
        '
        'txtAniversario_Texto
        '
        Me.txtAniversario_Texto.AllowDrag = false
        Me.txtAniversario_Texto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAniversario_Texto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAniversario_Texto.ForeColor = System.Drawing.Color.DimGray
        Me.txtAniversario_Texto.Location = New System.Drawing.Point(115, 138)
        Me.txtAniversario_Texto.MaxLength = 500
        Me.txtAniversario_Texto.Multiline = true
        Me.txtAniversario_Texto.Name = "txtAniversario_Texto"
        Me.txtAniversario_Texto.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtAniversario_Texto.Size = New System.Drawing.Size(343, 112)
        Me.txtAniversario_Texto.TabIndex = 0
        '
        'txtAniversario_Assunto
        '
        Me.txtAniversario_Assunto.AllowDrag = false
        Me.txtAniversario_Assunto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAniversario_Assunto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAniversario_Assunto.ForeColor = System.Drawing.Color.DimGray
        Me.txtAniversario_Assunto.Location = New System.Drawing.Point(115, 87)
        Me.txtAniversario_Assunto.MaxLength = 100
        Me.txtAniversario_Assunto.Name = "txtAniversario_Assunto"
        Me.txtAniversario_Assunto.Size = New System.Drawing.Size(343, 20)
        Me.txtAniversario_Assunto.TabIndex = 0
        '
        'txtAniversario_BCC
        '
        Me.txtAniversario_BCC.AllowDrag = false
        Me.txtAniversario_BCC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAniversario_BCC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAniversario_BCC.ForeColor = System.Drawing.Color.DimGray
        Me.txtAniversario_BCC.Location = New System.Drawing.Point(159, 59)
        Me.txtAniversario_BCC.MaxLength = 100
        Me.txtAniversario_BCC.Name = "txtAniversario_BCC"
        Me.txtAniversario_BCC.Size = New System.Drawing.Size(300, 20)
        Me.txtAniversario_BCC.TabIndex = 0
        '
        'grpEdubox
        '
        Me.grpEdubox.Controls.Add(Me.btnInfoEduboxFaltas)
        Me.grpEdubox.Controls.Add(Me.pnlEduboxFaltas)
        Me.grpEdubox.Controls.Add(Me.chkEduboxFaltas)
        Me.grpEdubox.Controls.Add(Me.btPessoalAExportarSIGA)
        Me.grpEdubox.Controls.Add(Me.lblChaveEdubox)
        Me.grpEdubox.Controls.Add(Me.btnInfoEdubox)
        Me.grpEdubox.Controls.Add(Me.chkEdubox)
        Me.grpEdubox.Controls.Add(Me.btnGerarSenhaEdubox)
        Me.grpEdubox.Controls.Add(Me.txtSenhaEdubox)
        Me.grpEdubox.CustomTemplate = "TemporarioTitulo"
        Me.grpEdubox.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.grpEdubox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpEdubox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.grpEdubox.Location = New System.Drawing.Point(3, 865)
        Me.grpEdubox.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.grpEdubox.Name = "grpEdubox"
        Me.grpEdubox.Size = New System.Drawing.Size(485, 191)
        Me.grpEdubox.TabIndex = 13
        Me.grpEdubox.TabStop = false
        Me.grpEdubox.Text = "SIGA (eduBOX)"
        '
        'btnInfoEduboxFaltas
        '
        Me.btnInfoEduboxFaltas.BackColor = System.Drawing.Color.White
        Me.btnInfoEduboxFaltas.CustomTemplate = "pnlInfo"
        Me.btnInfoEduboxFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnInfoEduboxFaltas.ForeColor = System.Drawing.Color.Blue
        Me.btnInfoEduboxFaltas.Location = New System.Drawing.Point(113, 80)
        Me.btnInfoEduboxFaltas.Name = "btnInfoEduboxFaltas"
        Me.btnInfoEduboxFaltas.Size = New System.Drawing.Size(16, 16)
        Me.btnInfoEduboxFaltas.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnInfoEduboxFaltas, "Informação SIGA (eduBOX) - Faltas")
        '
        'pnlEduboxFaltas
        '
        Me.pnlEduboxFaltas.Controls.Add(Me.btEduboxFaltasTest)
        Me.pnlEduboxFaltas.Controls.Add(Me.txtEduboxFaltasLogin)
        Me.pnlEduboxFaltas.Controls.Add(Label21)
        Me.pnlEduboxFaltas.Controls.Add(Me.txtEduboxFaltasEndpoint)
        Me.pnlEduboxFaltas.Controls.Add(Me.txtEduboxFaltasPassw)
        Me.pnlEduboxFaltas.Controls.Add(Label20)
        Me.pnlEduboxFaltas.Controls.Add(Label19)
        Me.pnlEduboxFaltas.Location = New System.Drawing.Point(4, 104)
        Me.pnlEduboxFaltas.Name = "pnlEduboxFaltas"
        Me.pnlEduboxFaltas.Size = New System.Drawing.Size(476, 80)
        Me.pnlEduboxFaltas.TabIndex = 4
        Me.pnlEduboxFaltas.Visible = false
        '
        'btEduboxFaltasTest
        '
        Me.btEduboxFaltasTest.BackColor = System.Drawing.Color.White
        Me.btEduboxFaltasTest.CustomTemplate = "BtSoTexto"
        Me.btEduboxFaltasTest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btEduboxFaltasTest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btEduboxFaltasTest.Location = New System.Drawing.Point(348, 54)
        Me.btEduboxFaltasTest.Name = "btEduboxFaltasTest"
        Me.btEduboxFaltasTest.Size = New System.Drawing.Size(112, 22)
        Me.btEduboxFaltasTest.TabIndex = 1
        Me.btEduboxFaltasTest.Text = "Testar Ligação"
        Me.ToolTip1.SetToolTip(Me.btEduboxFaltasTest, "Testar a ligação de acesso ao SIGA")
        '
        'txtEduboxFaltasLogin
        '
        Me.txtEduboxFaltasLogin.AllowDrag = false
        Me.txtEduboxFaltasLogin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEduboxFaltasLogin.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEduboxFaltasLogin.ForeColor = System.Drawing.Color.DimGray
        Me.txtEduboxFaltasLogin.Location = New System.Drawing.Point(94, 32)
        Me.txtEduboxFaltasLogin.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEduboxFaltasLogin.Name = "txtEduboxFaltasLogin"
        Me.txtEduboxFaltasLogin.Size = New System.Drawing.Size(244, 20)
        Me.txtEduboxFaltasLogin.TabIndex = 0
        '
        'txtEduboxFaltasEndpoint
        '
        Me.txtEduboxFaltasEndpoint.AllowDrag = false
        Me.txtEduboxFaltasEndpoint.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEduboxFaltasEndpoint.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEduboxFaltasEndpoint.ForeColor = System.Drawing.Color.DimGray
        Me.txtEduboxFaltasEndpoint.Location = New System.Drawing.Point(94, 7)
        Me.txtEduboxFaltasEndpoint.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEduboxFaltasEndpoint.Name = "txtEduboxFaltasEndpoint"
        Me.txtEduboxFaltasEndpoint.Size = New System.Drawing.Size(366, 20)
        Me.txtEduboxFaltasEndpoint.TabIndex = 0
        '
        'txtEduboxFaltasPassw
        '
        Me.txtEduboxFaltasPassw.AllowDrag = false
        Me.txtEduboxFaltasPassw.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEduboxFaltasPassw.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEduboxFaltasPassw.ForeColor = System.Drawing.Color.DimGray
        Me.txtEduboxFaltasPassw.Location = New System.Drawing.Point(94, 57)
        Me.txtEduboxFaltasPassw.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEduboxFaltasPassw.Name = "txtEduboxFaltasPassw"
        Me.txtEduboxFaltasPassw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEduboxFaltasPassw.Size = New System.Drawing.Size(244, 20)
        Me.txtEduboxFaltasPassw.TabIndex = 0
        '
        'chkEduboxFaltas
        '
        Me.chkEduboxFaltas.AutoSize = true
        Me.chkEduboxFaltas.CustomTemplate = "TemporarioCheckBox"
        Me.chkEduboxFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkEduboxFaltas.Location = New System.Drawing.Point(8, 79)
        Me.chkEduboxFaltas.Name = "chkEduboxFaltas"
        Me.chkEduboxFaltas.Size = New System.Drawing.Size(97, 17)
        Me.chkEduboxFaltas.TabIndex = 2
        Me.chkEduboxFaltas.Text = "Envio de faltas"
        '
        'btPessoalAExportarSIGA
        '
        Me.btPessoalAExportarSIGA.BackColor = System.Drawing.Color.White
        Me.btPessoalAExportarSIGA.CustomTemplate = "BtSoTexto"
        Me.btPessoalAExportarSIGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPessoalAExportarSIGA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btPessoalAExportarSIGA.Location = New System.Drawing.Point(193, 16)
        Me.btPessoalAExportarSIGA.Name = "btPessoalAExportarSIGA"
        Me.btPessoalAExportarSIGA.Size = New System.Drawing.Size(128, 22)
        Me.btPessoalAExportarSIGA.TabIndex = 1
        Me.btPessoalAExportarSIGA.Text = "Pessoal a Exportar"
        Me.ToolTip1.SetToolTip(Me.btPessoalAExportarSIGA, "Pessoal a exportar para o SIGA")
        '
        'lblChaveEdubox
        '
        Me.lblChaveEdubox.AutoSize = true
        Me.lblChaveEdubox.CustomTemplate = "TemporarioLegendas"
        Me.lblChaveEdubox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblChaveEdubox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblChaveEdubox.Location = New System.Drawing.Point(6, 48)
        Me.lblChaveEdubox.Name = "lblChaveEdubox"
        Me.lblChaveEdubox.Size = New System.Drawing.Size(44, 13)
        Me.lblChaveEdubox.TabIndex = 3
        Me.lblChaveEdubox.Text = "Chave:"
        Me.lblChaveEdubox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnInfoEdubox
        '
        Me.btnInfoEdubox.BackColor = System.Drawing.Color.White
        Me.btnInfoEdubox.CustomTemplate = "pnlInfo"
        Me.btnInfoEdubox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnInfoEdubox.ForeColor = System.Drawing.Color.Blue
        Me.btnInfoEdubox.Location = New System.Drawing.Point(170, 22)
        Me.btnInfoEdubox.Name = "btnInfoEdubox"
        Me.btnInfoEdubox.Size = New System.Drawing.Size(16, 16)
        Me.btnInfoEdubox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnInfoEdubox, "Informação SIGA (eduBOX)")
        '
        'chkEdubox
        '
        Me.chkEdubox.AutoSize = true
        Me.chkEdubox.CustomTemplate = "TemporarioCheckBox"
        Me.chkEdubox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkEdubox.Location = New System.Drawing.Point(8, 21)
        Me.chkEdubox.Name = "chkEdubox"
        Me.chkEdubox.Size = New System.Drawing.Size(147, 17)
        Me.chkEdubox.TabIndex = 2
        Me.chkEdubox.Text = "Permitir recolha de dados"
        '
        'btnGerarSenhaEdubox
        '
        Me.btnGerarSenhaEdubox.BackColor = System.Drawing.Color.White
        Me.btnGerarSenhaEdubox.CustomTemplate = "BtSoTexto"
        Me.btnGerarSenhaEdubox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnGerarSenhaEdubox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btnGerarSenhaEdubox.Location = New System.Drawing.Point(327, 16)
        Me.btnGerarSenhaEdubox.Name = "btnGerarSenhaEdubox"
        Me.btnGerarSenhaEdubox.Size = New System.Drawing.Size(128, 22)
        Me.btnGerarSenhaEdubox.TabIndex = 1
        Me.btnGerarSenhaEdubox.Text = "Regenerar chave"
        Me.ToolTip1.SetToolTip(Me.btnGerarSenhaEdubox, "Regenerar chave")
        '
        'txtSenhaEdubox
        '
        Me.txtSenhaEdubox.AllowDrag = false
        Me.txtSenhaEdubox.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtSenhaEdubox.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSenhaEdubox.CustomTemplate = "TemporarioTextBox"
        Me.txtSenhaEdubox.ForeColor = System.Drawing.Color.DimGray
        Me.txtSenhaEdubox.Location = New System.Drawing.Point(60, 45)
        Me.txtSenhaEdubox.Name = "txtSenhaEdubox"
        Me.txtSenhaEdubox.ReadOnly = true
        Me.txtSenhaEdubox.Size = New System.Drawing.Size(395, 20)
        Me.txtSenhaEdubox.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Theme = ""
        '
        'MenuConfiguracoes
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(992, 527)
        GroupBox1.ResumeLayout(false)
        Me.pnlComunFaltaGestorSuper.ResumeLayout(false)
        GroupBox2.ResumeLayout(false)
        CType(Me.DGAno,System.ComponentModel.ISupportInitialize).EndInit
        GroupBox3.ResumeLayout(false)
        GroupBox4.ResumeLayout(false)
        Me.paGestaoVencimentos.ResumeLayout(false)
        Me.paFuncResponsavelVenc.ResumeLayout(false)
        GroupBox5.ResumeLayout(false)
        GroupBox6.ResumeLayout(false)
        GroupBox8.ResumeLayout(false)
        GroupBox9.ResumeLayout(false)
        Me.Panel2.ResumeLayout(false)
        CType(Me.pictLogotipoEscola,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel4.ResumeLayout(false)
        Me.GroupBox7.ResumeLayout(false)
        Me.GBAniversarios.ResumeLayout(false)
        Me.grpEdubox.ResumeLayout(false)
        Me.pnlEduboxFaltas.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
End Class
