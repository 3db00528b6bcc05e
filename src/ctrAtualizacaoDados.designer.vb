Partial Class ctrAtualizacaoDados
  Inherits UserControlWithAnoLectivo


  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim lblEmail As Gizmox.WebGUI.Forms.Label
    Dim lblTelemovel As Gizmox.WebGUI.Forms.Label
    Dim lblCodigoPostal As Gizmox.WebGUI.Forms.Label
    Dim lblMorada As Gizmox.WebGUI.Forms.Label
    Dim lblFreguesia As Gizmox.WebGUI.Forms.Label
    Dim lblDistrito As Gizmox.WebGUI.Forms.Label
    Dim lblConcelho As Gizmox.WebGUI.Forms.Label
    Dim lblDataValidade As Gizmox.WebGUI.Forms.Label
    Dim lblNumeroIdentificacao As Gizmox.WebGUI.Forms.Label
    Dim lblDataEmissao As Gizmox.WebGUI.Forms.Label
    Dim lblTipoIdentificacao As Gizmox.WebGUI.Forms.Label
    Dim lblEstadoCivil As Gizmox.WebGUI.Forms.Label
    Dim lblTelefone As Gizmox.WebGUI.Forms.Label
    Dim Label3 As Gizmox.WebGUI.Forms.Label
    Dim Label4 As Gizmox.WebGUI.Forms.Label
    Dim lblNTotalDependentes As Gizmox.WebGUI.Forms.Label
    Dim lblDeclaranteDeficiente As Gizmox.WebGUI.Forms.Label
    Dim lblTaxaIRS As Gizmox.WebGUI.Forms.Label
    Dim lblNTitulares As Gizmox.WebGUI.Forms.Label
    Dim lblNTotalDependentesDeficientes As Gizmox.WebGUI.Forms.Label
    Dim Label28 As Gizmox.WebGUI.Forms.Label
    Dim Label31 As Gizmox.WebGUI.Forms.Label
    Dim Label29 As Gizmox.WebGUI.Forms.Label
    Dim Label24 As Gizmox.WebGUI.Forms.Label
    Dim Label27 As Gizmox.WebGUI.Forms.Label
    Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim Label8 As Gizmox.WebGUI.Forms.Label
    Dim Label7 As Gizmox.WebGUI.Forms.Label
    Dim Label6 As Gizmox.WebGUI.Forms.Label
    Dim Label5 As Gizmox.WebGUI.Forms.Label
    Dim Label1 As Gizmox.WebGUI.Forms.Label
    Dim Label2 As Gizmox.WebGUI.Forms.Label
    Dim lblDescricao As Gizmox.WebGUI.Forms.Label
    Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox()
    Me.TextBox18 = New Gizmox.WebGUI.Forms.TextBox()
    Me.PnlDadosPessoais = New Gizmox.WebGUI.Forms.Panel()
    Me.gbCurriculo = New Gizmox.WebGUI.Forms.GroupBox()
    Me.GBAccoesFormacao = New Gizmox.WebGUI.Forms.GroupBox()
    Me.DGAccoesFormacao = New Gizmox.WebGUI.Forms.DataGridView()
    Me.dgtAnoLectivoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtDesignacaoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtAnexosAccao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtHorasAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtCreditos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.txtPK_AccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.gbIdentificacao = New Gizmox.WebGUI.Forms.GroupBox()
    Me.GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.lblAnexo = New Gizmox.WebGUI.Forms.Label()
    Me.mskDataEmissaoRegCrim = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.mskDataValidadeRegCrim = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtDescricaoRegCrim = New Gizmox.WebGUI.Forms.TextBox()
    Me.txtFiliacao1 = New Gizmox.WebGUI.Forms.TextBox()
    Me.txtFiliacao2 = New Gizmox.WebGUI.Forms.TextBox()
    Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.TxtEmail = New Gizmox.WebGUI.Forms.TextBox()
    Me.TxtTelefone = New Gizmox.WebGUI.Forms.TextBox()
    Me.TxtTelemovel = New Gizmox.WebGUI.Forms.TextBox()
    Me.CmbEstadoCivil = New Gizmox.WebGUI.Forms.ComboBox()
    Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.txtEmailInst = New Gizmox.WebGUI.Forms.TextBox()
    Me.txtTelemovelInst = New Gizmox.WebGUI.Forms.TextBox()
    Me.CmbTipoIdentificacao = New Gizmox.WebGUI.Forms.ComboBox()
    Me.TxtNumeroIdentificacao = New Gizmox.WebGUI.Forms.TextBox()
    Me.TxtDataEmissao = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.TxtDataValidade = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.ChkNaoAplicavel = New Gizmox.WebGUI.Forms.CheckBox()
    Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.btProcurarLocalidade = New Gizmox.WebGUI.Forms.Button()
    Me.TxtMorada = New Gizmox.WebGUI.Forms.TextBox()
    Me.TxtCPLocalidade = New Gizmox.WebGUI.Forms.TextBox()
    Me.TxtCP3 = New Gizmox.WebGUI.Forms.TextBox()
    Me.TxtCP4 = New Gizmox.WebGUI.Forms.TextBox()
    Me.CmbFreguesia = New Gizmox.WebGUI.Forms.ComboBox()
    Me.CmbConcelho = New Gizmox.WebGUI.Forms.ComboBox()
    Me.CmbDistrito = New Gizmox.WebGUI.Forms.ComboBox()
    Me.gbFiscal = New Gizmox.WebGUI.Forms.GroupBox()
    Me.lblIBAN = New Gizmox.WebGUI.Forms.Label()
    Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
    Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
    Me.GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
    Me.txtRendimento = New TextBoxComVirgula()
    Me.txtRendimento_Escalao = New TextBoxComVirgula()
    Me.txtEscalao = New Gizmox.WebGUI.Forms.TextBox()
    Me.ckbGravidez = New Gizmox.WebGUI.Forms.CheckBox()
    Me.ckbRegimeMonoparental = New Gizmox.WebGUI.Forms.CheckBox()
    Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.cmbTipoRendimentoIRS = New Gizmox.WebGUI.Forms.ComboBox()
    Me.chkIsentoIRS = New Gizmox.WebGUI.Forms.CheckBox()
    Me.TxtTaxaIRS = New TextBoxComVirgula()
    Me.CmbDeclaranteDeficiente = New Gizmox.WebGUI.Forms.ComboBox()
    Me.lblEx = New Gizmox.WebGUI.Forms.Label()
    Me.TxtNumeroTitulares = New Gizmox.WebGUI.Forms.TextBox()
    Me.lblEx1 = New Gizmox.WebGUI.Forms.Label()
    Me.TxtNumeroDependentes = New Gizmox.WebGUI.Forms.TextBox()
    Me.TxtNumeroDependentesDeficientes = New Gizmox.WebGUI.Forms.TextBox()
    Me.Label15 = New Gizmox.WebGUI.Forms.Label()
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
    Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
    Me.txtMotivoRecusa = New Gizmox.WebGUI.Forms.TextBox()
    Me.PnlPrincipal = New Gizmox.WebGUI.Forms.Panel()
    Me.GBAceitacao = New Gizmox.WebGUI.Forms.GroupBox()
    Me.btAceitarPedido = New Gizmox.WebGUI.Forms.Button()
    Me.btRecusarPedido = New Gizmox.WebGUI.Forms.Button()
    Me.DGCamposAtualizar = New Gizmox.WebGUI.Forms.DataGridView()
    Me.dgtNomeCampo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtChkAtualizar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
    Me.gbObsAnexos = New Gizmox.WebGUI.Forms.GroupBox()
    Me.txtObservacoesServicos = New Gizmox.WebGUI.Forms.TextBox()
    Me.DGAnexos = New Gizmox.WebGUI.Forms.DataGridView()
    Me.dgtDescricaoAnexo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtNomeAnexo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
    lblEmail = New Gizmox.WebGUI.Forms.Label()
    lblTelemovel = New Gizmox.WebGUI.Forms.Label()
    lblCodigoPostal = New Gizmox.WebGUI.Forms.Label()
    lblMorada = New Gizmox.WebGUI.Forms.Label()
    lblFreguesia = New Gizmox.WebGUI.Forms.Label()
    lblDistrito = New Gizmox.WebGUI.Forms.Label()
    lblConcelho = New Gizmox.WebGUI.Forms.Label()
    lblDataValidade = New Gizmox.WebGUI.Forms.Label()
    lblNumeroIdentificacao = New Gizmox.WebGUI.Forms.Label()
    lblDataEmissao = New Gizmox.WebGUI.Forms.Label()
    lblTipoIdentificacao = New Gizmox.WebGUI.Forms.Label()
    lblEstadoCivil = New Gizmox.WebGUI.Forms.Label()
    lblTelefone = New Gizmox.WebGUI.Forms.Label()
    Label3 = New Gizmox.WebGUI.Forms.Label()
    Label4 = New Gizmox.WebGUI.Forms.Label()
    lblNTotalDependentes = New Gizmox.WebGUI.Forms.Label()
    lblDeclaranteDeficiente = New Gizmox.WebGUI.Forms.Label()
    lblTaxaIRS = New Gizmox.WebGUI.Forms.Label()
    lblNTitulares = New Gizmox.WebGUI.Forms.Label()
    lblNTotalDependentesDeficientes = New Gizmox.WebGUI.Forms.Label()
    Label28 = New Gizmox.WebGUI.Forms.Label()
    Label31 = New Gizmox.WebGUI.Forms.Label()
    Label29 = New Gizmox.WebGUI.Forms.Label()
    Label24 = New Gizmox.WebGUI.Forms.Label()
    Label27 = New Gizmox.WebGUI.Forms.Label()
    DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Label8 = New Gizmox.WebGUI.Forms.Label()
    Label7 = New Gizmox.WebGUI.Forms.Label()
    Label6 = New Gizmox.WebGUI.Forms.Label()
    Label5 = New Gizmox.WebGUI.Forms.Label()
    Label1 = New Gizmox.WebGUI.Forms.Label()
    Label2 = New Gizmox.WebGUI.Forms.Label()
    lblDescricao = New Gizmox.WebGUI.Forms.Label()
    lblNTitulares.SuspendLayout()
    Label29.SuspendLayout()
    Me.PnlDadosPessoais.SuspendLayout()
    Me.gbCurriculo.SuspendLayout()
    Me.GBAccoesFormacao.SuspendLayout()
    CType(Me.DGAccoesFormacao, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbIdentificacao.SuspendLayout()
    Me.GroupBox6.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    Me.gbFiscal.SuspendLayout()
    Me.GroupBox5.SuspendLayout()
    Me.FlowLayoutPanel1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.PnlPrincipal.SuspendLayout()
    Me.GBAceitacao.SuspendLayout()
    CType(Me.DGCamposAtualizar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbObsAnexos.SuspendLayout()
    CType(Me.DGAnexos, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblEmail
    '
    lblEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblEmail.Location = New System.Drawing.Point(301, 17)
    lblEmail.Name = "lblEmail"
    lblEmail.Size = New System.Drawing.Size(46, 23)
    lblEmail.TabIndex = 0
    lblEmail.Text = "E-mail"
    lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTelemovel
    '
    lblTelemovel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblTelemovel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblTelemovel.Location = New System.Drawing.Point(155, 17)
    lblTelemovel.Name = "lblTelemovel"
    lblTelemovel.Size = New System.Drawing.Size(69, 23)
    lblTelemovel.TabIndex = 0
    lblTelemovel.Text = "Telemóvel"
    lblTelemovel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblCodigoPostal
    '
    lblCodigoPostal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblCodigoPostal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblCodigoPostal.Location = New System.Drawing.Point(7, 62)
    lblCodigoPostal.Name = "lblCodigoPostal"
    lblCodigoPostal.Size = New System.Drawing.Size(97, 23)
    lblCodigoPostal.TabIndex = 0
    lblCodigoPostal.Text = "Código Postal"
    lblCodigoPostal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblMorada
    '
    lblMorada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblMorada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblMorada.Location = New System.Drawing.Point(7, 13)
    lblMorada.Name = "lblMorada"
    lblMorada.Size = New System.Drawing.Size(65, 21)
    lblMorada.TabIndex = 0
    lblMorada.Text = "Morada"
    lblMorada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblFreguesia
    '
    lblFreguesia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblFreguesia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblFreguesia.Location = New System.Drawing.Point(415, 62)
    lblFreguesia.Name = "lblFreguesia"
    lblFreguesia.Size = New System.Drawing.Size(65, 23)
    lblFreguesia.TabIndex = 0
    lblFreguesia.Text = "Freguesia"
    lblFreguesia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblDistrito
    '
    lblDistrito.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblDistrito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblDistrito.Location = New System.Drawing.Point(415, 12)
    lblDistrito.Name = "lblDistrito"
    lblDistrito.Size = New System.Drawing.Size(65, 23)
    lblDistrito.TabIndex = 0
    lblDistrito.Text = "Distrito"
    lblDistrito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblConcelho
    '
    lblConcelho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblConcelho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblConcelho.Location = New System.Drawing.Point(415, 37)
    lblConcelho.Name = "lblConcelho"
    lblConcelho.Size = New System.Drawing.Size(65, 23)
    lblConcelho.TabIndex = 0
    lblConcelho.Text = "Concelho"
    lblConcelho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblDataValidade
    '
    lblDataValidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblDataValidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblDataValidade.Location = New System.Drawing.Point(10, 124)
    lblDataValidade.Name = "lblDataValidade"
    lblDataValidade.Size = New System.Drawing.Size(107, 23)
    lblDataValidade.TabIndex = 0
    lblDataValidade.Text = "Data de Validade"
    lblDataValidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblNumeroIdentificacao
    '
    lblNumeroIdentificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblNumeroIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblNumeroIdentificacao.Location = New System.Drawing.Point(10, 73)
    lblNumeroIdentificacao.Name = "lblNumeroIdentificacao"
    lblNumeroIdentificacao.Size = New System.Drawing.Size(129, 23)
    lblNumeroIdentificacao.TabIndex = 0
    lblNumeroIdentificacao.Text = "Número Identificação"
    lblNumeroIdentificacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblDataEmissao
    '
    lblDataEmissao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblDataEmissao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblDataEmissao.Location = New System.Drawing.Point(10, 98)
    lblDataEmissao.Name = "lblDataEmissao"
    lblDataEmissao.Size = New System.Drawing.Size(133, 23)
    lblDataEmissao.TabIndex = 0
    lblDataEmissao.Text = "Data de Emissão"
    lblDataEmissao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTipoIdentificacao
    '
    lblTipoIdentificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblTipoIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblTipoIdentificacao.Location = New System.Drawing.Point(10, 47)
    lblTipoIdentificacao.Name = "lblTipoIdentificacao"
    lblTipoIdentificacao.Size = New System.Drawing.Size(131, 23)
    lblTipoIdentificacao.TabIndex = 0
    lblTipoIdentificacao.Text = "Tipo  de Identificação"
    lblTipoIdentificacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblEstadoCivil
    '
    lblEstadoCivil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblEstadoCivil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblEstadoCivil.Location = New System.Drawing.Point(10, 20)
    lblEstadoCivil.Name = "lblEstadoCivil"
    lblEstadoCivil.Size = New System.Drawing.Size(72, 23)
    lblEstadoCivil.TabIndex = 0
    lblEstadoCivil.Text = "Estado civil"
    lblEstadoCivil.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTelefone
    '
    lblTelefone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblTelefone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblTelefone.Location = New System.Drawing.Point(5, 17)
    lblTelefone.Name = "lblTelefone"
    lblTelefone.Size = New System.Drawing.Size(62, 23)
    lblTelefone.TabIndex = 0
    lblTelefone.Text = "Telefone"
    lblTelefone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label3
    '
    Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label3.Location = New System.Drawing.Point(304, 15)
    Label3.Name = "Label3"
    Label3.Size = New System.Drawing.Size(46, 23)
    Label3.TabIndex = 0
    Label3.Text = "E-mail"
    Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label4
    '
    Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label4.Location = New System.Drawing.Point(4, 15)
    Label4.Name = "Label4"
    Label4.Size = New System.Drawing.Size(69, 23)
    Label4.TabIndex = 0
    Label4.Text = "Telefone"
    Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Label4, "Contacto telefónico (telefone ou telémovel)")
    '
    'lblNTotalDependentes
    '
    lblNTotalDependentes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblNTotalDependentes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblNTotalDependentes.Location = New System.Drawing.Point(191, 41)
    lblNTotalDependentes.Name = "lblNTotalDependentes"
    lblNTotalDependentes.Size = New System.Drawing.Size(108, 23)
    lblNTotalDependentes.TabIndex = 0
    lblNTotalDependentes.Text = "N.º Dependentes"
    lblNTotalDependentes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblDeclaranteDeficiente
    '
    lblDeclaranteDeficiente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblDeclaranteDeficiente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblDeclaranteDeficiente.Location = New System.Drawing.Point(12, 14)
    lblDeclaranteDeficiente.Name = "lblDeclaranteDeficiente"
    lblDeclaranteDeficiente.Size = New System.Drawing.Size(182, 23)
    lblDeclaranteDeficiente.TabIndex = 0
    lblDeclaranteDeficiente.Text = "Declarante Deficiente"
    lblDeclaranteDeficiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTaxaIRS
    '
    lblTaxaIRS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblTaxaIRS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblTaxaIRS.Location = New System.Drawing.Point(347, 14)
    lblTaxaIRS.Name = "lblTaxaIRS"
    lblTaxaIRS.Size = New System.Drawing.Size(165, 23)
    lblTaxaIRS.TabIndex = 0
    lblTaxaIRS.Text = "Taxa de IRS (se solicitada)"
    lblTaxaIRS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblNTitulares
    '
    lblNTitulares.Controls.Add(Me.TextBox3)
    lblNTitulares.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblNTitulares.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblNTitulares.Location = New System.Drawing.Point(194, 14)
    lblNTitulares.Name = "lblNTitulares"
    lblNTitulares.Size = New System.Drawing.Size(105, 23)
    lblNTitulares.TabIndex = 0
    lblNTitulares.Text = "N.º de Titulares"
    lblNTitulares.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TextBox3
    '
    Me.TextBox3.AllowDrag = False
    Me.TextBox3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TextBox3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TextBox3.ForeColor = System.Drawing.Color.Gray
    Me.TextBox3.Location = New System.Drawing.Point(280, 20)
    Me.TextBox3.Name = "TextBox3"
    Me.TextBox3.Size = New System.Drawing.Size(33, 20)
    Me.TextBox3.TabIndex = 0
    Me.TextBox3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'lblNTotalDependentesDeficientes
    '
    lblNTotalDependentesDeficientes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblNTotalDependentesDeficientes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblNTotalDependentesDeficientes.Location = New System.Drawing.Point(13, 43)
    lblNTotalDependentesDeficientes.Name = "lblNTotalDependentesDeficientes"
    lblNTotalDependentesDeficientes.Size = New System.Drawing.Size(133, 23)
    lblNTotalDependentesDeficientes.TabIndex = 0
    lblNTotalDependentesDeficientes.Text = "N.º Dep. Deficientes"
    lblNTotalDependentesDeficientes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label28
    '
    Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label28.Location = New System.Drawing.Point(3, 0)
    Label28.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
    Label28.Name = "Label28"
    Label28.Size = New System.Drawing.Size(84, 23)
    Label28.TabIndex = 0
    Label28.Text = "Rendimento"
    Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label31
    '
    Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label31.Location = New System.Drawing.Point(184, 0)
    Label31.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
    Label31.Name = "Label31"
    Label31.Size = New System.Drawing.Size(139, 23)
    Label31.TabIndex = 0
    Label31.Text = "Rendimento/Escalão"
    Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label29
    '
    Label29.Controls.Add(Me.TextBox18)
    Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label29.Location = New System.Drawing.Point(403, 0)
    Label29.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
    Label29.Name = "Label29"
    Label29.Size = New System.Drawing.Size(60, 23)
    Label29.TabIndex = 0
    Label29.Text = "Escalão"
    Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TextBox18
    '
    Me.TextBox18.AllowDrag = False
    Me.TextBox18.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TextBox18.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TextBox18.ForeColor = System.Drawing.Color.Gray
    Me.TextBox18.Location = New System.Drawing.Point(280, 20)
    Me.TextBox18.Name = "TextBox18"
    Me.TextBox18.Size = New System.Drawing.Size(33, 20)
    Me.TextBox18.TabIndex = 0
    Me.TextBox18.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'Label24
    '
    Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label24.Location = New System.Drawing.Point(233, 44)
    Label24.Name = "Label24"
    Label24.Size = New System.Drawing.Size(63, 20)
    Label24.TabIndex = 0
    Label24.Text = "Gravidez"
    Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label27
    '
    Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label27.Location = New System.Drawing.Point(19, 43)
    Label27.Name = "Label27"
    Label27.Size = New System.Drawing.Size(138, 20)
    Label27.TabIndex = 0
    Label27.Text = "Regime Monoparental"
    Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'DataGridViewTextBoxColumn1
    '
    DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle22
    DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    DataGridViewTextBoxColumn1.HeaderText = " "
    DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
    DataGridViewTextBoxColumn1.ReadOnly = True
    DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
    DataGridViewTextBoxColumn1.Width = 10
    '
    'DataGridViewTextBoxColumn4
    '
    DataGridViewTextBoxColumn4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
    DataGridViewTextBoxColumn4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    DataGridViewTextBoxColumn4.HeaderText = " "
    DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
    DataGridViewTextBoxColumn4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    DataGridViewTextBoxColumn4.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
    DataGridViewTextBoxColumn4.Width = 10
    '
    'Label8
    '
    Label8.Font = New System.Drawing.Font("Tahoma", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label8.Location = New System.Drawing.Point(376, 179)
    Label8.Name = "Label8"
    Label8.Size = New System.Drawing.Size(257, 19)
    Label8.TabIndex = 0
    Label8.Text = "(Dados enviados para o IGEFE na secção 'Mãe')"
    Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label7
    '
    Label7.Font = New System.Drawing.Font("Tahoma", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label7.Location = New System.Drawing.Point(71, 179)
    Label7.Name = "Label7"
    Label7.Size = New System.Drawing.Size(257, 19)
    Label7.TabIndex = 0
    Label7.Text = "(Dados enviados para o IGEFE na secção 'Pai')"
    Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label6
    '
    Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label6.Location = New System.Drawing.Point(335, 153)
    Label6.Name = "Label6"
    Label6.Size = New System.Drawing.Size(38, 23)
    Label6.TabIndex = 0
    Label6.Text = "e de"
    Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label5
    '
    Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label5.Location = New System.Drawing.Point(9, 153)
    Label5.Name = "Label5"
    Label5.Size = New System.Drawing.Size(88, 23)
    Label5.TabIndex = 0
    Label5.Text = "Filho de "
    Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label1
    '
    Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label1.Location = New System.Drawing.Point(9, 50)
    Label1.Name = "Label1"
    Label1.Size = New System.Drawing.Size(127, 23)
    Label1.TabIndex = 0
    Label1.Text = "Data de Emissão"
    Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label2
    '
    Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label2.Location = New System.Drawing.Point(281, 51)
    Label2.Name = "Label2"
    Label2.Size = New System.Drawing.Size(123, 23)
    Label2.TabIndex = 0
    Label2.Text = "Data de Validade"
    Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblDescricao
    '
    lblDescricao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lblDescricao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblDescricao.Location = New System.Drawing.Point(9, 20)
    lblDescricao.Name = "lblDescricao"
    lblDescricao.Size = New System.Drawing.Size(75, 23)
    lblDescricao.TabIndex = 0
    lblDescricao.Text = "Descrição"
    lblDescricao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'PnlDadosPessoais
    '
    Me.PnlDadosPessoais.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.PnlDadosPessoais.Controls.Add(Me.gbCurriculo)
    Me.PnlDadosPessoais.Controls.Add(Me.gbIdentificacao)
    Me.PnlDadosPessoais.Controls.Add(Me.gbFiscal)
    Me.PnlDadosPessoais.Controls.Add(Me.Label15)
    Me.PnlDadosPessoais.Location = New System.Drawing.Point(0, 2)
    Me.PnlDadosPessoais.Name = "PnlDadosPessoais"
    Me.PnlDadosPessoais.Size = New System.Drawing.Size(647, 843)
    Me.PnlDadosPessoais.TabIndex = 0
    '
    'gbCurriculo
    '
    Me.gbCurriculo.Controls.Add(Me.GBAccoesFormacao)
    Me.gbCurriculo.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.gbCurriculo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gbCurriculo.ForeColor = System.Drawing.Color.Black
    Me.gbCurriculo.Location = New System.Drawing.Point(2, 676)
    Me.gbCurriculo.Name = "gbCurriculo"
    Me.gbCurriculo.Size = New System.Drawing.Size(642, 166)
    Me.gbCurriculo.TabIndex = 10
    Me.gbCurriculo.TabStop = False
    Me.gbCurriculo.Text = " Currículo "
    '
    'GBAccoesFormacao
    '
    Me.GBAccoesFormacao.Controls.Add(Me.DGAccoesFormacao)
    Me.GBAccoesFormacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GBAccoesFormacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GBAccoesFormacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.GBAccoesFormacao.Location = New System.Drawing.Point(2, 23)
    Me.GBAccoesFormacao.Name = "GBAccoesFormacao"
    Me.GBAccoesFormacao.Size = New System.Drawing.Size(636, 139)
    Me.GBAccoesFormacao.TabIndex = 4
    Me.GBAccoesFormacao.TabStop = False
    Me.GBAccoesFormacao.Text = "Ações de Formação (anexos)"
    '
    'DGAccoesFormacao
    '
    Me.DGAccoesFormacao.AllowDrag = False
    Me.DGAccoesFormacao.AllowUserToAddRows = False
    Me.DGAccoesFormacao.AllowUserToDeleteRows = False
    Me.DGAccoesFormacao.AllowUserToResizeColumns = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGAccoesFormacao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.DGAccoesFormacao.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
    Me.DGAccoesFormacao.BackgroundColor = System.Drawing.Color.White
    Me.DGAccoesFormacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
    Me.DGAccoesFormacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
    Me.DGAccoesFormacao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
    DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGAccoesFormacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.DGAccoesFormacao.ColumnHeadersHeight = 26
    Me.DGAccoesFormacao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLectivoAccaoFormacao, Me.dgtDesignacaoAccaoFormacao, Me.dgtAnexosAccao, Me.dgtHorasAccaoFormacao, Me.dgtCreditos, Me.txtPK_AccaoFormacao})
    Me.DGAccoesFormacao.ItemsPerPage = 30
    Me.DGAccoesFormacao.Location = New System.Drawing.Point(4, 20)
    Me.DGAccoesFormacao.Name = "DGAccoesFormacao"
    Me.DGAccoesFormacao.ReadOnly = True
    DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
    DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.DarkGreen
    DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGAccoesFormacao.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
    Me.DGAccoesFormacao.RowHeadersVisible = False
    Me.DGAccoesFormacao.RowHeadersWidth = 50
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
    Me.DGAccoesFormacao.RowsDefaultCellStyle = DataGridViewCellStyle3
    Me.DGAccoesFormacao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGAccoesFormacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.DGAccoesFormacao.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DGAccoesFormacao.Size = New System.Drawing.Size(628, 115)
    Me.DGAccoesFormacao.TabIndex = 0
    Me.DGAccoesFormacao.UseInternalPaging = False
    '
    'dgtAnoLectivoAccaoFormacao
    '
    Me.dgtAnoLectivoAccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
    DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.dgtAnoLectivoAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle6
    Me.dgtAnoLectivoAccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtAnoLectivoAccaoFormacao.HeaderText = "Ano"
    Me.dgtAnoLectivoAccaoFormacao.MinimumWidth = 70
    Me.dgtAnoLectivoAccaoFormacao.Name = "dgtAnoLectivoAccaoFormacao"
    Me.dgtAnoLectivoAccaoFormacao.ReadOnly = True
    Me.dgtAnoLectivoAccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtAnoLectivoAccaoFormacao.Width = 70
    '
    'dgtDesignacaoAccaoFormacao
    '
    Me.dgtDesignacaoAccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
    DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.dgtDesignacaoAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle7
    Me.dgtDesignacaoAccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtDesignacaoAccaoFormacao.HeaderText = "Designação"
    Me.dgtDesignacaoAccaoFormacao.MinimumWidth = 380
    Me.dgtDesignacaoAccaoFormacao.Name = "dgtDesignacaoAccaoFormacao"
    Me.dgtDesignacaoAccaoFormacao.ReadOnly = True
    Me.dgtDesignacaoAccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtDesignacaoAccaoFormacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
    Me.dgtDesignacaoAccaoFormacao.Width = 385
    '
    'dgtAnexosAccao
    '
    Me.dgtAnexosAccao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Blue
    DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtAnexosAccao.DefaultCellStyle = DataGridViewCellStyle8
    Me.dgtAnexosAccao.HeaderText = "A"
    Me.dgtAnexosAccao.Name = "dgtAnexosAccao"
    Me.dgtAnexosAccao.ReadOnly = True
    Me.dgtAnexosAccao.ToolTipText = "Anexos"
    Me.dgtAnexosAccao.Width = 25
    '
    'dgtHorasAccaoFormacao
    '
    Me.dgtHorasAccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtHorasAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle9
    Me.dgtHorasAccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtHorasAccaoFormacao.HeaderText = "Horas"
    Me.dgtHorasAccaoFormacao.MinimumWidth = 40
    Me.dgtHorasAccaoFormacao.Name = "dgtHorasAccaoFormacao"
    Me.dgtHorasAccaoFormacao.ReadOnly = True
    Me.dgtHorasAccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtHorasAccaoFormacao.Width = 50
    '
    'dgtCreditos
    '
    Me.dgtCreditos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtCreditos.DefaultCellStyle = DataGridViewCellStyle10
    Me.dgtCreditos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtCreditos.HeaderText = "Créditos"
    Me.dgtCreditos.MinimumWidth = 100
    Me.dgtCreditos.Name = "dgtCreditos"
    Me.dgtCreditos.ReadOnly = True
    Me.dgtCreditos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    '
    'txtPK_AccaoFormacao
    '
    Me.txtPK_AccaoFormacao.DefaultCellStyle = DataGridViewCellStyle11
    Me.txtPK_AccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.txtPK_AccaoFormacao.Name = "txtPK_AccaoFormacao"
    Me.txtPK_AccaoFormacao.ReadOnly = True
    Me.txtPK_AccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.txtPK_AccaoFormacao.Visible = False
    Me.txtPK_AccaoFormacao.Width = 14
    '
    'gbIdentificacao
    '
    Me.gbIdentificacao.Controls.Add(Me.GroupBox6)
    Me.gbIdentificacao.Controls.Add(Me.txtFiliacao1)
    Me.gbIdentificacao.Controls.Add(Label5)
    Me.gbIdentificacao.Controls.Add(Me.txtFiliacao2)
    Me.gbIdentificacao.Controls.Add(Label6)
    Me.gbIdentificacao.Controls.Add(Label7)
    Me.gbIdentificacao.Controls.Add(Label8)
    Me.gbIdentificacao.Controls.Add(Me.GroupBox3)
    Me.gbIdentificacao.Controls.Add(Me.CmbEstadoCivil)
    Me.gbIdentificacao.Controls.Add(lblEstadoCivil)
    Me.gbIdentificacao.Controls.Add(Me.GroupBox1)
    Me.gbIdentificacao.Controls.Add(lblTipoIdentificacao)
    Me.gbIdentificacao.Controls.Add(Me.CmbTipoIdentificacao)
    Me.gbIdentificacao.Controls.Add(lblNumeroIdentificacao)
    Me.gbIdentificacao.Controls.Add(Me.TxtNumeroIdentificacao)
    Me.gbIdentificacao.Controls.Add(lblDataEmissao)
    Me.gbIdentificacao.Controls.Add(Me.TxtDataEmissao)
    Me.gbIdentificacao.Controls.Add(lblDataValidade)
    Me.gbIdentificacao.Controls.Add(Me.TxtDataValidade)
    Me.gbIdentificacao.Controls.Add(Me.ChkNaoAplicavel)
    Me.gbIdentificacao.Controls.Add(Me.GroupBox4)
    Me.gbIdentificacao.Enabled = False
    Me.gbIdentificacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.gbIdentificacao.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gbIdentificacao.ForeColor = System.Drawing.Color.Black
    Me.gbIdentificacao.Location = New System.Drawing.Point(4, 3)
    Me.gbIdentificacao.Name = "gbIdentificacao"
    Me.gbIdentificacao.Size = New System.Drawing.Size(642, 470)
    Me.gbIdentificacao.TabIndex = 10
    Me.gbIdentificacao.TabStop = False
    Me.gbIdentificacao.Text = " Identificação "
    '
    'GroupBox6
    '
    Me.GroupBox6.Controls.Add(Me.lblAnexo)
    Me.GroupBox6.Controls.Add(Label1)
    Me.GroupBox6.Controls.Add(Label2)
    Me.GroupBox6.Controls.Add(Me.mskDataEmissaoRegCrim)
    Me.GroupBox6.Controls.Add(Me.mskDataValidadeRegCrim)
    Me.GroupBox6.Controls.Add(lblDescricao)
    Me.GroupBox6.Controls.Add(Me.txtDescricaoRegCrim)
    Me.GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.GroupBox6.Location = New System.Drawing.Point(-1, 389)
    Me.GroupBox6.Name = "GroupBox6"
    Me.GroupBox6.Size = New System.Drawing.Size(637, 79)
    Me.GroupBox6.TabIndex = 3
    Me.GroupBox6.TabStop = False
    Me.GroupBox6.Text = "Registo Criminal"
    '
    'lblAnexo
    '
    Me.lblAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.lblAnexo.Location = New System.Drawing.Point(514, 53)
    Me.lblAnexo.Name = "lblAnexo"
    Me.lblAnexo.Size = New System.Drawing.Size(114, 23)
    Me.lblAnexo.TabIndex = 0
    Me.lblAnexo.Text = "Anexo"
    Me.lblAnexo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'mskDataEmissaoRegCrim
    '
    Me.mskDataEmissaoRegCrim.AllowDrag = False
    Me.mskDataEmissaoRegCrim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.mskDataEmissaoRegCrim.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.mskDataEmissaoRegCrim.CustomStyle = "Masked"
    Me.mskDataEmissaoRegCrim.ForeColor = System.Drawing.Color.DimGray
    Me.mskDataEmissaoRegCrim.Location = New System.Drawing.Point(138, 53)
    Me.mskDataEmissaoRegCrim.Mask = "##-##-#### ##:##:##"
    Me.mskDataEmissaoRegCrim.Name = "mskDataEmissaoRegCrim"
    Me.mskDataEmissaoRegCrim.Size = New System.Drawing.Size(129, 20)
    Me.mskDataEmissaoRegCrim.TabIndex = 9
    Me.mskDataEmissaoRegCrim.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'mskDataValidadeRegCrim
    '
    Me.mskDataValidadeRegCrim.AllowDrag = False
    Me.mskDataValidadeRegCrim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.mskDataValidadeRegCrim.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.mskDataValidadeRegCrim.CustomStyle = "Masked"
    Me.mskDataValidadeRegCrim.ForeColor = System.Drawing.Color.DimGray
    Me.mskDataValidadeRegCrim.Location = New System.Drawing.Point(413, 54)
    Me.mskDataValidadeRegCrim.Mask = "##-##-####"
    Me.mskDataValidadeRegCrim.Name = "mskDataValidadeRegCrim"
    Me.mskDataValidadeRegCrim.Size = New System.Drawing.Size(68, 20)
    Me.mskDataValidadeRegCrim.TabIndex = 9
    Me.mskDataValidadeRegCrim.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtDescricaoRegCrim
    '
    Me.txtDescricaoRegCrim.AllowDrag = False
    Me.txtDescricaoRegCrim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtDescricaoRegCrim.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtDescricaoRegCrim.ForeColor = System.Drawing.Color.DimGray
    Me.txtDescricaoRegCrim.Location = New System.Drawing.Point(88, 23)
    Me.txtDescricaoRegCrim.Name = "txtDescricaoRegCrim"
    Me.txtDescricaoRegCrim.Size = New System.Drawing.Size(546, 20)
    Me.txtDescricaoRegCrim.TabIndex = 5
    '
    'txtFiliacao1
    '
    Me.txtFiliacao1.AllowDrag = False
    Me.txtFiliacao1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtFiliacao1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtFiliacao1.ForeColor = System.Drawing.Color.DimGray
    Me.txtFiliacao1.Location = New System.Drawing.Point(74, 156)
    Me.txtFiliacao1.Name = "txtFiliacao1"
    Me.txtFiliacao1.Size = New System.Drawing.Size(256, 20)
    Me.txtFiliacao1.TabIndex = 5
    '
    'txtFiliacao2
    '
    Me.txtFiliacao2.AllowDrag = False
    Me.txtFiliacao2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtFiliacao2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtFiliacao2.ForeColor = System.Drawing.Color.DimGray
    Me.txtFiliacao2.Location = New System.Drawing.Point(377, 156)
    Me.txtFiliacao2.Name = "txtFiliacao2"
    Me.txtFiliacao2.Size = New System.Drawing.Size(256, 20)
    Me.txtFiliacao2.TabIndex = 5
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.TxtEmail)
    Me.GroupBox3.Controls.Add(lblTelefone)
    Me.GroupBox3.Controls.Add(Me.TxtTelefone)
    Me.GroupBox3.Controls.Add(lblTelemovel)
    Me.GroupBox3.Controls.Add(Me.TxtTelemovel)
    Me.GroupBox3.Controls.Add(lblEmail)
    Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.GroupBox3.Location = New System.Drawing.Point(4, 296)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(635, 44)
    Me.GroupBox3.TabIndex = 10
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Contactos Pessoais"
    '
    'TxtEmail
    '
    Me.TxtEmail.AllowDrag = False
    Me.TxtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtEmail.ForeColor = System.Drawing.Color.DimGray
    Me.TxtEmail.Location = New System.Drawing.Point(346, 20)
    Me.TxtEmail.Name = "TxtEmail"
    Me.TxtEmail.Size = New System.Drawing.Size(283, 20)
    Me.TxtEmail.TabIndex = 0
    '
    'TxtTelefone
    '
    Me.TxtTelefone.AllowDrag = False
    Me.TxtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtTelefone.ForeColor = System.Drawing.Color.DimGray
    Me.TxtTelefone.Location = New System.Drawing.Point(73, 19)
    Me.TxtTelefone.Name = "TxtTelefone"
    Me.TxtTelefone.Size = New System.Drawing.Size(74, 20)
    Me.TxtTelefone.TabIndex = 0
    Me.TxtTelefone.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'TxtTelemovel
    '
    Me.TxtTelemovel.AllowDrag = False
    Me.TxtTelemovel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtTelemovel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtTelemovel.ForeColor = System.Drawing.Color.DimGray
    Me.TxtTelemovel.Location = New System.Drawing.Point(224, 20)
    Me.TxtTelemovel.Name = "TxtTelemovel"
    Me.TxtTelemovel.Size = New System.Drawing.Size(74, 20)
    Me.TxtTelemovel.TabIndex = 0
    Me.TxtTelemovel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'CmbEstadoCivil
    '
    Me.CmbEstadoCivil.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.CmbEstadoCivil.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.CmbEstadoCivil.DropDownWidth = 200
    Me.CmbEstadoCivil.ForeColor = System.Drawing.Color.DimGray
    Me.CmbEstadoCivil.Location = New System.Drawing.Point(144, 22)
    Me.CmbEstadoCivil.Name = "CmbEstadoCivil"
    Me.CmbEstadoCivil.Size = New System.Drawing.Size(175, 25)
    Me.CmbEstadoCivil.TabIndex = 0
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.txtEmailInst)
    Me.GroupBox1.Controls.Add(Label4)
    Me.GroupBox1.Controls.Add(Me.txtTelemovelInst)
    Me.GroupBox1.Controls.Add(Label3)
    Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.GroupBox1.Location = New System.Drawing.Point(3, 343)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(635, 44)
    Me.GroupBox1.TabIndex = 10
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Contactos Institucionais"
    '
    'txtEmailInst
    '
    Me.txtEmailInst.AllowDrag = False
    Me.txtEmailInst.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtEmailInst.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtEmailInst.ForeColor = System.Drawing.Color.DimGray
    Me.txtEmailInst.Location = New System.Drawing.Point(348, 18)
    Me.txtEmailInst.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtEmailInst.MaxLength = 100
    Me.txtEmailInst.Name = "txtEmailInst"
    Me.txtEmailInst.Size = New System.Drawing.Size(283, 20)
    Me.txtEmailInst.TabIndex = 0
    '
    'txtTelemovelInst
    '
    Me.txtTelemovelInst.AllowDrag = False
    Me.txtTelemovelInst.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtTelemovelInst.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtTelemovelInst.ForeColor = System.Drawing.Color.DimGray
    Me.txtTelemovelInst.Location = New System.Drawing.Point(75, 18)
    Me.txtTelemovelInst.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtTelemovelInst.MaxLength = 50
    Me.txtTelemovelInst.Name = "txtTelemovelInst"
    Me.txtTelemovelInst.Size = New System.Drawing.Size(74, 20)
    Me.txtTelemovelInst.TabIndex = 0
    Me.txtTelemovelInst.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    Me.ToolTip1.SetToolTip(Me.txtTelemovelInst, "Contacto telefónico (telefone ou telemóvel)")
    '
    'CmbTipoIdentificacao
    '
    Me.CmbTipoIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.CmbTipoIdentificacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.CmbTipoIdentificacao.ForeColor = System.Drawing.Color.DimGray
    Me.CmbTipoIdentificacao.Location = New System.Drawing.Point(144, 49)
    Me.CmbTipoIdentificacao.Name = "CmbTipoIdentificacao"
    Me.CmbTipoIdentificacao.Size = New System.Drawing.Size(175, 25)
    Me.CmbTipoIdentificacao.TabIndex = 0
    '
    'TxtNumeroIdentificacao
    '
    Me.TxtNumeroIdentificacao.AllowDrag = False
    Me.TxtNumeroIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtNumeroIdentificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtNumeroIdentificacao.ForeColor = System.Drawing.Color.DimGray
    Me.TxtNumeroIdentificacao.Location = New System.Drawing.Point(144, 75)
    Me.TxtNumeroIdentificacao.MaxLength = 20
    Me.TxtNumeroIdentificacao.Name = "TxtNumeroIdentificacao"
    Me.TxtNumeroIdentificacao.Size = New System.Drawing.Size(175, 20)
    Me.TxtNumeroIdentificacao.TabIndex = 0
    Me.TxtNumeroIdentificacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'TxtDataEmissao
    '
    Me.TxtDataEmissao.AllowDrag = False
    Me.TxtDataEmissao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtDataEmissao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtDataEmissao.CustomStyle = "Masked"
    Me.TxtDataEmissao.ForeColor = System.Drawing.Color.DimGray
    Me.TxtDataEmissao.Location = New System.Drawing.Point(144, 101)
    Me.TxtDataEmissao.Mask = "##-##-####"
    Me.TxtDataEmissao.Name = "TxtDataEmissao"
    Me.TxtDataEmissao.Size = New System.Drawing.Size(68, 20)
    Me.TxtDataEmissao.TabIndex = 9
    Me.TxtDataEmissao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'TxtDataValidade
    '
    Me.TxtDataValidade.AllowDrag = False
    Me.TxtDataValidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtDataValidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtDataValidade.CustomStyle = "Masked"
    Me.TxtDataValidade.ForeColor = System.Drawing.Color.DimGray
    Me.TxtDataValidade.Location = New System.Drawing.Point(144, 126)
    Me.TxtDataValidade.Mask = "##-##-####"
    Me.TxtDataValidade.Name = "TxtDataValidade"
    Me.TxtDataValidade.Size = New System.Drawing.Size(68, 20)
    Me.TxtDataValidade.TabIndex = 9
    Me.TxtDataValidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'ChkNaoAplicavel
    '
    Me.ChkNaoAplicavel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.ChkNaoAplicavel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.ChkNaoAplicavel.Location = New System.Drawing.Point(219, 125)
    Me.ChkNaoAplicavel.Name = "ChkNaoAplicavel"
    Me.ChkNaoAplicavel.Size = New System.Drawing.Size(100, 24)
    Me.ChkNaoAplicavel.TabIndex = 1
    Me.ChkNaoAplicavel.Text = "Não aplicável"
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.btProcurarLocalidade)
    Me.GroupBox4.Controls.Add(Me.TxtMorada)
    Me.GroupBox4.Controls.Add(Me.TxtCPLocalidade)
    Me.GroupBox4.Controls.Add(Me.TxtCP3)
    Me.GroupBox4.Controls.Add(Me.TxtCP4)
    Me.GroupBox4.Controls.Add(lblCodigoPostal)
    Me.GroupBox4.Controls.Add(lblMorada)
    Me.GroupBox4.Controls.Add(Me.CmbFreguesia)
    Me.GroupBox4.Controls.Add(lblFreguesia)
    Me.GroupBox4.Controls.Add(Me.CmbConcelho)
    Me.GroupBox4.Controls.Add(Me.CmbDistrito)
    Me.GroupBox4.Controls.Add(lblDistrito)
    Me.GroupBox4.Controls.Add(lblConcelho)
    Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
    Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.GroupBox4.Location = New System.Drawing.Point(4, 201)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(635, 92)
    Me.GroupBox4.TabIndex = 0
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "Residência"
    '
    'btProcurarLocalidade
    '
    Me.btProcurarLocalidade.BackColor = System.Drawing.Color.White
    Me.btProcurarLocalidade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btProcurarLocalidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btProcurarLocalidade.Location = New System.Drawing.Point(388, 63)
    Me.btProcurarLocalidade.Name = "btProcurarLocalidade"
    Me.btProcurarLocalidade.Size = New System.Drawing.Size(23, 23)
    Me.btProcurarLocalidade.TabIndex = 1
    Me.btProcurarLocalidade.Text = "?"
    Me.ToolTip1.SetToolTip(Me.btProcurarLocalidade, "Seleccionar Localidade")
    '
    'TxtMorada
    '
    Me.TxtMorada.AllowDrag = False
    Me.TxtMorada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtMorada.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtMorada.ForeColor = System.Drawing.Color.DimGray
    Me.TxtMorada.Location = New System.Drawing.Point(95, 13)
    Me.TxtMorada.Multiline = True
    Me.TxtMorada.Name = "TxtMorada"
    Me.TxtMorada.Size = New System.Drawing.Size(291, 47)
    Me.TxtMorada.TabIndex = 0
    '
    'TxtCPLocalidade
    '
    Me.TxtCPLocalidade.AllowDrag = False
    Me.TxtCPLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtCPLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtCPLocalidade.ForeColor = System.Drawing.Color.DimGray
    Me.TxtCPLocalidade.Location = New System.Drawing.Point(169, 65)
    Me.TxtCPLocalidade.Name = "TxtCPLocalidade"
    Me.TxtCPLocalidade.ReadOnly = True
    Me.TxtCPLocalidade.Size = New System.Drawing.Size(217, 20)
    Me.TxtCPLocalidade.TabIndex = 0
    '
    'TxtCP3
    '
    Me.TxtCP3.AllowDrag = False
    Me.TxtCP3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtCP3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtCP3.ForeColor = System.Drawing.Color.DimGray
    Me.TxtCP3.Location = New System.Drawing.Point(140, 65)
    Me.TxtCP3.Name = "TxtCP3"
    Me.TxtCP3.Size = New System.Drawing.Size(26, 20)
    Me.TxtCP3.TabIndex = 0
    Me.TxtCP3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'TxtCP4
    '
    Me.TxtCP4.AllowDrag = False
    Me.TxtCP4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtCP4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtCP4.ForeColor = System.Drawing.Color.DimGray
    Me.TxtCP4.Location = New System.Drawing.Point(95, 65)
    Me.TxtCP4.Name = "TxtCP4"
    Me.TxtCP4.Size = New System.Drawing.Size(42, 20)
    Me.TxtCP4.TabIndex = 0
    Me.TxtCP4.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'CmbFreguesia
    '
    Me.CmbFreguesia.AllowDrag = False
    Me.CmbFreguesia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.CmbFreguesia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.CmbFreguesia.DropDownWidth = 300
    Me.CmbFreguesia.ForeColor = System.Drawing.Color.DimGray
    Me.CmbFreguesia.Location = New System.Drawing.Point(480, 64)
    Me.CmbFreguesia.Name = "CmbFreguesia"
    Me.CmbFreguesia.Size = New System.Drawing.Size(150, 25)
    Me.CmbFreguesia.TabIndex = 0
    '
    'CmbConcelho
    '
    Me.CmbConcelho.AllowDrag = False
    Me.CmbConcelho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.CmbConcelho.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.CmbConcelho.DropDownWidth = 200
    Me.CmbConcelho.ForeColor = System.Drawing.Color.DimGray
    Me.CmbConcelho.Location = New System.Drawing.Point(480, 39)
    Me.CmbConcelho.Name = "CmbConcelho"
    Me.CmbConcelho.Size = New System.Drawing.Size(150, 25)
    Me.CmbConcelho.TabIndex = 0
    '
    'CmbDistrito
    '
    Me.CmbDistrito.AllowDrag = False
    Me.CmbDistrito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.CmbDistrito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.CmbDistrito.DropDownWidth = 200
    Me.CmbDistrito.ForeColor = System.Drawing.Color.DimGray
    Me.CmbDistrito.Location = New System.Drawing.Point(480, 13)
    Me.CmbDistrito.Name = "CmbDistrito"
    Me.CmbDistrito.Size = New System.Drawing.Size(150, 25)
    Me.CmbDistrito.TabIndex = 0
    '
    'gbFiscal
    '
    Me.gbFiscal.Controls.Add(Me.lblIBAN)
    Me.gbFiscal.Controls.Add(Me.txtIban)
    Me.gbFiscal.Controls.Add(Me.txtSwift)
    Me.gbFiscal.Controls.Add(Me.GroupBox5)
    Me.gbFiscal.Controls.Add(Me.GroupBox2)
    Me.gbFiscal.Enabled = False
    Me.gbFiscal.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.gbFiscal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gbFiscal.ForeColor = System.Drawing.Color.Black
    Me.gbFiscal.Location = New System.Drawing.Point(3, 475)
    Me.gbFiscal.Name = "gbFiscal"
    Me.gbFiscal.Size = New System.Drawing.Size(642, 197)
    Me.gbFiscal.TabIndex = 10
    Me.gbFiscal.TabStop = False
    Me.gbFiscal.Text = " Fiscal "
    '
    'lblIBAN
    '
    Me.lblIBAN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblIBAN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.lblIBAN.Location = New System.Drawing.Point(3, 18)
    Me.lblIBAN.Name = "lblIBAN"
    Me.lblIBAN.Size = New System.Drawing.Size(94, 23)
    Me.lblIBAN.TabIndex = 0
    Me.lblIBAN.Text = "IBAN/SWIFT "
    Me.lblIBAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtIban
    '
    Me.txtIban.AllowDrag = False
    Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtIban.ForeColor = System.Drawing.Color.DimGray
    Me.txtIban.Location = New System.Drawing.Point(99, 21)
    Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtIban.MaxLength = 25
    Me.txtIban.Name = "txtIban"
    Me.txtIban.Size = New System.Drawing.Size(199, 20)
    Me.txtIban.TabIndex = 0
    Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    Me.ToolTip1.SetToolTip(Me.txtIban, "Código IBAN")
    '
    'txtSwift
    '
    Me.txtSwift.AllowDrag = False
    Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
    Me.txtSwift.Location = New System.Drawing.Point(303, 21)
    Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtSwift.MaxLength = 11
    Me.txtSwift.Name = "txtSwift"
    Me.txtSwift.Size = New System.Drawing.Size(67, 20)
    Me.txtSwift.TabIndex = 0
    Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
    '
    'GroupBox5
    '
    Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel1)
    Me.GroupBox5.Controls.Add(Label24)
    Me.GroupBox5.Controls.Add(Me.ckbGravidez)
    Me.GroupBox5.Controls.Add(Me.ckbRegimeMonoparental)
    Me.GroupBox5.Controls.Add(Label27)
    Me.GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
    Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.GroupBox5.Location = New System.Drawing.Point(7, 122)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Size = New System.Drawing.Size(625, 70)
    Me.GroupBox5.TabIndex = 0
    Me.GroupBox5.TabStop = False
    Me.GroupBox5.Text = "Subsídio Familiar"
    '
    'FlowLayoutPanel1
    '
    Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.FlowLayoutPanel1.Controls.Add(Label28)
    Me.FlowLayoutPanel1.Controls.Add(Me.txtRendimento)
    Me.FlowLayoutPanel1.Controls.Add(Label31)
    Me.FlowLayoutPanel1.Controls.Add(Me.txtRendimento_Escalao)
    Me.FlowLayoutPanel1.Controls.Add(Label29)
    Me.FlowLayoutPanel1.Controls.Add(Me.txtEscalao)
    Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 17)
    Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
    Me.FlowLayoutPanel1.Size = New System.Drawing.Size(604, 24)
    Me.FlowLayoutPanel1.TabIndex = 2
    Me.FlowLayoutPanel1.WrapContents = False
    '
    'txtRendimento
    '
    Me.txtRendimento.AllowDrag = False
    Me.txtRendimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtRendimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtRendimento.ForeColor = System.Drawing.Color.DimGray
    Me.txtRendimento.Location = New System.Drawing.Point(104, 0)
    Me.txtRendimento.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtRendimento.Name = "txtRendimento"
    Me.txtRendimento.Size = New System.Drawing.Size(60, 20)
    Me.txtRendimento.TabIndex = 0
    Me.txtRendimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtRendimento_Escalao
    '
    Me.txtRendimento_Escalao.AllowDrag = False
    Me.txtRendimento_Escalao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtRendimento_Escalao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtRendimento_Escalao.Enabled = False
    Me.txtRendimento_Escalao.ForeColor = System.Drawing.Color.DimGray
    Me.txtRendimento_Escalao.Location = New System.Drawing.Point(323, 0)
    Me.txtRendimento_Escalao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtRendimento_Escalao.Name = "txtRendimento_Escalao"
    Me.txtRendimento_Escalao.ReadOnly = True
    Me.txtRendimento_Escalao.Size = New System.Drawing.Size(60, 20)
    Me.txtRendimento_Escalao.TabIndex = 0
    Me.txtRendimento_Escalao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtEscalao
    '
    Me.txtEscalao.AllowDrag = False
    Me.txtEscalao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtEscalao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtEscalao.Enabled = False
    Me.txtEscalao.ForeColor = System.Drawing.Color.DimGray
    Me.txtEscalao.Location = New System.Drawing.Point(463, 0)
    Me.txtEscalao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtEscalao.Name = "txtEscalao"
    Me.txtEscalao.ReadOnly = True
    Me.txtEscalao.Size = New System.Drawing.Size(42, 20)
    Me.txtEscalao.TabIndex = 0
    Me.txtEscalao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'ckbGravidez
    '
    Me.ckbGravidez.Location = New System.Drawing.Point(302, 46)
    Me.ckbGravidez.Name = "ckbGravidez"
    Me.ckbGravidez.Size = New System.Drawing.Size(42, 21)
    Me.ckbGravidez.TabIndex = 1
    '
    'ckbRegimeMonoparental
    '
    Me.ckbRegimeMonoparental.Location = New System.Drawing.Point(163, 44)
    Me.ckbRegimeMonoparental.Name = "ckbRegimeMonoparental"
    Me.ckbRegimeMonoparental.Size = New System.Drawing.Size(42, 21)
    Me.ckbRegimeMonoparental.TabIndex = 1
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.cmbTipoRendimentoIRS)
    Me.GroupBox2.Controls.Add(Me.chkIsentoIRS)
    Me.GroupBox2.Controls.Add(lblNTotalDependentes)
    Me.GroupBox2.Controls.Add(Me.TxtTaxaIRS)
    Me.GroupBox2.Controls.Add(Me.CmbDeclaranteDeficiente)
    Me.GroupBox2.Controls.Add(Me.lblEx)
    Me.GroupBox2.Controls.Add(lblDeclaranteDeficiente)
    Me.GroupBox2.Controls.Add(Me.TxtNumeroTitulares)
    Me.GroupBox2.Controls.Add(Me.lblEx1)
    Me.GroupBox2.Controls.Add(Me.TxtNumeroDependentes)
    Me.GroupBox2.Controls.Add(Me.TxtNumeroDependentesDeficientes)
    Me.GroupBox2.Controls.Add(lblTaxaIRS)
    Me.GroupBox2.Controls.Add(lblNTitulares)
    Me.GroupBox2.Controls.Add(lblNTotalDependentesDeficientes)
    Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
    Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.GroupBox2.Location = New System.Drawing.Point(5, 46)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(625, 70)
    Me.GroupBox2.TabIndex = 0
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Dados IRS"
    '
    'cmbTipoRendimentoIRS
    '
    Me.cmbTipoRendimentoIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.cmbTipoRendimentoIRS.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.cmbTipoRendimentoIRS.DropDownWidth = 600
    Me.cmbTipoRendimentoIRS.ForeColor = System.Drawing.Color.DimGray
    Me.cmbTipoRendimentoIRS.Items.AddRange(New Object() {"Não", "Sim"})
    Me.cmbTipoRendimentoIRS.Location = New System.Drawing.Point(563, 41)
    Me.cmbTipoRendimentoIRS.MaxDropDownItems = 10
    Me.cmbTipoRendimentoIRS.Name = "cmbTipoRendimentoIRS"
    Me.cmbTipoRendimentoIRS.Size = New System.Drawing.Size(53, 25)
    Me.cmbTipoRendimentoIRS.TabIndex = 0
    Me.ToolTip1.SetToolTip(Me.cmbTipoRendimentoIRS, "Tipo de Rendimento Para IRS (de acordo com a isenção)")
    Me.cmbTipoRendimentoIRS.Visible = False
    '
    'chkIsentoIRS
    '
    Me.chkIsentoIRS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkIsentoIRS.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
    Me.chkIsentoIRS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.chkIsentoIRS.Location = New System.Drawing.Point(557, 15)
    Me.chkIsentoIRS.Name = "chkIsentoIRS"
    Me.chkIsentoIRS.Size = New System.Drawing.Size(58, 24)
    Me.chkIsentoIRS.TabIndex = 3
    Me.chkIsentoIRS.Text = "Isento"
    Me.ToolTip1.SetToolTip(Me.chkIsentoIRS, "Isento de IRS")
    '
    'TxtTaxaIRS
    '
    Me.TxtTaxaIRS.AllowDrag = False
    Me.TxtTaxaIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtTaxaIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtTaxaIRS.ForeColor = System.Drawing.Color.DimGray
    Me.TxtTaxaIRS.Location = New System.Drawing.Point(507, 16)
    Me.TxtTaxaIRS.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.TxtTaxaIRS.Name = "TxtTaxaIRS"
    Me.TxtTaxaIRS.Size = New System.Drawing.Size(40, 20)
    Me.TxtTaxaIRS.TabIndex = 0
    Me.TxtTaxaIRS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'CmbDeclaranteDeficiente
    '
    Me.CmbDeclaranteDeficiente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.CmbDeclaranteDeficiente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.CmbDeclaranteDeficiente.ForeColor = System.Drawing.Color.DimGray
    Me.CmbDeclaranteDeficiente.Items.AddRange(New Object() {"Não", "Sim"})
    Me.CmbDeclaranteDeficiente.Location = New System.Drawing.Point(144, 16)
    Me.CmbDeclaranteDeficiente.Name = "CmbDeclaranteDeficiente"
    Me.CmbDeclaranteDeficiente.Size = New System.Drawing.Size(42, 25)
    Me.CmbDeclaranteDeficiente.TabIndex = 0
    '
    'lblEx
    '
    Me.lblEx.Font = New System.Drawing.Font("Tahoma", 7.25!)
    Me.lblEx.ForeColor = System.Drawing.Color.Gray
    Me.lblEx.Location = New System.Drawing.Point(350, 37)
    Me.lblEx.Name = "lblEx"
    Me.lblEx.Size = New System.Drawing.Size(219, 12)
    Me.lblEx.TabIndex = 0
    Me.lblEx.Text = "(Ex: se taxa = 15% deverá colocar 0.15)"
    Me.lblEx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TxtNumeroTitulares
    '
    Me.TxtNumeroTitulares.AllowDrag = False
    Me.TxtNumeroTitulares.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtNumeroTitulares.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtNumeroTitulares.ForeColor = System.Drawing.Color.DimGray
    Me.TxtNumeroTitulares.Location = New System.Drawing.Point(300, 16)
    Me.TxtNumeroTitulares.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.TxtNumeroTitulares.Name = "TxtNumeroTitulares"
    Me.TxtNumeroTitulares.Size = New System.Drawing.Size(40, 20)
    Me.TxtNumeroTitulares.TabIndex = 0
    Me.TxtNumeroTitulares.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'lblEx1
    '
    Me.lblEx1.Font = New System.Drawing.Font("Tahoma", 7.25!)
    Me.lblEx1.ForeColor = System.Drawing.Color.Gray
    Me.lblEx1.Location = New System.Drawing.Point(349, 51)
    Me.lblEx1.Name = "lblEx1"
    Me.lblEx1.Size = New System.Drawing.Size(211, 15)
    Me.lblEx1.TabIndex = 0
    Me.lblEx1.Text = "(Ex: se taxa = 1.5% deverá colocar 0.015)"
    Me.lblEx1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TxtNumeroDependentes
    '
    Me.TxtNumeroDependentes.AllowDrag = False
    Me.TxtNumeroDependentes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtNumeroDependentes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtNumeroDependentes.ForeColor = System.Drawing.Color.DimGray
    Me.TxtNumeroDependentes.Location = New System.Drawing.Point(300, 44)
    Me.TxtNumeroDependentes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.TxtNumeroDependentes.Name = "TxtNumeroDependentes"
    Me.TxtNumeroDependentes.Size = New System.Drawing.Size(40, 20)
    Me.TxtNumeroDependentes.TabIndex = 0
    Me.TxtNumeroDependentes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'TxtNumeroDependentesDeficientes
    '
    Me.TxtNumeroDependentesDeficientes.AllowDrag = False
    Me.TxtNumeroDependentesDeficientes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.TxtNumeroDependentesDeficientes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.TxtNumeroDependentesDeficientes.ForeColor = System.Drawing.Color.DimGray
    Me.TxtNumeroDependentesDeficientes.Location = New System.Drawing.Point(144, 44)
    Me.TxtNumeroDependentesDeficientes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.TxtNumeroDependentesDeficientes.Name = "TxtNumeroDependentesDeficientes"
    Me.TxtNumeroDependentesDeficientes.Size = New System.Drawing.Size(42, 20)
    Me.TxtNumeroDependentesDeficientes.TabIndex = 0
    Me.TxtNumeroDependentesDeficientes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'Label15
    '
    Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.Label15.Location = New System.Drawing.Point(6, 55)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(100, 23)
    Me.Label15.TabIndex = 0
    '
    'chkTodos
    '
    Me.chkTodos.Location = New System.Drawing.Point(330, 13)
    Me.chkTodos.Name = "chkTodos"
    Me.chkTodos.Size = New System.Drawing.Size(19, 21)
    Me.chkTodos.TabIndex = 1
    Me.ToolTip1.SetToolTip(Me.chkTodos, "Marcar / desmarcar registos")
    '
    'txtMotivoRecusa
    '
    Me.txtMotivoRecusa.AllowDrag = False
    Me.txtMotivoRecusa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtMotivoRecusa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtMotivoRecusa.ForeColor = System.Drawing.Color.DimGray
    Me.txtMotivoRecusa.Location = New System.Drawing.Point(653, 358)
    Me.txtMotivoRecusa.MaxLength = 255
    Me.txtMotivoRecusa.Multiline = True
    Me.txtMotivoRecusa.Name = "txtMotivoRecusa"
    Me.txtMotivoRecusa.ReadOnly = True
    Me.txtMotivoRecusa.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.txtMotivoRecusa.Size = New System.Drawing.Size(377, 363)
    Me.txtMotivoRecusa.TabIndex = 0
    Me.ToolTip1.SetToolTip(Me.txtMotivoRecusa, "Motivo da recusa do pedido de atualização dos dados")
    Me.txtMotivoRecusa.Visible = False
    '
    'PnlPrincipal
    '
    Me.PnlPrincipal.AutoScroll = True
    Me.PnlPrincipal.Controls.Add(Me.GBAceitacao)
    Me.PnlPrincipal.Controls.Add(Me.txtMotivoRecusa)
    Me.PnlPrincipal.Controls.Add(Me.gbObsAnexos)
    Me.PnlPrincipal.Controls.Add(Me.PnlDadosPessoais)
    Me.PnlPrincipal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.PnlPrincipal.Location = New System.Drawing.Point(0, 0)
    Me.PnlPrincipal.Name = "PnlPrincipal"
    Me.PnlPrincipal.Size = New System.Drawing.Size(1057, 449)
    Me.PnlPrincipal.TabIndex = 1
    '
    'GBAceitacao
    '
    Me.GBAceitacao.Controls.Add(Me.chkTodos)
    Me.GBAceitacao.Controls.Add(Me.btAceitarPedido)
    Me.GBAceitacao.Controls.Add(Me.btRecusarPedido)
    Me.GBAceitacao.Controls.Add(Me.DGCamposAtualizar)
    Me.GBAceitacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GBAceitacao.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GBAceitacao.ForeColor = System.Drawing.Color.Black
    Me.GBAceitacao.Location = New System.Drawing.Point(651, 357)
    Me.GBAceitacao.Name = "GBAceitacao"
    Me.GBAceitacao.Size = New System.Drawing.Size(387, 364)
    Me.GBAceitacao.TabIndex = 10
    Me.GBAceitacao.TabStop = False
    Me.GBAceitacao.Text = " Atualizar os dados dos seguintes campos : "
    Me.GBAceitacao.Visible = False
    '
    'btAceitarPedido
    '
    Me.btAceitarPedido.BackColor = System.Drawing.Color.White
    Me.btAceitarPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btAceitarPedido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btAceitarPedido.Location = New System.Drawing.Point(246, 334)
    Me.btAceitarPedido.Name = "btAceitarPedido"
    Me.btAceitarPedido.Size = New System.Drawing.Size(134, 23)
    Me.btAceitarPedido.TabIndex = 1
    Me.btAceitarPedido.Text = "Aceitar pedido"
    '
    'btRecusarPedido
    '
    Me.btRecusarPedido.BackColor = System.Drawing.Color.White
    Me.btRecusarPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btRecusarPedido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btRecusarPedido.Location = New System.Drawing.Point(6, 334)
    Me.btRecusarPedido.Name = "btRecusarPedido"
    Me.btRecusarPedido.Size = New System.Drawing.Size(134, 23)
    Me.btRecusarPedido.TabIndex = 1
    Me.btRecusarPedido.Text = "Recusar pedido"
    '
    'DGCamposAtualizar
    '
    Me.DGCamposAtualizar.AllowDrag = False
    Me.DGCamposAtualizar.AllowUserToAddRows = False
    Me.DGCamposAtualizar.AllowUserToDeleteRows = False
    Me.DGCamposAtualizar.AllowUserToOrderColumns = True
    Me.DGCamposAtualizar.AllowUserToResizeColumns = False
    Me.DGCamposAtualizar.AllowUserToResizeRows = False
    DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGCamposAtualizar.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
    Me.DGCamposAtualizar.BackgroundColor = System.Drawing.Color.White
    Me.DGCamposAtualizar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
    Me.DGCamposAtualizar.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
    DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle13.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGCamposAtualizar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
    Me.DGCamposAtualizar.ColumnHeadersHeight = 30
    Me.DGCamposAtualizar.ColumnHeadersVisible = False
    Me.DGCamposAtualizar.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNomeCampo, Me.dgtChkAtualizar, DataGridViewTextBoxColumn4})
    Me.DGCamposAtualizar.Location = New System.Drawing.Point(4, 34)
    Me.DGCamposAtualizar.Name = "DGCamposAtualizar"
    Me.DGCamposAtualizar.RowHeadersVisible = False
    Me.DGCamposAtualizar.RowHeadersWidth = 50
    DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
    DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.DimGray
    Me.DGCamposAtualizar.RowsDefaultCellStyle = DataGridViewCellStyle14
    Me.DGCamposAtualizar.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGCamposAtualizar.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.DGCamposAtualizar.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DGCamposAtualizar.Size = New System.Drawing.Size(376, 295)
    Me.DGCamposAtualizar.TabIndex = 0
    Me.DGCamposAtualizar.UseInternalPaging = False
    '
    'dgtNomeCampo
    '
    Me.dgtNomeCampo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    Me.dgtNomeCampo.DefaultCellStyle = DataGridViewCellStyle15
    Me.dgtNomeCampo.HeaderText = " Campo"
    Me.dgtNomeCampo.Name = "dgtNomeCampo"
    Me.dgtNomeCampo.ReadOnly = True
    Me.dgtNomeCampo.Width = 340
    '
    'dgtChkAtualizar
    '
    Me.dgtChkAtualizar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle16.NullValue = False
    Me.dgtChkAtualizar.DefaultCellStyle = DataGridViewCellStyle16
    Me.dgtChkAtualizar.HeaderText = " "
    Me.dgtChkAtualizar.Name = "dgtChkAtualizar"
    Me.dgtChkAtualizar.Width = 25
    '
    'gbObsAnexos
    '
    Me.gbObsAnexos.Controls.Add(Me.txtObservacoesServicos)
    Me.gbObsAnexos.Controls.Add(Me.DGAnexos)
    Me.gbObsAnexos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.gbObsAnexos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gbObsAnexos.ForeColor = System.Drawing.Color.Black
    Me.gbObsAnexos.Location = New System.Drawing.Point(650, 5)
    Me.gbObsAnexos.Name = "gbObsAnexos"
    Me.gbObsAnexos.Size = New System.Drawing.Size(387, 346)
    Me.gbObsAnexos.TabIndex = 10
    Me.gbObsAnexos.TabStop = False
    Me.gbObsAnexos.Text = " Observações e/ou anexos para os serviços administrativos "
    '
    'txtObservacoesServicos
    '
    Me.txtObservacoesServicos.AllowDrag = False
    Me.txtObservacoesServicos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtObservacoesServicos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.txtObservacoesServicos.ForeColor = System.Drawing.Color.DimGray
    Me.txtObservacoesServicos.Location = New System.Drawing.Point(4, 21)
    Me.txtObservacoesServicos.MaxLength = 255
    Me.txtObservacoesServicos.Multiline = True
    Me.txtObservacoesServicos.Name = "txtObservacoesServicos"
    Me.txtObservacoesServicos.ReadOnly = True
    Me.txtObservacoesServicos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.txtObservacoesServicos.Size = New System.Drawing.Size(377, 171)
    Me.txtObservacoesServicos.TabIndex = 1
    '
    'DGAnexos
    '
    Me.DGAnexos.AllowDrag = False
    Me.DGAnexos.AllowUserToAddRows = False
    Me.DGAnexos.AllowUserToDeleteRows = False
    Me.DGAnexos.AllowUserToOrderColumns = True
    Me.DGAnexos.AllowUserToResizeColumns = False
    Me.DGAnexos.AllowUserToResizeRows = False
    DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGAnexos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
    Me.DGAnexos.BackgroundColor = System.Drawing.Color.White
    Me.DGAnexos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
    Me.DGAnexos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
    DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle18.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGAnexos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
    Me.DGAnexos.ColumnHeadersHeight = 30
    Me.DGAnexos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDescricaoAnexo, Me.dgtNomeAnexo, DataGridViewTextBoxColumn1})
    Me.DGAnexos.Location = New System.Drawing.Point(4, 199)
    Me.DGAnexos.Name = "DGAnexos"
    Me.DGAnexos.ReadOnly = True
    Me.DGAnexos.RowHeadersVisible = False
    Me.DGAnexos.RowHeadersWidth = 50
    DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle19.ForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
    DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.DimGray
    Me.DGAnexos.RowsDefaultCellStyle = DataGridViewCellStyle19
    Me.DGAnexos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGAnexos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.DGAnexos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DGAnexos.Size = New System.Drawing.Size(377, 143)
    Me.DGAnexos.TabIndex = 0
    Me.DGAnexos.UseInternalPaging = False
    '
    'dgtDescricaoAnexo
    '
    Me.dgtDescricaoAnexo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtDescricaoAnexo.DefaultCellStyle = DataGridViewCellStyle20
    Me.dgtDescricaoAnexo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtDescricaoAnexo.HeaderText = "Descrição Anexo"
    Me.dgtDescricaoAnexo.Name = "dgtDescricaoAnexo"
    Me.dgtDescricaoAnexo.ReadOnly = True
    Me.dgtDescricaoAnexo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtDescricaoAnexo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
    Me.dgtDescricaoAnexo.Width = 200
    '
    'dgtNomeAnexo
    '
    Me.dgtNomeAnexo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtNomeAnexo.DefaultCellStyle = DataGridViewCellStyle21
    Me.dgtNomeAnexo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtNomeAnexo.HeaderText = "Nome Anexo"
    Me.dgtNomeAnexo.Name = "dgtNomeAnexo"
    Me.dgtNomeAnexo.ReadOnly = True
    Me.dgtNomeAnexo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtNomeAnexo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
    Me.dgtNomeAnexo.Width = 150
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.Theme = ""
    '
    'ctrAtualizacaoDados
    '
    Me.Controls.Add(Me.PnlPrincipal)
    Me.Size = New System.Drawing.Size(1057, 449)
    lblNTitulares.ResumeLayout(False)
    Label29.ResumeLayout(False)
    Me.PnlDadosPessoais.ResumeLayout(False)
    Me.gbCurriculo.ResumeLayout(False)
    Me.GBAccoesFormacao.ResumeLayout(False)
    CType(Me.DGAccoesFormacao, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbIdentificacao.ResumeLayout(False)
    Me.GroupBox6.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox4.ResumeLayout(False)
    Me.gbFiscal.ResumeLayout(False)
    Me.GroupBox5.ResumeLayout(False)
    Me.FlowLayoutPanel1.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.PnlPrincipal.ResumeLayout(False)
    Me.GBAceitacao.ResumeLayout(False)
    CType(Me.DGCamposAtualizar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbObsAnexos.ResumeLayout(False)
    CType(Me.DGAnexos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
