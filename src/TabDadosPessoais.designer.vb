Partial Class TabDadosPessoais
    Inherits Pessoal.UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim lblNacionalidade As Gizmox.WebGUI.Forms.Label
        Dim lblEmail As Gizmox.WebGUI.Forms.Label
        Dim lblTelemovel As Gizmox.WebGUI.Forms.Label
        Dim lblCodigoPostal As Gizmox.WebGUI.Forms.Label
        Dim lblMorada As Gizmox.WebGUI.Forms.Label
        Dim lblFreguesia As Gizmox.WebGUI.Forms.Label
        Dim lblDistrito As Gizmox.WebGUI.Forms.Label
        Dim lblConcelho As Gizmox.WebGUI.Forms.Label
        Dim lblArquivoIdentificacao As Gizmox.WebGUI.Forms.Label
        Dim lblDataValidade As Gizmox.WebGUI.Forms.Label
        Dim lblNumeroIdentificacao As Gizmox.WebGUI.Forms.Label
        Dim lblDataEmissao As Gizmox.WebGUI.Forms.Label
        Dim lblTipoIdentificacao As Gizmox.WebGUI.Forms.Label
        Dim lblEstadoCivil As Gizmox.WebGUI.Forms.Label
        Dim lblSexo As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim lblFuncionarioResponsavel As Gizmox.WebGUI.Forms.Label
        Dim lblTelefone As Gizmox.WebGUI.Forms.Label
        Dim lblNome As Gizmox.WebGUI.Forms.Label
        Dim lblObservacoes As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim lblNumeroArquivo As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim lblNumUtente As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Me.lblProcesso = New Gizmox.WebGUI.Forms.Label()
        Me.lblDocente = New Gizmox.WebGUI.Forms.Label()
        Me.PnlDadosPessoais = New Gizmox.WebGUI.Forms.Panel()
        Me.txtFiliacao2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFiliacao1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumBenefSistemaSaude = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtEmailInst = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTelemovelInst = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCentroCustosPOC = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblCentroCustosPOC = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumFuncMunicipio = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblNumFuncMunicipio = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumMecanografico = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtDataNascimento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.TxtDataValidade = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.TxtDataEmissao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtNumeroArquivo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbDocente = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbNacionalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtTelemovel = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btProcurarLocalidade = New Gizmox.WebGUI.Forms.Button()
        Me.Button2 = New Gizmox.WebGUI.Forms.Button()
        Me.Button6 = New Gizmox.WebGUI.Forms.Button()
        Me.Button10 = New Gizmox.WebGUI.Forms.Button()
        Me.TxtMorada = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtCPLocalidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtCP3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtCP4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbFreguesia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbConcelho = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbDistrito = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtNumeroIdentificacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbArquivoIdentificacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbEstadoCivil = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbTipoIdentificacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbSexo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label15 = New Gizmox.WebGUI.Forms.Label()
        Me.ChkNaoAplicavel = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btUtilizador = New Gizmox.WebGUI.Forms.Button()
        Me.Button3 = New Gizmox.WebGUI.Forms.Button()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.Button4 = New Gizmox.WebGUI.Forms.Button()
        Me.chkExpMunicipio = New Gizmox.WebGUI.Forms.CheckBox()
        Me.CmbFuncionarioResponsavel = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btnInfoMunicipio = New Gizmox.WebGUI.Forms.Panel()
        Me.btInfoExpSIGA = New Gizmox.WebGUI.Forms.Panel()
        Me.CmbFuncRespVencimentos = New Gizmox.WebGUI.Forms.ComboBox()
        Me.PnlPrincipal = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.lblFuncVencimentos = New Gizmox.WebGUI.Forms.Label()
        Me.chkExportarIGEFE = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkExpSIGA = New Gizmox.WebGUI.Forms.CheckBox()
        lblNacionalidade = New Gizmox.WebGUI.Forms.Label()
        lblEmail = New Gizmox.WebGUI.Forms.Label()
        lblTelemovel = New Gizmox.WebGUI.Forms.Label()
        lblCodigoPostal = New Gizmox.WebGUI.Forms.Label()
        lblMorada = New Gizmox.WebGUI.Forms.Label()
        lblFreguesia = New Gizmox.WebGUI.Forms.Label()
        lblDistrito = New Gizmox.WebGUI.Forms.Label()
        lblConcelho = New Gizmox.WebGUI.Forms.Label()
        lblArquivoIdentificacao = New Gizmox.WebGUI.Forms.Label()
        lblDataValidade = New Gizmox.WebGUI.Forms.Label()
        lblNumeroIdentificacao = New Gizmox.WebGUI.Forms.Label()
        lblDataEmissao = New Gizmox.WebGUI.Forms.Label()
        lblTipoIdentificacao = New Gizmox.WebGUI.Forms.Label()
        lblEstadoCivil = New Gizmox.WebGUI.Forms.Label()
        lblSexo = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        lblFuncionarioResponsavel = New Gizmox.WebGUI.Forms.Label()
        lblTelefone = New Gizmox.WebGUI.Forms.Label()
        lblNome = New Gizmox.WebGUI.Forms.Label()
        lblObservacoes = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        lblNumeroArquivo = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        lblNumUtente = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.PnlDadosPessoais.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.btProcurarLocalidade.SuspendLayout()
        Me.Button2.SuspendLayout()
        Me.btUtilizador.SuspendLayout()
        Me.Button3.SuspendLayout()
        Me.PnlPrincipal.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        ' 
        ' lblNacionalidade
        ' 
        lblNacionalidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblNacionalidade.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblNacionalidade.Location = New System.Drawing.Point(298, 56)
        lblNacionalidade.Name = "lblNacionalidade"
        lblNacionalidade.Size = New System.Drawing.Size(151, 23)
        lblNacionalidade.TabIndex = 0
        lblNacionalidade.Text = "Nacionalidade"
        lblNacionalidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblEmail
        ' 
        lblEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblEmail.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblEmail.Location = New System.Drawing.Point(311, 324)
        lblEmail.Name = "lblEmail"
        lblEmail.Size = New System.Drawing.Size(46, 23)
        lblEmail.TabIndex = 0
        lblEmail.Text = "E-mail"
        lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblTelemovel
        ' 
        lblTelemovel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblTelemovel.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblTelemovel.Location = New System.Drawing.Point(157, 324)
        lblTelemovel.Name = "lblTelemovel"
        lblTelemovel.Size = New System.Drawing.Size(69, 23)
        lblTelemovel.TabIndex = 0
        lblTelemovel.Text = "Telemóvel"
        lblTelemovel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblCodigoPostal
        ' 
        lblCodigoPostal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblCodigoPostal.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblCodigoPostal.Location = New System.Drawing.Point(7, 62)
        lblCodigoPostal.Name = "lblCodigoPostal"
        lblCodigoPostal.Size = New System.Drawing.Size(97, 23)
        lblCodigoPostal.TabIndex = 0
        lblCodigoPostal.Text = "Código Postal"
        lblCodigoPostal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblMorada
        ' 
        lblMorada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblMorada.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblMorada.Location = New System.Drawing.Point(7, 13)
        lblMorada.Name = "lblMorada"
        lblMorada.Size = New System.Drawing.Size(65, 21)
        lblMorada.TabIndex = 0
        lblMorada.Text = "Morada"
        lblMorada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblFreguesia
        ' 
        lblFreguesia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblFreguesia.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblFreguesia.Location = New System.Drawing.Point(415, 62)
        lblFreguesia.Name = "lblFreguesia"
        lblFreguesia.Size = New System.Drawing.Size(65, 23)
        lblFreguesia.TabIndex = 0
        lblFreguesia.Text = "Freguesia"
        lblFreguesia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblDistrito
        ' 
        lblDistrito.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblDistrito.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblDistrito.Location = New System.Drawing.Point(415, 12)
        lblDistrito.Name = "lblDistrito"
        lblDistrito.Size = New System.Drawing.Size(65, 23)
        lblDistrito.TabIndex = 0
        lblDistrito.Text = "Distrito"
        lblDistrito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblConcelho
        ' 
        lblConcelho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblConcelho.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblConcelho.Location = New System.Drawing.Point(415, 37)
        lblConcelho.Name = "lblConcelho"
        lblConcelho.Size = New System.Drawing.Size(65, 23)
        lblConcelho.TabIndex = 0
        lblConcelho.Text = "Concelho"
        lblConcelho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblArquivoIdentificacao
        ' 
        lblArquivoIdentificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblArquivoIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblArquivoIdentificacao.Location = New System.Drawing.Point(298, 84)
        lblArquivoIdentificacao.Name = "lblArquivoIdentificacao"
        lblArquivoIdentificacao.Size = New System.Drawing.Size(151, 23)
        lblArquivoIdentificacao.TabIndex = 0
        lblArquivoIdentificacao.Text = "Arquivo Identificação"
        lblArquivoIdentificacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblDataValidade
        ' 
        lblDataValidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblDataValidade.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblDataValidade.Location = New System.Drawing.Point(301, 112)
        lblDataValidade.Name = "lblDataValidade"
        lblDataValidade.Size = New System.Drawing.Size(107, 23)
        lblDataValidade.TabIndex = 0
        lblDataValidade.Text = "Data de Validade"
        lblDataValidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblNumeroIdentificacao
        ' 
        lblNumeroIdentificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblNumeroIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblNumeroIdentificacao.Location = New System.Drawing.Point(7, 84)
        lblNumeroIdentificacao.Name = "lblNumeroIdentificacao"
        lblNumeroIdentificacao.Size = New System.Drawing.Size(136, 23)
        lblNumeroIdentificacao.TabIndex = 0
        lblNumeroIdentificacao.Text = "Número Identificação"
        lblNumeroIdentificacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblDataEmissao
        ' 
        lblDataEmissao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblDataEmissao.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblDataEmissao.Location = New System.Drawing.Point(7, 112)
        lblDataEmissao.Name = "lblDataEmissao"
        lblDataEmissao.Size = New System.Drawing.Size(136, 23)
        lblDataEmissao.TabIndex = 0
        lblDataEmissao.Text = "Data de Emissão"
        lblDataEmissao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblTipoIdentificacao
        ' 
        lblTipoIdentificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblTipoIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblTipoIdentificacao.Location = New System.Drawing.Point(7, 55)
        lblTipoIdentificacao.Name = "lblTipoIdentificacao"
        lblTipoIdentificacao.Size = New System.Drawing.Size(139, 23)
        lblTipoIdentificacao.TabIndex = 0
        lblTipoIdentificacao.Text = "Tipo  de Identificação"
        lblTipoIdentificacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblEstadoCivil
        ' 
        lblEstadoCivil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblEstadoCivil.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblEstadoCivil.Location = New System.Drawing.Point(432, 30)
        lblEstadoCivil.Name = "lblEstadoCivil"
        lblEstadoCivil.Size = New System.Drawing.Size(72, 23)
        lblEstadoCivil.TabIndex = 0
        lblEstadoCivil.Text = "Est.Civil"
        lblEstadoCivil.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblSexo
        ' 
        lblSexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblSexo.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblSexo.Location = New System.Drawing.Point(215, 29)
        lblSexo.Name = "lblSexo"
        lblSexo.Size = New System.Drawing.Size(53, 23)
        lblSexo.TabIndex = 0
        lblSexo.Text = "Sexo"
        lblSexo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label18
        ' 
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label18.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label18.Location = New System.Drawing.Point(7, 29)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(117, 23)
        Label18.TabIndex = 0
        Label18.Text = "Data Nascimento"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblFuncionarioResponsavel
        ' 
        lblFuncionarioResponsavel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblFuncionarioResponsavel.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblFuncionarioResponsavel.Location = New System.Drawing.Point(8, 3)
        lblFuncionarioResponsavel.Name = "lblFuncionarioResponsavel"
        lblFuncionarioResponsavel.Size = New System.Drawing.Size(165, 16)
        lblFuncionarioResponsavel.TabIndex = 0
        lblFuncionarioResponsavel.Text = "Funcionário(a) Responsável"
        lblFuncionarioResponsavel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblTelefone
        ' 
        lblTelefone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblTelefone.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblTelefone.Location = New System.Drawing.Point(7, 324)
        lblTelefone.Name = "lblTelefone"
        lblTelefone.Size = New System.Drawing.Size(62, 23)
        lblTelefone.TabIndex = 0
        lblTelefone.Text = "Telefone"
        lblTelefone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblNome
        ' 
        lblNome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblNome.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblNome.Location = New System.Drawing.Point(7, 4)
        lblNome.Name = "lblNome"
        lblNome.Size = New System.Drawing.Size(117, 23)
        lblNome.TabIndex = 0
        lblNome.Text = "Nome"
        lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblObservacoes
        ' 
        lblObservacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblObservacoes.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblObservacoes.Location = New System.Drawing.Point(8, 397)
        lblObservacoes.Name = "lblObservacoes"
        lblObservacoes.Size = New System.Drawing.Size(100, 14)
        lblObservacoes.TabIndex = 0
        lblObservacoes.Text = "Observações"
        ' 
        ' Label1
        ' 
        Label1.Location = New System.Drawing.Point(403, 131)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(100, 5)
        Label1.TabIndex = 8
        ' 
        ' lblNumeroArquivo
        ' 
        lblNumeroArquivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblNumeroArquivo.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblNumeroArquivo.Location = New System.Drawing.Point(540, 6)
        lblNumeroArquivo.Name = "lblNumeroArquivo"
        lblNumeroArquivo.Size = New System.Drawing.Size(46, 23)
        lblNumeroArquivo.TabIndex = 0
        lblNumeroArquivo.Text = "Nº Arq."
        lblNumeroArquivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label2
        ' 
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label2.Location = New System.Drawing.Point(8, 143)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(130, 23)
        Label2.TabIndex = 0
        Label2.Text = "Nº Mecanográfico"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label3
        ' 
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label3.Location = New System.Drawing.Point(304, 15)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(46, 23)
        Label3.TabIndex = 0
        Label3.Text = "E-mail"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label4
        ' 
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label4.Location = New System.Drawing.Point(4, 15)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(69, 23)
        Label4.TabIndex = 0
        Label4.Text = "Telefone"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Label4, "Contacto telefónico (telefone ou telémovel)")
        ' 
        ' lblNumUtente
        ' 
        lblNumUtente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblNumUtente.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        lblNumUtente.Location = New System.Drawing.Point(212, 144)
        lblNumUtente.Name = "lblNumUtente"
        lblNumUtente.Size = New System.Drawing.Size(63, 22)
        lblNumUtente.TabIndex = 0
        lblNumUtente.Text = "Nº Utente"
        lblNumUtente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label5
        ' 
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label5.Location = New System.Drawing.Point(10, 175)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(88, 23)
        Label5.TabIndex = 0
        Label5.Text = "Filho de "
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label6
        ' 
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label6.Location = New System.Drawing.Point(336, 175)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(38, 23)
        Label6.TabIndex = 0
        Label6.Text = "e de"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label7
        ' 
        Label7.Font = New System.Drawing.Font("Tahoma", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label7.Location = New System.Drawing.Point(72, 201)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(257, 19)
        Label7.TabIndex = 0
        Label7.Text = "(Dados enviados para o IGEFE na secção 'Pai')"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label8
        ' 
        Label8.Font = New System.Drawing.Font("Tahoma", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Label8.Location = New System.Drawing.Point(377, 201)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(257, 19)
        Label8.TabIndex = 0
        Label8.Text = "(Dados enviados para o IGEFE na secção 'Mãe')"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblProcesso
        ' 
        Me.lblProcesso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblProcesso.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.lblProcesso.Location = New System.Drawing.Point(432, 6)
        Me.lblProcesso.Name = "lblProcesso"
        Me.lblProcesso.Size = New System.Drawing.Size(50, 23)
        Me.lblProcesso.TabIndex = 0
        Me.lblProcesso.Text = "Proc."
        Me.lblProcesso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblDocente
        ' 
        Me.lblDocente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.lblDocente.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.lblDocente.Location = New System.Drawing.Point(298, 29)
        Me.lblDocente.Name = "lblDocente"
        Me.lblDocente.Size = New System.Drawing.Size(59, 23)
        Me.lblDocente.TabIndex = 3
        Me.lblDocente.Text = "Docente"
        Me.lblDocente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' PnlDadosPessoais
        ' 
        Me.PnlDadosPessoais.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.PnlDadosPessoais.Controls.Add(Label8)
        Me.PnlDadosPessoais.Controls.Add(Label7)
        Me.PnlDadosPessoais.Controls.Add(Label6)
        Me.PnlDadosPessoais.Controls.Add(Me.txtFiliacao2)
        Me.PnlDadosPessoais.Controls.Add(Me.txtFiliacao1)
        Me.PnlDadosPessoais.Controls.Add(Label5)
        Me.PnlDadosPessoais.Controls.Add(Me.txtNumBenefSistemaSaude)
        Me.PnlDadosPessoais.Controls.Add(lblNumUtente)
        Me.PnlDadosPessoais.Controls.Add(Me.GroupBox1)
        Me.PnlDadosPessoais.Controls.Add(Me.txtCentroCustosPOC)
        Me.PnlDadosPessoais.Controls.Add(Me.lblCentroCustosPOC)
        Me.PnlDadosPessoais.Controls.Add(Me.txtNumFuncMunicipio)
        Me.PnlDadosPessoais.Controls.Add(Me.lblNumFuncMunicipio)
        Me.PnlDadosPessoais.Controls.Add(Label2)
        Me.PnlDadosPessoais.Controls.Add(Me.txtNumMecanografico)
        Me.PnlDadosPessoais.Controls.Add(Me.TxtDataNascimento)
        Me.PnlDadosPessoais.Controls.Add(Me.TxtDataValidade)
        Me.PnlDadosPessoais.Controls.Add(Me.TxtDataEmissao)
        Me.PnlDadosPessoais.Controls.Add(Me.txtNumeroArquivo)
        Me.PnlDadosPessoais.Controls.Add(lblNumeroArquivo)
        Me.PnlDadosPessoais.Controls.Add(Label1)
        Me.PnlDadosPessoais.Controls.Add(Me.txtObservacoes)
        Me.PnlDadosPessoais.Controls.Add(lblObservacoes)
        Me.PnlDadosPessoais.Controls.Add(Me.txtProcesso)
        Me.PnlDadosPessoais.Controls.Add(Me.lblProcesso)
        Me.PnlDadosPessoais.Controls.Add(Me.txtNome)
        Me.PnlDadosPessoais.Controls.Add(lblNome)
        Me.PnlDadosPessoais.Controls.Add(Me.cmbDocente)
        Me.PnlDadosPessoais.Controls.Add(Me.lblDocente)
        Me.PnlDadosPessoais.Controls.Add(Me.CmbNacionalidade)
        Me.PnlDadosPessoais.Controls.Add(lblNacionalidade)
        Me.PnlDadosPessoais.Controls.Add(Me.TxtEmail)
        Me.PnlDadosPessoais.Controls.Add(lblEmail)
        Me.PnlDadosPessoais.Controls.Add(Me.TxtTelemovel)
        Me.PnlDadosPessoais.Controls.Add(lblTelemovel)
        Me.PnlDadosPessoais.Controls.Add(Me.TxtTelefone)
        Me.PnlDadosPessoais.Controls.Add(Me.GroupBox4)
        Me.PnlDadosPessoais.Controls.Add(Me.TxtNumeroIdentificacao)
        Me.PnlDadosPessoais.Controls.Add(Me.CmbArquivoIdentificacao)
        Me.PnlDadosPessoais.Controls.Add(lblArquivoIdentificacao)
        Me.PnlDadosPessoais.Controls.Add(lblDataValidade)
        Me.PnlDadosPessoais.Controls.Add(Me.CmbEstadoCivil)
        Me.PnlDadosPessoais.Controls.Add(lblNumeroIdentificacao)
        Me.PnlDadosPessoais.Controls.Add(lblDataEmissao)
        Me.PnlDadosPessoais.Controls.Add(Me.CmbTipoIdentificacao)
        Me.PnlDadosPessoais.Controls.Add(lblTipoIdentificacao)
        Me.PnlDadosPessoais.Controls.Add(lblEstadoCivil)
        Me.PnlDadosPessoais.Controls.Add(Me.CmbSexo)
        Me.PnlDadosPessoais.Controls.Add(lblSexo)
        Me.PnlDadosPessoais.Controls.Add(Label18)
        Me.PnlDadosPessoais.Controls.Add(Me.Label15)
        Me.PnlDadosPessoais.Controls.Add(Me.ChkNaoAplicavel)
        Me.PnlDadosPessoais.Controls.Add(lblTelefone)
        Me.PnlDadosPessoais.Location = New System.Drawing.Point(0, 0)
        Me.PnlDadosPessoais.Name = "PnlDadosPessoais"
        Me.PnlDadosPessoais.Size = New System.Drawing.Size(645, 468)
        Me.PnlDadosPessoais.TabIndex = 0
        ' 
        ' txtFiliacao2
        ' 
        Me.txtFiliacao2.AllowDrag = False
        Me.txtFiliacao2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFiliacao2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFiliacao2.ForeColor = System.Drawing.Color.DimGray
        Me.txtFiliacao2.Location = New System.Drawing.Point(378, 178)
        Me.txtFiliacao2.Name = "txtFiliacao2"
        Me.txtFiliacao2.Size = New System.Drawing.Size(256, 20)
        Me.txtFiliacao2.TabIndex = 5
        ' 
        ' txtFiliacao1
        ' 
        Me.txtFiliacao1.AllowDrag = False
        Me.txtFiliacao1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFiliacao1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFiliacao1.ForeColor = System.Drawing.Color.DimGray
        Me.txtFiliacao1.Location = New System.Drawing.Point(75, 178)
        Me.txtFiliacao1.Name = "txtFiliacao1"
        Me.txtFiliacao1.Size = New System.Drawing.Size(256, 20)
        Me.txtFiliacao1.TabIndex = 5
        ' 
        ' txtNumBenefSistemaSaude
        ' 
        Me.txtNumBenefSistemaSaude.AllowDrag = False
        Me.txtNumBenefSistemaSaude.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumBenefSistemaSaude.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumBenefSistemaSaude.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumBenefSistemaSaude.Location = New System.Drawing.Point(273, 146)
        Me.txtNumBenefSistemaSaude.MaxLength = 50
        Me.txtNumBenefSistemaSaude.Name = "txtNumBenefSistemaSaude"
        Me.txtNumBenefSistemaSaude.Size = New System.Drawing.Size(83, 19)
        Me.txtNumBenefSistemaSaude.TabIndex = 6
        Me.txtNumBenefSistemaSaude.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumBenefSistemaSaude, "Número de utente de saúde")
        ' 
        ' GroupBox1
        ' 
        Me.GroupBox1.Controls.Add(Me.txtEmailInst)
        Me.GroupBox1.Controls.Add(Label4)
        Me.GroupBox1.Controls.Add(Me.txtTelemovelInst)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CByte(120), CByte(173), CByte(95))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 352)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(635, 44)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contactos Institucionais"
        ' 
        ' txtEmailInst
        ' 
        Me.txtEmailInst.AllowDrag = False
        Me.txtEmailInst.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmailInst.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmailInst.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmailInst.Location = New System.Drawing.Point(349, 18)
        Me.txtEmailInst.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEmailInst.MaxLength = 100
        Me.txtEmailInst.Name = "txtEmailInst"
        Me.txtEmailInst.Size = New System.Drawing.Size(283, 20)
        Me.txtEmailInst.TabIndex = 0
        ' 
        ' txtTelemovelInst
        ' 
        Me.txtTelemovelInst.AllowDrag = False
        Me.txtTelemovelInst.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTelemovelInst.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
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
        ' txtCentroCustosPOC
        ' 
        Me.txtCentroCustosPOC.AllowDrag = False
        Me.txtCentroCustosPOC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCentroCustosPOC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCentroCustosPOC.ForeColor = System.Drawing.Color.DimGray
        Me.txtCentroCustosPOC.Location = New System.Drawing.Point(563, 146)
        Me.txtCentroCustosPOC.MaxLength = 50
        Me.txtCentroCustosPOC.Name = "txtCentroCustosPOC"
        Me.txtCentroCustosPOC.Size = New System.Drawing.Size(70, 20)
        Me.txtCentroCustosPOC.TabIndex = 6
        Me.txtCentroCustosPOC.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCentroCustosPOC, "Centro Custos - POC")
        Me.txtCentroCustosPOC.Visible = False
        ' 
        ' lblCentroCustosPOC
        ' 
        Me.lblCentroCustosPOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCentroCustosPOC.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.lblCentroCustosPOC.Location = New System.Drawing.Point(505, 142)
        Me.lblCentroCustosPOC.Name = "lblCentroCustosPOC"
        Me.lblCentroCustosPOC.Size = New System.Drawing.Size(55, 23)
        Me.lblCentroCustosPOC.TabIndex = 0
        Me.lblCentroCustosPOC.Text = "C. Cust."
        Me.lblCentroCustosPOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCentroCustosPOC.Visible = False
        ' 
        ' txtNumFuncMunicipio
        ' 
        Me.txtNumFuncMunicipio.AllowDrag = False
        Me.txtNumFuncMunicipio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumFuncMunicipio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumFuncMunicipio.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumFuncMunicipio.Location = New System.Drawing.Point(433, 146)
        Me.txtNumFuncMunicipio.MaxLength = 50
        Me.txtNumFuncMunicipio.Name = "txtNumFuncMunicipio"
        Me.txtNumFuncMunicipio.ReadOnly = True
        Me.txtNumFuncMunicipio.Size = New System.Drawing.Size(69, 20)
        Me.txtNumFuncMunicipio.TabIndex = 6
        Me.txtNumFuncMunicipio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumFuncMunicipio.Visible = False
        ' 
        ' lblNumFuncMunicipio
        ' 
        Me.lblNumFuncMunicipio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNumFuncMunicipio.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.lblNumFuncMunicipio.Location = New System.Drawing.Point(357, 142)
        Me.lblNumFuncMunicipio.Name = "lblNumFuncMunicipio"
        Me.lblNumFuncMunicipio.Size = New System.Drawing.Size(77, 23)
        Me.lblNumFuncMunicipio.TabIndex = 0
        Me.lblNumFuncMunicipio.Text = "Nº Município"
        Me.lblNumFuncMunicipio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumFuncMunicipio.Visible = False
        ' 
        ' txtNumMecanografico
        ' 
        Me.txtNumMecanografico.AllowDrag = False
        Me.txtNumMecanografico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumMecanografico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumMecanografico.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumMecanografico.Location = New System.Drawing.Point(141, 145)
        Me.txtNumMecanografico.MaxLength = 50
        Me.txtNumMecanografico.Name = "txtNumMecanografico"
        Me.txtNumMecanografico.Size = New System.Drawing.Size(68, 20)
        Me.txtNumMecanografico.TabIndex = 6
        Me.txtNumMecanografico.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' TxtDataNascimento
        ' 
        Me.TxtDataNascimento.AllowDrag = False
        Me.TxtDataNascimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtDataNascimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtDataNascimento.CustomStyle = "Masked"
        Me.TxtDataNascimento.ForeColor = System.Drawing.Color.DimGray
        Me.TxtDataNascimento.Location = New System.Drawing.Point(140, 32)
        Me.TxtDataNascimento.Mask = "##-##-####"
        Me.TxtDataNascimento.Name = "TxtDataNascimento"
        Me.TxtDataNascimento.Size = New System.Drawing.Size(68, 20)
        Me.TxtDataNascimento.TabIndex = 9
        Me.TxtDataNascimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' TxtDataValidade
        ' 
        Me.TxtDataValidade.AllowDrag = False
        Me.TxtDataValidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtDataValidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtDataValidade.CustomStyle = "Masked"
        Me.TxtDataValidade.ForeColor = System.Drawing.Color.DimGray
        Me.TxtDataValidade.Location = New System.Drawing.Point(433, 117)
        Me.TxtDataValidade.Mask = "##-##-####"
        Me.TxtDataValidade.Name = "TxtDataValidade"
        Me.TxtDataValidade.Size = New System.Drawing.Size(68, 20)
        Me.TxtDataValidade.TabIndex = 9
        Me.TxtDataValidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' TxtDataEmissao
        ' 
        Me.TxtDataEmissao.AllowDrag = False
        Me.TxtDataEmissao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtDataEmissao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtDataEmissao.CustomStyle = "Masked"
        Me.TxtDataEmissao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtDataEmissao.Location = New System.Drawing.Point(141, 115)
        Me.TxtDataEmissao.Mask = "##-##-####"
        Me.TxtDataEmissao.Name = "TxtDataEmissao"
        Me.TxtDataEmissao.Size = New System.Drawing.Size(68, 20)
        Me.TxtDataEmissao.TabIndex = 9
        Me.TxtDataEmissao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' txtNumeroArquivo
        ' 
        Me.txtNumeroArquivo.AllowDrag = False
        Me.txtNumeroArquivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroArquivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroArquivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroArquivo.Location = New System.Drawing.Point(588, 7)
        Me.txtNumeroArquivo.MaxLength = 50
        Me.txtNumeroArquivo.Name = "txtNumeroArquivo"
        Me.txtNumeroArquivo.Size = New System.Drawing.Size(50, 20)
        Me.txtNumeroArquivo.TabIndex = 6
        Me.txtNumeroArquivo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' txtObservacoes
        ' 
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(8, 413)
        Me.txtObservacoes.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 5)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(630, 52)
        Me.txtObservacoes.TabIndex = 7
        ' 
        ' txtProcesso
        ' 
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(482, 7)
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.ReadOnly = True
        Me.txtProcesso.Size = New System.Drawing.Size(50, 20)
        Me.txtProcesso.TabIndex = 6
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' txtNome
        ' 
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(55, 7)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(363, 20)
        Me.txtNome.TabIndex = 5
        ' 
        ' cmbDocente
        ' 
        Me.cmbDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbDocente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocente.Enabled = False
        Me.cmbDocente.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDocente.Location = New System.Drawing.Point(373, 31)
        Me.cmbDocente.Name = "cmbDocente"
        Me.cmbDocente.Size = New System.Drawing.Size(45, 25)
        Me.cmbDocente.TabIndex = 4
        ' 
        ' CmbNacionalidade
        ' 
        Me.CmbNacionalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbNacionalidade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbNacionalidade.DropDownWidth = 200
        Me.CmbNacionalidade.ForeColor = System.Drawing.Color.DimGray
        Me.CmbNacionalidade.Location = New System.Drawing.Point(433, 57)
        Me.CmbNacionalidade.Name = "CmbNacionalidade"
        Me.CmbNacionalidade.Size = New System.Drawing.Size(205, 25)
        Me.CmbNacionalidade.TabIndex = 0
        ' 
        ' TxtEmail
        ' 
        Me.TxtEmail.AllowDrag = False
        Me.TxtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.TxtEmail.Location = New System.Drawing.Point(355, 327)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(283, 20)
        Me.TxtEmail.TabIndex = 0
        ' 
        ' TxtTelemovel
        ' 
        Me.TxtTelemovel.AllowDrag = False
        Me.TxtTelemovel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtTelemovel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTelemovel.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTelemovel.Location = New System.Drawing.Point(226, 327)
        Me.TxtTelemovel.Name = "TxtTelemovel"
        Me.TxtTelemovel.Size = New System.Drawing.Size(74, 20)
        Me.TxtTelemovel.TabIndex = 0
        Me.TxtTelemovel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' TxtTelefone
        ' 
        Me.TxtTelefone.AllowDrag = False
        Me.TxtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTelefone.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTelefone.Location = New System.Drawing.Point(69, 327)
        Me.TxtTelefone.Name = "TxtTelefone"
        Me.TxtTelefone.Size = New System.Drawing.Size(74, 20)
        Me.TxtTelefone.TabIndex = 0
        Me.TxtTelefone.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' GroupBox4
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
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CByte(120), CByte(173), CByte(95))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 226)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(632, 92)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Residência"
        ' 
        ' btProcurarLocalidade
        ' 
        Me.btProcurarLocalidade.BackColor = System.Drawing.Color.White
        Me.btProcurarLocalidade.Controls.Add(Me.Button2)
        Me.btProcurarLocalidade.Controls.Add(Me.Button10)
        Me.btProcurarLocalidade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.btProcurarLocalidade.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.btProcurarLocalidade.Location = New System.Drawing.Point(388, 63)
        Me.btProcurarLocalidade.Name = "btProcurarLocalidade"
        Me.btProcurarLocalidade.Size = New System.Drawing.Size(23, 23)
        Me.btProcurarLocalidade.TabIndex = 1
        Me.btProcurarLocalidade.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btProcurarLocalidade, "Seleccionar Localidade")
        ' 
        ' Button2
        ' 
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Controls.Add(Me.Button6)
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.Button2.Location = New System.Drawing.Point(-23, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "+"
        ' 
        ' Button6
        ' 
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.Button6.Location = New System.Drawing.Point(-23, 17)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 25)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "+"
        ' 
        ' Button10
        ' 
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.Button10.Location = New System.Drawing.Point(-23, 17)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 25)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "+"
        ' 
        ' TxtMorada
        ' 
        Me.TxtMorada.AllowDrag = False
        Me.TxtMorada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtMorada.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtMorada.ForeColor = System.Drawing.Color.DimGray
        Me.TxtMorada.Location = New System.Drawing.Point(95, 13)
        Me.TxtMorada.Multiline = True
        Me.TxtMorada.Name = "TxtMorada"
        Me.TxtMorada.Size = New System.Drawing.Size(291, 47)
        Me.TxtMorada.TabIndex = 0
        ' 
        ' TxtCPLocalidade
        ' 
        Me.TxtCPLocalidade.AllowDrag = False
        Me.TxtCPLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtCPLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCPLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCPLocalidade.Location = New System.Drawing.Point(169, 65)
        Me.TxtCPLocalidade.Name = "TxtCPLocalidade"
        Me.TxtCPLocalidade.ReadOnly = True
        Me.TxtCPLocalidade.Size = New System.Drawing.Size(217, 20)
        Me.TxtCPLocalidade.TabIndex = 0
        ' 
        ' TxtCP3
        ' 
        Me.TxtCP3.AllowDrag = False
        Me.TxtCP3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtCP3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCP3.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCP3.Location = New System.Drawing.Point(140, 65)
        Me.TxtCP3.Name = "TxtCP3"
        Me.TxtCP3.Size = New System.Drawing.Size(26, 20)
        Me.TxtCP3.TabIndex = 0
        Me.TxtCP3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' TxtCP4
        ' 
        Me.TxtCP4.AllowDrag = False
        Me.TxtCP4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtCP4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCP4.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCP4.Location = New System.Drawing.Point(95, 65)
        Me.TxtCP4.Name = "TxtCP4"
        Me.TxtCP4.Size = New System.Drawing.Size(42, 20)
        Me.TxtCP4.TabIndex = 0
        Me.TxtCP4.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' CmbFreguesia
        ' 
        Me.CmbFreguesia.AllowDrag = False
        Me.CmbFreguesia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbFreguesia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbFreguesia.DropDownWidth = 300
        Me.CmbFreguesia.ForeColor = System.Drawing.Color.DimGray
        Me.CmbFreguesia.Location = New System.Drawing.Point(480, 64)
        Me.CmbFreguesia.Name = "CmbFreguesia"
        Me.CmbFreguesia.Size = New System.Drawing.Size(147, 25)
        Me.CmbFreguesia.TabIndex = 0
        ' 
        ' CmbConcelho
        ' 
        Me.CmbConcelho.AllowDrag = False
        Me.CmbConcelho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbConcelho.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbConcelho.DropDownWidth = 200
        Me.CmbConcelho.ForeColor = System.Drawing.Color.DimGray
        Me.CmbConcelho.Location = New System.Drawing.Point(480, 39)
        Me.CmbConcelho.Name = "CmbConcelho"
        Me.CmbConcelho.Size = New System.Drawing.Size(147, 25)
        Me.CmbConcelho.TabIndex = 0
        ' 
        ' CmbDistrito
        ' 
        Me.CmbDistrito.AllowDrag = False
        Me.CmbDistrito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbDistrito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbDistrito.DropDownWidth = 200
        Me.CmbDistrito.ForeColor = System.Drawing.Color.DimGray
        Me.CmbDistrito.Location = New System.Drawing.Point(480, 13)
        Me.CmbDistrito.Name = "CmbDistrito"
        Me.CmbDistrito.Size = New System.Drawing.Size(147, 25)
        Me.CmbDistrito.TabIndex = 0
        ' 
        ' TxtNumeroIdentificacao
        ' 
        Me.TxtNumeroIdentificacao.AllowDrag = False
        Me.TxtNumeroIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtNumeroIdentificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtNumeroIdentificacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtNumeroIdentificacao.Location = New System.Drawing.Point(141, 86)
        Me.TxtNumeroIdentificacao.MaxLength = 20
        Me.TxtNumeroIdentificacao.Name = "TxtNumeroIdentificacao"
        Me.TxtNumeroIdentificacao.Size = New System.Drawing.Size(147, 20)
        Me.TxtNumeroIdentificacao.TabIndex = 0
        Me.TxtNumeroIdentificacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ' 
        ' CmbArquivoIdentificacao
        ' 
        Me.CmbArquivoIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbArquivoIdentificacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbArquivoIdentificacao.DropDownWidth = 200
        Me.CmbArquivoIdentificacao.ForeColor = System.Drawing.Color.DimGray
        Me.CmbArquivoIdentificacao.Location = New System.Drawing.Point(433, 86)
        Me.CmbArquivoIdentificacao.Name = "CmbArquivoIdentificacao"
        Me.CmbArquivoIdentificacao.Size = New System.Drawing.Size(205, 25)
        Me.CmbArquivoIdentificacao.TabIndex = 0
        ' 
        ' CmbEstadoCivil
        ' 
        Me.CmbEstadoCivil.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbEstadoCivil.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstadoCivil.DropDownWidth = 200
        Me.CmbEstadoCivil.ForeColor = System.Drawing.Color.DimGray
        Me.CmbEstadoCivil.Location = New System.Drawing.Point(482, 31)
        Me.CmbEstadoCivil.Name = "CmbEstadoCivil"
        Me.CmbEstadoCivil.Size = New System.Drawing.Size(156, 25)
        Me.CmbEstadoCivil.TabIndex = 0
        ' 
        ' CmbTipoIdentificacao
        ' 
        Me.CmbTipoIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbTipoIdentificacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoIdentificacao.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTipoIdentificacao.Location = New System.Drawing.Point(141, 57)
        Me.CmbTipoIdentificacao.Name = "CmbTipoIdentificacao"
        Me.CmbTipoIdentificacao.Size = New System.Drawing.Size(147, 25)
        Me.CmbTipoIdentificacao.TabIndex = 0
        ' 
        ' CmbSexo
        ' 
        Me.CmbSexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbSexo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbSexo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbSexo.Location = New System.Drawing.Point(250, 31)
        Me.CmbSexo.Name = "CmbSexo"
        Me.CmbSexo.Size = New System.Drawing.Size(38, 25)
        Me.CmbSexo.TabIndex = 0
        ' 
        ' Label15
        ' 
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.Label15.Location = New System.Drawing.Point(6, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 23)
        Me.Label15.TabIndex = 0
        ' 
        ' ChkNaoAplicavel
        ' 
        Me.ChkNaoAplicavel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChkNaoAplicavel.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.ChkNaoAplicavel.Location = New System.Drawing.Point(542, 118)
        Me.ChkNaoAplicavel.Name = "ChkNaoAplicavel"
        Me.ChkNaoAplicavel.Size = New System.Drawing.Size(100, 24)
        Me.ChkNaoAplicavel.TabIndex = 1
        Me.ChkNaoAplicavel.Text = "Não aplicável"
        ' 
        ' btUtilizador
        ' 
        Me.btUtilizador.BackColor = System.Drawing.Color.White
        Me.btUtilizador.Controls.Add(Me.Button3)
        Me.btUtilizador.Controls.Add(Me.Button4)
        Me.btUtilizador.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.btUtilizador.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.btUtilizador.Location = New System.Drawing.Point(218, 19)
        Me.btUtilizador.Name = "btUtilizador"
        Me.btUtilizador.Size = New System.Drawing.Size(22, 21)
        Me.btUtilizador.TabIndex = 1
        Me.btUtilizador.Text = "U"
        Me.ToolTip1.SetToolTip(Me.btUtilizador, "Associar Ficha a um Utilizador")
        Me.btUtilizador.Visible = False
        ' 
        ' Button3
        ' 
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Controls.Add(Me.Button1)
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.Button3.Location = New System.Drawing.Point(-23, 17)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 25)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "+"
        ' 
        ' Button1
        ' 
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.Button1.Location = New System.Drawing.Point(-23, 17)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "+"
        ' 
        ' Button4
        ' 
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.Button4.Location = New System.Drawing.Point(-23, 17)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 25)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "+"
        ' 
        ' chkExpMunicipio
        ' 
        Me.chkExpMunicipio.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExpMunicipio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkExpMunicipio.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.chkExpMunicipio.Location = New System.Drawing.Point(446, 44)
        Me.chkExpMunicipio.Name = "chkExpMunicipio"
        Me.chkExpMunicipio.Size = New System.Drawing.Size(176, 19)
        Me.chkExpMunicipio.TabIndex = 1
        Me.chkExpMunicipio.Text = "Exportar para o Município"
        Me.ToolTip1.SetToolTip(Me.chkExpMunicipio, "Exportar este funcionário para o Município")
        ' 
        ' CmbFuncionarioResponsavel
        ' 
        Me.CmbFuncionarioResponsavel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbFuncionarioResponsavel.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbFuncionarioResponsavel.ForeColor = System.Drawing.Color.DimGray
        Me.CmbFuncionarioResponsavel.Location = New System.Drawing.Point(6, 20)
        Me.CmbFuncionarioResponsavel.Name = "CmbFuncionarioResponsavel"
        Me.CmbFuncionarioResponsavel.Size = New System.Drawing.Size(208, 25)
        Me.CmbFuncionarioResponsavel.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.CmbFuncionarioResponsavel, "Funcionário responsável pelo processo")
        ' 
        ' ErrorProvider1
        ' 
        Me.ErrorProvider1.BlinkRate = 3
        ' 
        ' btnInfoMunicipio
        ' 
        Me.btnInfoMunicipio.BackColor = System.Drawing.Color.White
        Me.btnInfoMunicipio.CustomTemplate = "pnlInfo"
        Me.btnInfoMunicipio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.btnInfoMunicipio.ForeColor = System.Drawing.Color.Blue
        Me.btnInfoMunicipio.Location = New System.Drawing.Point(626, 45)
        Me.btnInfoMunicipio.Name = "btnInfoMunicipio"
        Me.btnInfoMunicipio.Size = New System.Drawing.Size(16, 16)
        Me.btnInfoMunicipio.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnInfoMunicipio, "Informação SIGA (eduBOX)")
        ' 
        ' btInfoExpSIGA
        ' 
        Me.btInfoExpSIGA.BackColor = System.Drawing.Color.White
        Me.btInfoExpSIGA.CustomTemplate = "pnlInfo"
        Me.btInfoExpSIGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.btInfoExpSIGA.ForeColor = System.Drawing.Color.Blue
        Me.btInfoExpSIGA.Location = New System.Drawing.Point(407, 46)
        Me.btInfoExpSIGA.Name = "btInfoExpSIGA"
        Me.btInfoExpSIGA.Size = New System.Drawing.Size(16, 16)
        Me.btInfoExpSIGA.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btInfoExpSIGA, "Informação SIGA (eduBOX)")
        ' 
        ' CmbFuncRespVencimentos
        ' 
        Me.CmbFuncRespVencimentos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbFuncRespVencimentos.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbFuncRespVencimentos.ForeColor = System.Drawing.Color.DimGray
        Me.CmbFuncRespVencimentos.Location = New System.Drawing.Point(250, 20)
        Me.CmbFuncRespVencimentos.Name = "CmbFuncRespVencimentos"
        Me.CmbFuncRespVencimentos.Size = New System.Drawing.Size(336, 25)
        Me.CmbFuncRespVencimentos.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.CmbFuncRespVencimentos, "Funcionário responsável pelo processamento de vencimentos")
        Me.CmbFuncRespVencimentos.Visible = False
        ' 
        ' PnlPrincipal
        ' 
        Me.PnlPrincipal.AutoScroll = True
        Me.PnlPrincipal.Controls.Add(Me.Panel1)
        Me.PnlPrincipal.Controls.Add(Me.PnlDadosPessoais)
        Me.PnlPrincipal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PnlPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.PnlPrincipal.Name = "PnlPrincipal"
        Me.PnlPrincipal.Size = New System.Drawing.Size(662, 322)
        Me.PnlPrincipal.TabIndex = 1
        ' 
        ' Panel1
        ' 
        Me.Panel1.Controls.Add(Me.CmbFuncRespVencimentos)
        Me.Panel1.Controls.Add(Me.lblFuncVencimentos)
        Me.Panel1.Controls.Add(Me.chkExportarIGEFE)
        Me.Panel1.Controls.Add(Me.btInfoExpSIGA)
        Me.Panel1.Controls.Add(Me.btnInfoMunicipio)
        Me.Panel1.Controls.Add(Me.chkExpSIGA)
        Me.Panel1.Controls.Add(lblFuncionarioResponsavel)
        Me.Panel1.Controls.Add(Me.CmbFuncionarioResponsavel)
        Me.Panel1.Controls.Add(Me.chkExpMunicipio)
        Me.Panel1.Controls.Add(Me.btUtilizador)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 468)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(645, 70)
        Me.Panel1.TabIndex = 1
        ' 
        ' lblFuncVencimentos
        ' 
        Me.lblFuncVencimentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFuncVencimentos.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.lblFuncVencimentos.Location = New System.Drawing.Point(252, 3)
        Me.lblFuncVencimentos.Name = "lblFuncVencimentos"
        Me.lblFuncVencimentos.Size = New System.Drawing.Size(347, 17)
        Me.lblFuncVencimentos.TabIndex = 0
        Me.lblFuncVencimentos.Text = "Funcionário(a) Responsável (processamento vencimento)"
        Me.lblFuncVencimentos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFuncVencimentos.Visible = False
        ' 
        ' chkExportarIGEFE
        ' 
        Me.chkExportarIGEFE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExportarIGEFE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkExportarIGEFE.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.chkExportarIGEFE.Location = New System.Drawing.Point(5, 45)
        Me.chkExportarIGEFE.Name = "chkExportarIGEFE"
        Me.chkExportarIGEFE.Size = New System.Drawing.Size(184, 19)
        Me.chkExportarIGEFE.TabIndex = 1
        Me.chkExportarIGEFE.Text = "Exportar para o IGEFE"
        ' 
        ' chkExpSIGA
        ' 
        Me.chkExpSIGA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExpSIGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkExpSIGA.ForeColor = System.Drawing.Color.FromArgb(CByte(36), CByte(152), CByte(181))
        Me.chkExpSIGA.Location = New System.Drawing.Point(243, 45)
        Me.chkExpSIGA.Name = "chkExpSIGA"
        Me.chkExpSIGA.Size = New System.Drawing.Size(160, 19)
        Me.chkExpSIGA.TabIndex = 1
        Me.chkExpSIGA.Text = "Exportar para o SIGA"
        ' 
        ' TabDadosPessoais
        ' 
        Me.Controls.Add(Me.PnlPrincipal)
        Me.Size = New System.Drawing.Size(662, 322)
        Me.PnlDadosPessoais.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.btProcurarLocalidade.ResumeLayout(False)
        Me.Button2.ResumeLayout(False)
        Me.btUtilizador.ResumeLayout(False)
        Me.Button3.ResumeLayout(False)
        Me.PnlPrincipal.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
