Imports System.Drawing

Partial Class DadosEscola
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtNIFRepresEntidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipoContratoSREF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.mkbDataInicioActividade = New Gizmox.WebGUI.Forms.Label()
        Me.txtAlvara = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIBEscola = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscolaMin = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscolaSec = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscolaCap = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscolaDiv = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscolaSub = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbDistrito = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbConcelho = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbFreguesiaEscola = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTelemovel = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFax = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMoradaEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txt1ParteCodigoPostalEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txt2ParteCodigoPostalEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoPostalLocalidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.btProcurarLocalidade = New Gizmox.WebGUI.Forms.Button()
        Me.Button2 = New Gizmox.WebGUI.Forms.Button()
        Me.Button6 = New Gizmox.WebGUI.Forms.Button()
        Me.Button10 = New Gizmox.WebGUI.Forms.Button()
        Me.txtNomeEscolaParaImpressao = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLocalidadeImpressoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbDireccaoRegionalEducacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.txtDescricaoPortaria = New Gizmox.WebGUI.Forms.TextBox()
        Me.mkbDataPortaria = New Gizmox.WebGUI.Forms.Label()
        Me.txtObsPortaria = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblCodigoEscola = New Gizmox.WebGUI.Forms.Label()
        Me.txt1ParteCodigoMISI = New Gizmox.WebGUI.Forms.TextBox()
        Me.txt2ParteCodigoMISI = New Gizmox.WebGUI.Forms.TextBox()
        Me.btEscolas = New Gizmox.WebGUI.Forms.Button()
        Me.btEscolasClassifOrg = New Gizmox.WebGUI.Forms.Button()
        Me.txtNumeroCliente = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipoOrgaoGestao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNomeOrgaoGestao = New Gizmox.WebGUI.Forms.TextBox()
        Me.rbtOrgaoGestaoMasculino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtOrgaoGestaoFeminino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.cmbTipoServicoAdministrativo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNomeServicoAdministrativo = New Gizmox.WebGUI.Forms.TextBox()
        Me.rbtServicoAdministrativoMasculino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtServicoAdministrativoFeminino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.rbtSexoTesoureiroM = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtSexoTesoureiroF = New Gizmox.WebGUI.Forms.RadioButton()
        Me.txtNomeTesoureiro = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label11 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label12 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label13 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label14 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label15 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label16 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label17 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label20 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label21 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label22 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label23 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label24 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label25 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label26 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label27 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label18 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim FlowLayoutPanel9 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label19 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim FlowLayoutPanel8 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label29 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim FlowLayoutPanel7 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel6 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel5 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label28 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim FlowLayoutPanel10 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim FlowLayoutPanel12 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim GroupBox4 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label32 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label31 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim TableLayoutPanel2 As Gizmox.WebGUI.Forms.TableLayoutPanel = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel1.SuspendLayout()
        GroupBox1.SuspendLayout()
        FlowLayoutPanel9.SuspendLayout()
        FlowLayoutPanel8.SuspendLayout()
        FlowLayoutPanel7.SuspendLayout()
        FlowLayoutPanel6.SuspendLayout()
        FlowLayoutPanel5.SuspendLayout()
        Me.btProcurarLocalidade.SuspendLayout()
        Me.Button2.SuspendLayout()
        FlowLayoutPanel4.SuspendLayout()
        FlowLayoutPanel3.SuspendLayout()
        FlowLayoutPanel2.SuspendLayout()
        FlowLayoutPanel1.SuspendLayout()
        GroupBox2.SuspendLayout()
        FlowLayoutPanel10.SuspendLayout()
        GroupBox3.SuspendLayout()
        FlowLayoutPanel12.SuspendLayout()
        Me.Panel2.SuspendLayout()
        GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(780, 0)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 7, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(74, 23)
        Label2.TabIndex = 0
        Label2.Text = "Cliente"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(50, 23)
        Label3.TabIndex = 0
        Label3.Text = "Portaria"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(297, 0)
        Label4.Margin = New Gizmox.WebGUI.Forms.Padding(21, 0, 7, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(58, 23)
        Label4.TabIndex = 0
        Label4.Text = "Obs."
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(157, 23)
        Label6.TabIndex = 0
        Label6.Text = "Direcção Regional de Educação"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(3, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(173, 23)
        Label7.TabIndex = 0
        Label7.Text = "Nome da Escola para Impressões"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(3, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(50, 23)
        Label8.TabIndex = 0
        Label8.Text = "Morada"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(506, 0)
        Label9.Margin = New Gizmox.WebGUI.Forms.Padding(13, 0, 7, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(65, 23)
        Label9.TabIndex = 0
        Label9.Text = "Cód. Postal"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(3, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(50, 23)
        Label10.TabIndex = 0
        Label10.Text = "Telefone"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(165, 0)
        Label11.Margin = New Gizmox.WebGUI.Forms.Padding(8, 0, 7, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(97, 23)
        Label11.TabIndex = 0
        Label11.Text = "Telemóvel"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(374, 0)
        Label12.Margin = New Gizmox.WebGUI.Forms.Padding(9, 0, 7, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(65, 23)
        Label12.TabIndex = 0
        Label12.Text = "Fax"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(551, 0)
        Label13.Margin = New Gizmox.WebGUI.Forms.Padding(9, 0, 7, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(84, 23)
        Label13.TabIndex = 0
        Label13.Text = "Email"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(3, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(50, 23)
        Label14.TabIndex = 0
        Label14.Text = "Distrito"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(268, 0)
        Label15.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(127, 23)
        Label15.TabIndex = 0
        Label15.Text = "Concelho"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(610, 0)
        Label16.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 7, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(130, 23)
        Label16.TabIndex = 0
        Label16.Text = "Freguesia"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(0, 0)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(26, 23)
        Label17.TabIndex = 0
        Label17.Text = "NIF"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label20.Location = New System.Drawing.Point(599, 0)
        Label20.Margin = New Gizmox.WebGUI.Forms.Padding(4, 0, 7, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(107, 23)
        Label20.TabIndex = 0
        Label20.Text = "Início da Actividade"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label21.Location = New System.Drawing.Point(285, 0)
        Label21.Margin = New Gizmox.WebGUI.Forms.Padding(4, 0, 0, 0)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(104, 23)
        Label21.TabIndex = 0
        Label21.Text = "Tipo Contrato SREF"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label22.Location = New System.Drawing.Point(3, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(50, 23)
        Label22.TabIndex = 0
        Label22.Text = "Tipo"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label23.Location = New System.Drawing.Point(346, 0)
        Label23.Margin = New Gizmox.WebGUI.Forms.Padding(45, 0, 0, 0)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(41, 23)
        Label23.TabIndex = 0
        Label23.Text = "Nome"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label24.Location = New System.Drawing.Point(684, 0)
        Label24.Margin = New Gizmox.WebGUI.Forms.Padding(46, 0, 0, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(35, 23)
        Label24.TabIndex = 0
        Label24.Text = "Sexo:"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label25.Location = New System.Drawing.Point(3, 0)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(50, 23)
        Label25.TabIndex = 0
        Label25.Text = "Tipo"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label26.Location = New System.Drawing.Point(346, 0)
        Label26.Margin = New Gizmox.WebGUI.Forms.Padding(45, 0, 0, 0)
        Label26.Name = "Label26"
        Label26.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Label26.Size = New System.Drawing.Size(41, 23)
        Label26.TabIndex = 0
        Label26.Text = "Nome"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label27.Location = New System.Drawing.Point(684, 0)
        Label27.Margin = New Gizmox.WebGUI.Forms.Padding(46, 0, 0, 0)
        Label27.Name = "Label27"
        Label27.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Label27.Size = New System.Drawing.Size(35, 23)
        Label27.TabIndex = 0
        Label27.Text = "Sexo:"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(122, 0)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(4, 0, 2, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(34, 23)
        Label5.TabIndex = 0
        Label5.Text = "NIB"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label18.Location = New System.Drawing.Point(795, 0)
        Label18.Margin = New Gizmox.WebGUI.Forms.Padding(4, 0, 2, 0)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(48, 23)
        Label18.TabIndex = 0
        Label18.Text = "Alvará"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Panel1.AutoScroll = True
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Panel1.Controls.Add(TableLayoutPanel1)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(13, 3)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(965, 495)
        Panel1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.ColumnCount = 2
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 950.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(GroupBox1, 0, 1)
        TableLayoutPanel1.Controls.Add(GroupBox2, 0, 3)
        TableLayoutPanel1.Controls.Add(GroupBox3, 0, 5)
        TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 6)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 7
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 4.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 302.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 6.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 62.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 6.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 62.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(965, 495)
        TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(FlowLayoutPanel9)
        GroupBox1.Controls.Add(FlowLayoutPanel8)
        GroupBox1.Controls.Add(FlowLayoutPanel7)
        GroupBox1.Controls.Add(FlowLayoutPanel6)
        GroupBox1.Controls.Add(FlowLayoutPanel5)
        GroupBox1.Controls.Add(FlowLayoutPanel4)
        GroupBox1.Controls.Add(FlowLayoutPanel3)
        GroupBox1.Controls.Add(FlowLayoutPanel2)
        GroupBox1.Controls.Add(FlowLayoutPanel1)
        GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(3, 7)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(944, 296)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        GroupBox1.Text = " Dados Identificativos da Escola  "
        '
        'FlowLayoutPanel9
        '
        FlowLayoutPanel9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel9.Controls.Add(Label19)
        FlowLayoutPanel9.Controls.Add(Me.txtNIFRepresEntidade)
        FlowLayoutPanel9.Controls.Add(Label21)
        FlowLayoutPanel9.Controls.Add(Me.cmbTipoContratoSREF)
        FlowLayoutPanel9.Controls.Add(Label20)
        FlowLayoutPanel9.Controls.Add(Me.mkbDataInicioActividade)
        FlowLayoutPanel9.Controls.Add(Label18)
        FlowLayoutPanel9.Controls.Add(Me.txtAlvara)
        FlowLayoutPanel9.Location = New System.Drawing.Point(12, 265)
        FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        FlowLayoutPanel9.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel9.TabIndex = 8
        FlowLayoutPanel9.WrapContents = False
        '
        'Label19
        '
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label19.Location = New System.Drawing.Point(0, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(165, 23)
        Label19.TabIndex = 0
        Label19.Text = "NIF Representante da Entidade"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNIFRepresEntidade
        '
        Me.txtNIFRepresEntidade.AllowDrag = False
        Me.txtNIFRepresEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNIFRepresEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIFRepresEntidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIFRepresEntidade.Location = New System.Drawing.Point(168, 3)
        Me.txtNIFRepresEntidade.Name = "txtNIFRepresEntidade"
        Me.txtNIFRepresEntidade.Size = New System.Drawing.Size(110, 21)
        Me.txtNIFRepresEntidade.TabIndex = 0
        Me.txtNIFRepresEntidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbTipoContratoSREF
        '
        Me.cmbTipoContratoSREF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.cmbTipoContratoSREF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoContratoSREF.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoContratoSREF.Location = New System.Drawing.Point(389, 0)
        Me.cmbTipoContratoSREF.Name = "cmbTipoContratoSREF"
        Me.cmbTipoContratoSREF.Size = New System.Drawing.Size(206, 21)
        Me.cmbTipoContratoSREF.TabIndex = 0
        '
        'mkbDataInicioActividade
        '
        Me.mkbDataInicioActividade.BackColor = System.Drawing.Color.White
        Me.mkbDataInicioActividade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.mkbDataInicioActividade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.mkbDataInicioActividade.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.mkbDataInicioActividade.ForeColor = System.Drawing.Color.DimGray
        Me.mkbDataInicioActividade.Location = New System.Drawing.Point(713, 0)
        Me.mkbDataInicioActividade.Name = "mkbDataInicioActividade"
        Me.mkbDataInicioActividade.Size = New System.Drawing.Size(78, 21)
        Me.mkbDataInicioActividade.TabIndex = 8
        Me.mkbDataInicioActividade.Text = "__-__-____"
        Me.mkbDataInicioActividade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAlvara
        '
        Me.txtAlvara.AllowDrag = False
        Me.txtAlvara.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtAlvara.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlvara.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlvara.Location = New System.Drawing.Point(848, 3)
        Me.txtAlvara.Name = "txtAlvara"
        Me.txtAlvara.Size = New System.Drawing.Size(85, 21)
        Me.txtAlvara.TabIndex = 0
        Me.txtAlvara.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel8
        '
        FlowLayoutPanel8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel8.Controls.Add(Label17)
        FlowLayoutPanel8.Controls.Add(Me.txtNIF)
        FlowLayoutPanel8.Controls.Add(Label5)
        FlowLayoutPanel8.Controls.Add(Me.txtNIBEscola)
        FlowLayoutPanel8.Controls.Add(Label29)
        FlowLayoutPanel8.Controls.Add(Me.txtIban)
        FlowLayoutPanel8.Controls.Add(Me.txtSwift)
        FlowLayoutPanel8.Controls.Add(Label1)
        FlowLayoutPanel8.Controls.Add(Me.txtEscolaMin)
        FlowLayoutPanel8.Controls.Add(Me.txtEscolaSec)
        FlowLayoutPanel8.Controls.Add(Me.txtEscolaCap)
        FlowLayoutPanel8.Controls.Add(Me.txtEscolaDiv)
        FlowLayoutPanel8.Controls.Add(Me.txtEscolaSub)
        FlowLayoutPanel8.Location = New System.Drawing.Point(12, 236)
        FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        FlowLayoutPanel8.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel8.TabIndex = 7
        FlowLayoutPanel8.WrapContents = False
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(29, 3)
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(86, 21)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNIBEscola
        '
        Me.txtNIBEscola.AllowDrag = False
        Me.txtNIBEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNIBEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIBEscola.CustomStyle = "Masked"
        Me.txtNIBEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIBEscola.Location = New System.Drawing.Point(161, 3)
        Me.txtNIBEscola.Mask = "####-####-###########-##"
        Me.txtNIBEscola.Name = "txtNIBEscola"
        Me.txtNIBEscola.Size = New System.Drawing.Size(162, 21)
        Me.txtNIBEscola.TabIndex = 0
        Me.txtNIBEscola.Text = "  -  -"
        Me.txtNIBEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label29.Location = New System.Drawing.Point(331, 0)
        Label29.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(91, 23)
        Label29.TabIndex = 0
        Label29.Text = "IBAN/SWIFT"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(422, 0)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 25
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(173, 20)
        Me.txtIban.TabIndex = 0
        Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIban, "Código IBAN")
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(597, 0)
        Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(98, 20)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
        '
        'Label1
        '
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(699, 0)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(4, 0, 2, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(96, 23)
        Label1.TabIndex = 0
        Label1.Text = "Classif. Orgânica"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEscolaMin
        '
        Me.txtEscolaMin.AllowDrag = False
        Me.txtEscolaMin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtEscolaMin.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscolaMin.ForeColor = System.Drawing.Color.DimGray
        Me.txtEscolaMin.Location = New System.Drawing.Point(797, 0)
        Me.txtEscolaMin.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEscolaMin.MaxLength = 2
        Me.txtEscolaMin.Name = "txtEscolaMin"
        Me.txtEscolaMin.Size = New System.Drawing.Size(25, 21)
        Me.txtEscolaMin.TabIndex = 0
        Me.txtEscolaMin.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEscolaSec
        '
        Me.txtEscolaSec.AllowDrag = False
        Me.txtEscolaSec.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtEscolaSec.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscolaSec.ForeColor = System.Drawing.Color.DimGray
        Me.txtEscolaSec.Location = New System.Drawing.Point(824, 0)
        Me.txtEscolaSec.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtEscolaSec.MaxLength = 2
        Me.txtEscolaSec.Name = "txtEscolaSec"
        Me.txtEscolaSec.Size = New System.Drawing.Size(25, 21)
        Me.txtEscolaSec.TabIndex = 0
        Me.txtEscolaSec.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEscolaCap
        '
        Me.txtEscolaCap.AllowDrag = False
        Me.txtEscolaCap.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtEscolaCap.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscolaCap.ForeColor = System.Drawing.Color.DimGray
        Me.txtEscolaCap.Location = New System.Drawing.Point(851, 0)
        Me.txtEscolaCap.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtEscolaCap.MaxLength = 2
        Me.txtEscolaCap.Name = "txtEscolaCap"
        Me.txtEscolaCap.Size = New System.Drawing.Size(25, 21)
        Me.txtEscolaCap.TabIndex = 0
        Me.txtEscolaCap.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEscolaDiv
        '
        Me.txtEscolaDiv.AllowDrag = False
        Me.txtEscolaDiv.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtEscolaDiv.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscolaDiv.ForeColor = System.Drawing.Color.DimGray
        Me.txtEscolaDiv.Location = New System.Drawing.Point(878, 0)
        Me.txtEscolaDiv.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtEscolaDiv.MaxLength = 2
        Me.txtEscolaDiv.Name = "txtEscolaDiv"
        Me.txtEscolaDiv.Size = New System.Drawing.Size(25, 21)
        Me.txtEscolaDiv.TabIndex = 0
        Me.txtEscolaDiv.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEscolaSub
        '
        Me.txtEscolaSub.AllowDrag = False
        Me.txtEscolaSub.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtEscolaSub.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscolaSub.ForeColor = System.Drawing.Color.DimGray
        Me.txtEscolaSub.Location = New System.Drawing.Point(905, 0)
        Me.txtEscolaSub.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtEscolaSub.MaxLength = 2
        Me.txtEscolaSub.Name = "txtEscolaSub"
        Me.txtEscolaSub.Size = New System.Drawing.Size(25, 21)
        Me.txtEscolaSub.TabIndex = 0
        Me.txtEscolaSub.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel7
        '
        FlowLayoutPanel7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel7.Controls.Add(Label14)
        FlowLayoutPanel7.Controls.Add(Me.cmbDistrito)
        FlowLayoutPanel7.Controls.Add(Label15)
        FlowLayoutPanel7.Controls.Add(Me.cmbConcelho)
        FlowLayoutPanel7.Controls.Add(Label16)
        FlowLayoutPanel7.Controls.Add(Me.cmbFreguesiaEscola)
        FlowLayoutPanel7.Location = New System.Drawing.Point(12, 206)
        FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        FlowLayoutPanel7.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel7.TabIndex = 6
        FlowLayoutPanel7.WrapContents = False
        '
        'cmbDistrito
        '
        Me.cmbDistrito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.cmbDistrito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrito.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDistrito.Location = New System.Drawing.Point(59, 3)
        Me.cmbDistrito.Name = "cmbDistrito"
        Me.cmbDistrito.Size = New System.Drawing.Size(203, 21)
        Me.cmbDistrito.TabIndex = 0
        '
        'cmbConcelho
        '
        Me.cmbConcelho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.cmbConcelho.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConcelho.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConcelho.Location = New System.Drawing.Point(401, 3)
        Me.cmbConcelho.Name = "cmbConcelho"
        Me.cmbConcelho.Size = New System.Drawing.Size(203, 21)
        Me.cmbConcelho.TabIndex = 0
        '
        'cmbFreguesiaEscola
        '
        Me.cmbFreguesiaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.cmbFreguesiaEscola.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFreguesiaEscola.ForeColor = System.Drawing.Color.DimGray
        Me.cmbFreguesiaEscola.Location = New System.Drawing.Point(3, 30)
        Me.cmbFreguesiaEscola.Name = "cmbFreguesiaEscola"
        Me.cmbFreguesiaEscola.Size = New System.Drawing.Size(204, 21)
        Me.cmbFreguesiaEscola.TabIndex = 0
        '
        'FlowLayoutPanel6
        '
        FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel6.Controls.Add(Label10)
        FlowLayoutPanel6.Controls.Add(Me.txtTelefone)
        FlowLayoutPanel6.Controls.Add(Label11)
        FlowLayoutPanel6.Controls.Add(Me.txtTelemovel)
        FlowLayoutPanel6.Controls.Add(Label12)
        FlowLayoutPanel6.Controls.Add(Me.txtFax)
        FlowLayoutPanel6.Controls.Add(Label13)
        FlowLayoutPanel6.Controls.Add(Me.txtEmail)
        FlowLayoutPanel6.Location = New System.Drawing.Point(12, 176)
        FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        FlowLayoutPanel6.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel6.TabIndex = 5
        FlowLayoutPanel6.WrapContents = False
        '
        'txtTelefone
        '
        Me.txtTelefone.AllowDrag = False
        Me.txtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTelefone.ForeColor = System.Drawing.Color.DimGray
        Me.txtTelefone.Location = New System.Drawing.Point(59, 3)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(100, 21)
        Me.txtTelefone.TabIndex = 0
        Me.txtTelefone.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTelemovel
        '
        Me.txtTelemovel.AllowDrag = False
        Me.txtTelemovel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtTelemovel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTelemovel.ForeColor = System.Drawing.Color.DimGray
        Me.txtTelemovel.Location = New System.Drawing.Point(268, 3)
        Me.txtTelemovel.Name = "txtTelemovel"
        Me.txtTelemovel.Size = New System.Drawing.Size(100, 21)
        Me.txtTelemovel.TabIndex = 0
        Me.txtTelemovel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFax
        '
        Me.txtFax.AllowDrag = False
        Me.txtFax.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtFax.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFax.ForeColor = System.Drawing.Color.DimGray
        Me.txtFax.Location = New System.Drawing.Point(445, 3)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(100, 21)
        Me.txtFax.TabIndex = 0
        Me.txtFax.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrag = False
        Me.txtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmail.Location = New System.Drawing.Point(641, 3)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(287, 20)
        Me.txtEmail.TabIndex = 0
        '
        'FlowLayoutPanel5
        '
        FlowLayoutPanel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel5.Controls.Add(Label8)
        FlowLayoutPanel5.Controls.Add(Me.txtMoradaEscola)
        FlowLayoutPanel5.Controls.Add(Label9)
        FlowLayoutPanel5.Controls.Add(Me.txt1ParteCodigoPostalEscola)
        FlowLayoutPanel5.Controls.Add(Me.txt2ParteCodigoPostalEscola)
        FlowLayoutPanel5.Controls.Add(Me.txtCodigoPostalLocalidade)
        FlowLayoutPanel5.Controls.Add(Me.btProcurarLocalidade)
        FlowLayoutPanel5.Location = New System.Drawing.Point(12, 146)
        FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        FlowLayoutPanel5.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel5.TabIndex = 4
        FlowLayoutPanel5.WrapContents = False
        '
        'txtMoradaEscola
        '
        Me.txtMoradaEscola.AllowDrag = False
        Me.txtMoradaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtMoradaEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMoradaEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txtMoradaEscola.Location = New System.Drawing.Point(59, 3)
        Me.txtMoradaEscola.Name = "txtMoradaEscola"
        Me.txtMoradaEscola.Size = New System.Drawing.Size(441, 21)
        Me.txtMoradaEscola.TabIndex = 0
        '
        'txt1ParteCodigoPostalEscola
        '
        Me.txt1ParteCodigoPostalEscola.AllowDrag = False
        Me.txt1ParteCodigoPostalEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txt1ParteCodigoPostalEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt1ParteCodigoPostalEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txt1ParteCodigoPostalEscola.Location = New System.Drawing.Point(577, 3)
        Me.txt1ParteCodigoPostalEscola.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 7, 0)
        Me.txt1ParteCodigoPostalEscola.Name = "txt1ParteCodigoPostalEscola"
        Me.txt1ParteCodigoPostalEscola.Size = New System.Drawing.Size(35, 21)
        Me.txt1ParteCodigoPostalEscola.TabIndex = 0
        Me.txt1ParteCodigoPostalEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2ParteCodigoPostalEscola
        '
        Me.txt2ParteCodigoPostalEscola.AllowDrag = False
        Me.txt2ParteCodigoPostalEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txt2ParteCodigoPostalEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt2ParteCodigoPostalEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txt2ParteCodigoPostalEscola.Location = New System.Drawing.Point(618, 3)
        Me.txt2ParteCodigoPostalEscola.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 7, 0)
        Me.txt2ParteCodigoPostalEscola.Name = "txt2ParteCodigoPostalEscola"
        Me.txt2ParteCodigoPostalEscola.Size = New System.Drawing.Size(27, 21)
        Me.txt2ParteCodigoPostalEscola.TabIndex = 0
        Me.txt2ParteCodigoPostalEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCodigoPostalLocalidade
        '
        Me.txtCodigoPostalLocalidade.AllowDrag = False
        Me.txtCodigoPostalLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtCodigoPostalLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoPostalLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoPostalLocalidade.Location = New System.Drawing.Point(651, 3)
        Me.txtCodigoPostalLocalidade.Name = "txtCodigoPostalLocalidade"
        Me.txtCodigoPostalLocalidade.Size = New System.Drawing.Size(246, 21)
        Me.txtCodigoPostalLocalidade.TabIndex = 0
        '
        'btProcurarLocalidade
        '
        Me.btProcurarLocalidade.BackColor = System.Drawing.Color.White
        Me.btProcurarLocalidade.Controls.Add(Me.Button2)
        Me.btProcurarLocalidade.Controls.Add(Me.Button10)
        Me.btProcurarLocalidade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurarLocalidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btProcurarLocalidade.Location = New System.Drawing.Point(903, 3)
        Me.btProcurarLocalidade.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.btProcurarLocalidade.Name = "btProcurarLocalidade"
        Me.btProcurarLocalidade.Size = New System.Drawing.Size(23, 23)
        Me.btProcurarLocalidade.TabIndex = 1
        Me.btProcurarLocalidade.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btProcurarLocalidade, "Seleccionar Localidade")
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Controls.Add(Me.Button6)
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(-23, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "+"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(-23, 17)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 25)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "+"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button10.Location = New System.Drawing.Point(-23, 17)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 25)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "+"
        '
        'FlowLayoutPanel4
        '
        FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel4.Controls.Add(Label7)
        FlowLayoutPanel4.Controls.Add(Me.txtNomeEscolaParaImpressao)
        FlowLayoutPanel4.Controls.Add(Label28)
        FlowLayoutPanel4.Controls.Add(Me.txtLocalidadeImpressoes)
        FlowLayoutPanel4.Location = New System.Drawing.Point(12, 117)
        FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        FlowLayoutPanel4.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel4.TabIndex = 3
        FlowLayoutPanel4.WrapContents = False
        '
        'txtNomeEscolaParaImpressao
        '
        Me.txtNomeEscolaParaImpressao.AllowDrag = False
        Me.txtNomeEscolaParaImpressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNomeEscolaParaImpressao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeEscolaParaImpressao.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeEscolaParaImpressao.Location = New System.Drawing.Point(182, 3)
        Me.txtNomeEscolaParaImpressao.Name = "txtNomeEscolaParaImpressao"
        Me.txtNomeEscolaParaImpressao.Size = New System.Drawing.Size(363, 20)
        Me.txtNomeEscolaParaImpressao.TabIndex = 0
        '
        'Label28
        '
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label28.Location = New System.Drawing.Point(551, 0)
        Label28.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(191, 23)
        Label28.TabIndex = 0
        Label28.Text = "Localidade da Escola para Impressões"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLocalidadeImpressoes
        '
        Me.txtLocalidadeImpressoes.AllowDrag = False
        Me.txtLocalidadeImpressoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtLocalidadeImpressoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtLocalidadeImpressoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtLocalidadeImpressoes.Location = New System.Drawing.Point(748, 3)
        Me.txtLocalidadeImpressoes.Name = "txtLocalidadeImpressoes"
        Me.txtLocalidadeImpressoes.Size = New System.Drawing.Size(180, 20)
        Me.txtLocalidadeImpressoes.TabIndex = 0
        '
        'FlowLayoutPanel3
        '
        FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel3.Controls.Add(Label6)
        FlowLayoutPanel3.Controls.Add(Me.cmbDireccaoRegionalEducacao)
        FlowLayoutPanel3.Controls.Add(Me.btnGuardar)
        FlowLayoutPanel3.Location = New System.Drawing.Point(12, 24)
        FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        FlowLayoutPanel3.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel3.TabIndex = 2
        FlowLayoutPanel3.WrapContents = False
        '
        'cmbDireccaoRegionalEducacao
        '
        Me.cmbDireccaoRegionalEducacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.cmbDireccaoRegionalEducacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDireccaoRegionalEducacao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDireccaoRegionalEducacao.Location = New System.Drawing.Point(157, 0)
        Me.cmbDireccaoRegionalEducacao.Name = "cmbDireccaoRegionalEducacao"
        Me.cmbDireccaoRegionalEducacao.Size = New System.Drawing.Size(189, 21)
        Me.cmbDireccaoRegionalEducacao.TabIndex = 0
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(351, 0)
        Me.btnGuardar.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.btnGuardar.Size = New System.Drawing.Size(23, 23)
        Me.btnGuardar.TabIndex = 2
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Gravar Dados da Escola")
        '
        'FlowLayoutPanel2
        '
        FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel2.Controls.Add(Label3)
        FlowLayoutPanel2.Controls.Add(Me.txtDescricaoPortaria)
        FlowLayoutPanel2.Controls.Add(Me.mkbDataPortaria)
        FlowLayoutPanel2.Controls.Add(Label4)
        FlowLayoutPanel2.Controls.Add(Me.txtObsPortaria)
        FlowLayoutPanel2.Location = New System.Drawing.Point(12, 87)
        FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        FlowLayoutPanel2.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel2.TabIndex = 1
        FlowLayoutPanel2.WrapContents = False
        '
        'txtDescricaoPortaria
        '
        Me.txtDescricaoPortaria.AllowDrag = False
        Me.txtDescricaoPortaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtDescricaoPortaria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoPortaria.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoPortaria.Location = New System.Drawing.Point(59, 3)
        Me.txtDescricaoPortaria.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 7, 0)
        Me.txtDescricaoPortaria.Name = "txtDescricaoPortaria"
        Me.txtDescricaoPortaria.Size = New System.Drawing.Size(145, 21)
        Me.txtDescricaoPortaria.TabIndex = 0
        Me.txtDescricaoPortaria.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'mkbDataPortaria
        '
        Me.mkbDataPortaria.BackColor = System.Drawing.Color.White
        Me.mkbDataPortaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.mkbDataPortaria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.mkbDataPortaria.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.mkbDataPortaria.ForeColor = System.Drawing.Color.DimGray
        Me.mkbDataPortaria.Location = New System.Drawing.Point(210, 0)
        Me.mkbDataPortaria.Name = "mkbDataPortaria"
        Me.mkbDataPortaria.Size = New System.Drawing.Size(81, 21)
        Me.mkbDataPortaria.TabIndex = 8
        Me.mkbDataPortaria.Text = "__-__-____"
        Me.mkbDataPortaria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtObsPortaria
        '
        Me.txtObsPortaria.AllowDrag = False
        Me.txtObsPortaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtObsPortaria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObsPortaria.ForeColor = System.Drawing.Color.DimGray
        Me.txtObsPortaria.Location = New System.Drawing.Point(361, 3)
        Me.txtObsPortaria.Name = "txtObsPortaria"
        Me.txtObsPortaria.Size = New System.Drawing.Size(561, 20)
        Me.txtObsPortaria.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel1.Controls.Add(Me.lblCodigoEscola)
        FlowLayoutPanel1.Controls.Add(Me.txt1ParteCodigoMISI)
        FlowLayoutPanel1.Controls.Add(Me.txt2ParteCodigoMISI)
        FlowLayoutPanel1.Controls.Add(Me.btEscolas)
        FlowLayoutPanel1.Controls.Add(Me.btEscolasClassifOrg)
        FlowLayoutPanel1.Controls.Add(Label2)
        FlowLayoutPanel1.Controls.Add(Me.txtNumeroCliente)
        FlowLayoutPanel1.Location = New System.Drawing.Point(12, 56)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel1.TabIndex = 0
        FlowLayoutPanel1.WrapContents = False
        '
        'lblCodigoEscola
        '
        Me.lblCodigoEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCodigoEscola.Location = New System.Drawing.Point(0, 0)
        Me.lblCodigoEscola.Name = "lblCodigoEscola"
        Me.lblCodigoEscola.Size = New System.Drawing.Size(195, 23)
        Me.lblCodigoEscola.TabIndex = 0
        Me.lblCodigoEscola.Text = "Código do Agrupamento/Escola (MISI)"
        Me.lblCodigoEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1ParteCodigoMISI
        '
        Me.txt1ParteCodigoMISI.AllowDrag = False
        Me.txt1ParteCodigoMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txt1ParteCodigoMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt1ParteCodigoMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txt1ParteCodigoMISI.Location = New System.Drawing.Point(195, 0)
        Me.txt1ParteCodigoMISI.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 7, 0)
        Me.txt1ParteCodigoMISI.Name = "txt1ParteCodigoMISI"
        Me.txt1ParteCodigoMISI.Size = New System.Drawing.Size(73, 21)
        Me.txt1ParteCodigoMISI.TabIndex = 0
        Me.txt1ParteCodigoMISI.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2ParteCodigoMISI
        '
        Me.txt2ParteCodigoMISI.AllowDrag = False
        Me.txt2ParteCodigoMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txt2ParteCodigoMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt2ParteCodigoMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txt2ParteCodigoMISI.Location = New System.Drawing.Point(278, 3)
        Me.txt2ParteCodigoMISI.Name = "txt2ParteCodigoMISI"
        Me.txt2ParteCodigoMISI.Size = New System.Drawing.Size(425, 21)
        Me.txt2ParteCodigoMISI.TabIndex = 0
        '
        'btEscolas
        '
        Me.btEscolas.BackColor = System.Drawing.Color.White
        Me.btEscolas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEscolas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btEscolas.Location = New System.Drawing.Point(711, 0)
        Me.btEscolas.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btEscolas.Name = "btEscolas"
        Me.btEscolas.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.btEscolas.Size = New System.Drawing.Size(23, 23)
        Me.btEscolas.TabIndex = 2
        Me.btEscolas.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btEscolas, "Inserir/Editar Escolas MISI")
        '
        'btEscolasClassifOrg
        '
        Me.btEscolasClassifOrg.BackColor = System.Drawing.Color.White
        Me.btEscolasClassifOrg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEscolasClassifOrg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btEscolasClassifOrg.Location = New System.Drawing.Point(739, 0)
        Me.btEscolasClassifOrg.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btEscolasClassifOrg.Name = "btEscolasClassifOrg"
        Me.btEscolasClassifOrg.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.btEscolasClassifOrg.Size = New System.Drawing.Size(41, 23)
        Me.btEscolasClassifOrg.TabIndex = 2
        Me.btEscolasClassifOrg.Text = "COE"
        Me.ToolTip1.SetToolTip(Me.btEscolasClassifOrg, "Classificações Orgânicas das escolas")
        Me.btEscolasClassifOrg.Visible = False
        '
        'txtNumeroCliente
        '
        Me.txtNumeroCliente.AllowDrag = False
        Me.txtNumeroCliente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNumeroCliente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroCliente.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroCliente.Location = New System.Drawing.Point(3, 30)
        Me.txtNumeroCliente.Name = "txtNumeroCliente"
        Me.txtNumeroCliente.Size = New System.Drawing.Size(121, 21)
        Me.txtNumeroCliente.TabIndex = 0
        Me.txtNumeroCliente.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(FlowLayoutPanel10)
        GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(3, 315)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(944, 56)
        GroupBox2.TabIndex = 0
        GroupBox2.TabStop = False
        GroupBox2.Text = " Órgão de Gestão  "
        '
        'FlowLayoutPanel10
        '
        FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel10.Controls.Add(Label22)
        FlowLayoutPanel10.Controls.Add(Me.cmbTipoOrgaoGestao)
        FlowLayoutPanel10.Controls.Add(Label23)
        FlowLayoutPanel10.Controls.Add(Me.txtNomeOrgaoGestao)
        FlowLayoutPanel10.Controls.Add(Label24)
        FlowLayoutPanel10.Controls.Add(Me.rbtOrgaoGestaoMasculino)
        FlowLayoutPanel10.Controls.Add(Me.rbtOrgaoGestaoFeminino)
        FlowLayoutPanel10.Location = New System.Drawing.Point(12, 23)
        FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        FlowLayoutPanel10.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel10.TabIndex = 0
        FlowLayoutPanel10.WrapContents = False
        '
        'cmbTipoOrgaoGestao
        '
        Me.cmbTipoOrgaoGestao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.cmbTipoOrgaoGestao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoOrgaoGestao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoOrgaoGestao.Location = New System.Drawing.Point(59, 3)
        Me.cmbTipoOrgaoGestao.Name = "cmbTipoOrgaoGestao"
        Me.cmbTipoOrgaoGestao.Size = New System.Drawing.Size(281, 21)
        Me.cmbTipoOrgaoGestao.TabIndex = 0
        '
        'txtNomeOrgaoGestao
        '
        Me.txtNomeOrgaoGestao.AllowDrag = False
        Me.txtNomeOrgaoGestao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNomeOrgaoGestao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeOrgaoGestao.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeOrgaoGestao.Location = New System.Drawing.Point(393, 3)
        Me.txtNomeOrgaoGestao.Name = "txtNomeOrgaoGestao"
        Me.txtNomeOrgaoGestao.Size = New System.Drawing.Size(285, 20)
        Me.txtNomeOrgaoGestao.TabIndex = 0
        '
        'rbtOrgaoGestaoMasculino
        '
        Me.rbtOrgaoGestaoMasculino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtOrgaoGestaoMasculino.ForeColor = System.Drawing.Color.DimGray
        Me.rbtOrgaoGestaoMasculino.Location = New System.Drawing.Point(725, 3)
        Me.rbtOrgaoGestaoMasculino.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.rbtOrgaoGestaoMasculino.Name = "rbtOrgaoGestaoMasculino"
        Me.rbtOrgaoGestaoMasculino.Size = New System.Drawing.Size(74, 24)
        Me.rbtOrgaoGestaoMasculino.TabIndex = 0
        Me.rbtOrgaoGestaoMasculino.Text = "Masculino"
        '
        'rbtOrgaoGestaoFeminino
        '
        Me.rbtOrgaoGestaoFeminino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtOrgaoGestaoFeminino.ForeColor = System.Drawing.Color.DimGray
        Me.rbtOrgaoGestaoFeminino.Location = New System.Drawing.Point(805, 3)
        Me.rbtOrgaoGestaoFeminino.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.rbtOrgaoGestaoFeminino.Name = "rbtOrgaoGestaoFeminino"
        Me.rbtOrgaoGestaoFeminino.Size = New System.Drawing.Size(75, 24)
        Me.rbtOrgaoGestaoFeminino.TabIndex = 0
        Me.rbtOrgaoGestaoFeminino.Text = "Feminino"
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(FlowLayoutPanel12)
        GroupBox3.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox3.Location = New System.Drawing.Point(3, 383)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(944, 56)
        GroupBox3.TabIndex = 0
        GroupBox3.TabStop = False
        GroupBox3.Text = "  Serviços Administrativos  "
        '
        'FlowLayoutPanel12
        '
        FlowLayoutPanel12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        FlowLayoutPanel12.Controls.Add(Label25)
        FlowLayoutPanel12.Controls.Add(Me.cmbTipoServicoAdministrativo)
        FlowLayoutPanel12.Controls.Add(Label26)
        FlowLayoutPanel12.Controls.Add(Me.txtNomeServicoAdministrativo)
        FlowLayoutPanel12.Controls.Add(Label27)
        FlowLayoutPanel12.Controls.Add(Me.rbtServicoAdministrativoMasculino)
        FlowLayoutPanel12.Controls.Add(Me.rbtServicoAdministrativoFeminino)
        FlowLayoutPanel12.Location = New System.Drawing.Point(12, 23)
        FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        FlowLayoutPanel12.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel12.TabIndex = 0
        FlowLayoutPanel12.WrapContents = False
        '
        'cmbTipoServicoAdministrativo
        '
        Me.cmbTipoServicoAdministrativo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.cmbTipoServicoAdministrativo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoServicoAdministrativo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoServicoAdministrativo.Location = New System.Drawing.Point(59, 3)
        Me.cmbTipoServicoAdministrativo.Name = "cmbTipoServicoAdministrativo"
        Me.cmbTipoServicoAdministrativo.Size = New System.Drawing.Size(281, 21)
        Me.cmbTipoServicoAdministrativo.TabIndex = 0
        '
        'txtNomeServicoAdministrativo
        '
        Me.txtNomeServicoAdministrativo.AllowDrag = False
        Me.txtNomeServicoAdministrativo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNomeServicoAdministrativo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeServicoAdministrativo.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeServicoAdministrativo.Location = New System.Drawing.Point(393, 3)
        Me.txtNomeServicoAdministrativo.Name = "txtNomeServicoAdministrativo"
        Me.txtNomeServicoAdministrativo.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.No
        Me.txtNomeServicoAdministrativo.Size = New System.Drawing.Size(285, 20)
        Me.txtNomeServicoAdministrativo.TabIndex = 0
        '
        'rbtServicoAdministrativoMasculino
        '
        Me.rbtServicoAdministrativoMasculino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtServicoAdministrativoMasculino.ForeColor = System.Drawing.Color.DimGray
        Me.rbtServicoAdministrativoMasculino.Location = New System.Drawing.Point(725, 3)
        Me.rbtServicoAdministrativoMasculino.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.rbtServicoAdministrativoMasculino.Name = "rbtServicoAdministrativoMasculino"
        Me.rbtServicoAdministrativoMasculino.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.rbtServicoAdministrativoMasculino.Size = New System.Drawing.Size(74, 24)
        Me.rbtServicoAdministrativoMasculino.TabIndex = 0
        Me.rbtServicoAdministrativoMasculino.Text = "Masculino"
        '
        'rbtServicoAdministrativoFeminino
        '
        Me.rbtServicoAdministrativoFeminino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtServicoAdministrativoFeminino.ForeColor = System.Drawing.Color.DimGray
        Me.rbtServicoAdministrativoFeminino.Location = New System.Drawing.Point(805, 3)
        Me.rbtServicoAdministrativoFeminino.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.rbtServicoAdministrativoFeminino.Name = "rbtServicoAdministrativoFeminino"
        Me.rbtServicoAdministrativoFeminino.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.rbtServicoAdministrativoFeminino.Size = New System.Drawing.Size(75, 24)
        Me.rbtServicoAdministrativoFeminino.TabIndex = 0
        Me.rbtServicoAdministrativoFeminino.Text = "Feminino"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(GroupBox4)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 442)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(950, 53)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox4
        '
        GroupBox4.Controls.Add(Label32)
        GroupBox4.Controls.Add(Label31)
        GroupBox4.Controls.Add(Me.rbtSexoTesoureiroM)
        GroupBox4.Controls.Add(Me.rbtSexoTesoureiroF)
        GroupBox4.Controls.Add(Me.txtNomeTesoureiro)
        GroupBox4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox4.Location = New System.Drawing.Point(0, 0)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(950, 53)
        GroupBox4.TabIndex = 0
        GroupBox4.TabStop = False
        GroupBox4.Text = "  Tesoureiro(a)  "
        '
        'Label32
        '
        Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label32.Location = New System.Drawing.Point(390, 22)
        Label32.Name = "Label32"
        Label32.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Label32.Size = New System.Drawing.Size(35, 23)
        Label32.TabIndex = 0
        Label32.Text = "Sexo:"
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label31.Location = New System.Drawing.Point(6, 23)
        Label31.Name = "Label31"
        Label31.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Label31.Size = New System.Drawing.Size(53, 23)
        Label31.TabIndex = 0
        Label31.Text = "Nome"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbtSexoTesoureiroM
        '
        Me.rbtSexoTesoureiroM.ForeColor = System.Drawing.Color.DimGray
        Me.rbtSexoTesoureiroM.Location = New System.Drawing.Point(427, 23)
        Me.rbtSexoTesoureiroM.Name = "rbtSexoTesoureiroM"
        Me.rbtSexoTesoureiroM.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.rbtSexoTesoureiroM.Size = New System.Drawing.Size(74, 24)
        Me.rbtSexoTesoureiroM.TabIndex = 0
        Me.rbtSexoTesoureiroM.Text = "Masculino"
        '
        'rbtSexoTesoureiroF
        '
        Me.rbtSexoTesoureiroF.ForeColor = System.Drawing.Color.DimGray
        Me.rbtSexoTesoureiroF.Location = New System.Drawing.Point(503, 23)
        Me.rbtSexoTesoureiroF.Name = "rbtSexoTesoureiroF"
        Me.rbtSexoTesoureiroF.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.rbtSexoTesoureiroF.Size = New System.Drawing.Size(75, 24)
        Me.rbtSexoTesoureiroF.TabIndex = 0
        Me.rbtSexoTesoureiroF.Text = "Feminino"
        '
        'txtNomeTesoureiro
        '
        Me.txtNomeTesoureiro.AllowDrag = False
        Me.txtNomeTesoureiro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(CType(System.Drawing.Color.DarkGray, System.Drawing.Color), System.Drawing.Color))
        Me.txtNomeTesoureiro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeTesoureiro.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeTesoureiro.Location = New System.Drawing.Point(62, 26)
        Me.txtNomeTesoureiro.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNomeTesoureiro.Name = "txtNomeTesoureiro"
        Me.txtNomeTesoureiro.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.No
        Me.txtNomeTesoureiro.Size = New System.Drawing.Size(321, 20)
        Me.txtNomeTesoureiro.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        TableLayoutPanel2.ColumnCount = 2
        TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 965.0!))
        TableLayoutPanel2.Controls.Add(Panel1, 1, 0)
        TableLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 2
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 495.0!))
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        TableLayoutPanel2.Size = New System.Drawing.Size(966, 505)
        TableLayoutPanel2.TabIndex = 1
        '
        'DadosEscola
        '
        Me.Controls.Add(TableLayoutPanel2)
        Me.Location = New System.Drawing.Point(15, 15)
        Me.Size = New System.Drawing.Size(966, 505)
        Panel1.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        FlowLayoutPanel9.ResumeLayout(False)
        FlowLayoutPanel8.ResumeLayout(False)
        FlowLayoutPanel7.ResumeLayout(False)
        FlowLayoutPanel6.ResumeLayout(False)
        FlowLayoutPanel5.ResumeLayout(False)
        Me.btProcurarLocalidade.ResumeLayout(False)
        Me.Button2.ResumeLayout(False)
        FlowLayoutPanel4.ResumeLayout(False)
        FlowLayoutPanel3.ResumeLayout(False)
        FlowLayoutPanel2.ResumeLayout(False)
        FlowLayoutPanel1.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        FlowLayoutPanel10.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        FlowLayoutPanel12.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
