Partial Class JVencimentoBase
    Inherits InovarMais.Core.Web.FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Dim Label26 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lblIRS = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalAA = New Gizmox.WebGUI.Forms.Label()
        Me.lblDataEfeitoDiasAA = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiasAA = New Gizmox.WebGUI.Forms.Label()
        Me.lblValorDiaAA = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalDiasAA = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.msktxtDataEfeitoDia = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtValorMesAltPosRemunAA = New TextBoxComVirgula()
        Me.msktxtDataEfeitoMes = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtNMesesAltPosRemunAA = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.msktxtDataEfeitoAltRemunAA = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorDias = New TextBoxComVirgula()
        Me.chkFacultativasR = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtNumeroMeses = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAlteracoesObrigFacultR = New TextBoxComVirgula()
        Me.txtTotalDias = New TextBoxComVirgula()
        Me.chkObrigatoriasR = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtTotalMeses = New TextBoxComVirgula()
        Me.txtValorMes = New TextBoxComVirgula()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtNumDiasTrabalho = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtVencimento = New TextBoxComVirgula()
        Me.txtAlteracoesObrigFacult = New TextBoxComVirgula()
        Me.DGFaltasDescontar = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTempos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorAlt = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtValorTotal = New TextBoxComVirgula()
        Me.txtValorProcessar = New TextBoxComVirgula()
        Me.DGRetroactivosCorrenteAno = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRetroactivos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgbtAbrir = New Gizmox.WebGUI.Forms.DataGridViewButtonColumn()
        Me.dgtDescontado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtA_Descontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiferenca = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtRetroactivos = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalDiferenca = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkObrigatorias = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFacultativas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtValorTotalAlteracoes = New TextBoxComVirgula()
        Me.txtValorProcessarAlteracoes = New TextBoxComVirgula()
        Me.txtRendimentosOutrasEscolas = New TextBoxComVirgula()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label23 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label24 = New Gizmox.WebGUI.Forms.Label()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        Label26 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGFaltasDescontar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGRetroactivosCorrenteAno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(95, 4)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(74, 23)
        Label1.TabIndex = 0
        Label1.Text = "Vencimento"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.White
        Label10.Location = New System.Drawing.Point(59, 218)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(191, 42)
        Label10.TabIndex = 3
        Label10.Text = "Vencimento"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(242, 161)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(97, 23)
        Label5.TabIndex = 0
        Label5.Text = "TOTAL"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(233, 185)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(107, 23)
        Label6.TabIndex = 0
        Label6.Text = "Valor a Processar"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label8.Location = New System.Drawing.Point(10, 51)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(225, 15)
        Label8.TabIndex = 0
        Label8.Text = "FALTAS A DESCONTAR:"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label7.Location = New System.Drawing.Point(7, 195)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(225, 23)
        Label7.TabIndex = 0
        Label7.Text = "RETROACTIVOS DO CORRENTE ANO:"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(66, 422)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(71, 23)
        Label11.TabIndex = 0
        Label11.Text = "TOTAL"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(323, 422)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(71, 23)
        Label12.TabIndex = 0
        Label12.Text = "TOTAL"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(9, 17)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(69, 23)
        Label15.TabIndex = 0
        Label15.Text = "Data Efeito"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(151, 17)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(59, 23)
        Label14.TabIndex = 0
        Label14.Text = "Nº Meses"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(242, 17)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(62, 23)
        Label16.TabIndex = 0
        Label16.Text = "Valor Mês"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(368, 17)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(56, 23)
        Label17.TabIndex = 0
        Label17.Text = "T. Meses"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(234, 4)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(185, 23)
        Label2.TabIndex = 0
        Label2.Text = "Rendimentos de Outras Escolas"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(3, 68)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(138, 19)
        Label3.TabIndex = 0
        Label3.Text = "Alteração pos. remun. :"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label13.Location = New System.Drawing.Point(10, 27)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(199, 19)
        Label13.TabIndex = 0
        Label13.Text = "ALT. POS. REMUN. CORRENTE ANO:"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label23.Location = New System.Drawing.Point(12, 5)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(53, 23)
        Label23.TabIndex = 0
        Label23.Text = "Nº Dias"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(9, 90)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(69, 23)
        Label4.TabIndex = 0
        Label4.Text = "Data Efeito"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label24.Location = New System.Drawing.Point(150, 91)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(59, 23)
        Label24.TabIndex = 0
        Label24.Text = "Nº Meses"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label25.Location = New System.Drawing.Point(237, 91)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(62, 23)
        Label25.TabIndex = 0
        Label25.Text = "Valor Mês"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label26.Location = New System.Drawing.Point(364, 91)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(56, 23)
        Label26.TabIndex = 0
        Label26.Text = "T. Meses"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIRS
        '
        Me.lblIRS.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblIRS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRS.ForeColor = System.Drawing.Color.White
        Me.lblIRS.Location = New System.Drawing.Point(251, 218)
        Me.lblIRS.Name = "lblIRS"
        Me.lblIRS.Size = New System.Drawing.Size(251, 42)
        Me.lblIRS.TabIndex = 3
        Me.lblIRS.Text = "IRS"
        Me.lblIRS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalAA
        '
        Me.lblTotalAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalAA.Location = New System.Drawing.Point(320, 58)
        Me.lblTotalAA.Name = "lblTotalAA"
        Me.lblTotalAA.Size = New System.Drawing.Size(97, 23)
        Me.lblTotalAA.TabIndex = 0
        Me.lblTotalAA.Text = "VALOR TOTAL"
        Me.lblTotalAA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataEfeitoDiasAA
        '
        Me.lblDataEfeitoDiasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDataEfeitoDiasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDataEfeitoDiasAA.Location = New System.Drawing.Point(9, 39)
        Me.lblDataEfeitoDiasAA.Name = "lblDataEfeitoDiasAA"
        Me.lblDataEfeitoDiasAA.Size = New System.Drawing.Size(69, 23)
        Me.lblDataEfeitoDiasAA.TabIndex = 0
        Me.lblDataEfeitoDiasAA.Text = "Data Efeito"
        Me.lblDataEfeitoDiasAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiasAA
        '
        Me.lblDiasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiasAA.Location = New System.Drawing.Point(151, 39)
        Me.lblDiasAA.Name = "lblDiasAA"
        Me.lblDiasAA.Size = New System.Drawing.Size(59, 23)
        Me.lblDiasAA.TabIndex = 0
        Me.lblDiasAA.Text = "Nº Dias"
        Me.lblDiasAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblValorDiaAA
        '
        Me.lblValorDiaAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValorDiaAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblValorDiaAA.Location = New System.Drawing.Point(242, 39)
        Me.lblValorDiaAA.Name = "lblValorDiaAA"
        Me.lblValorDiaAA.Size = New System.Drawing.Size(62, 23)
        Me.lblValorDiaAA.TabIndex = 0
        Me.lblValorDiaAA.Text = "Valor Dia"
        Me.lblValorDiaAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalDiasAA
        '
        Me.lblTotalDiasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalDiasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalDiasAA.Location = New System.Drawing.Point(368, 39)
        Me.lblTotalDiasAA.Name = "lblTotalDiasAA"
        Me.lblTotalDiasAA.Size = New System.Drawing.Size(56, 23)
        Me.lblTotalDiasAA.TabIndex = 0
        Me.lblTotalDiasAA.Text = "T. Dias"
        Me.lblTotalDiasAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(510, 3)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDataEfeitoDiasAA)
        Me.GroupBox1.Controls.Add(Label26)
        Me.GroupBox1.Controls.Add(Me.msktxtDataEfeitoDia)
        Me.GroupBox1.Controls.Add(Me.txtValorMesAltPosRemunAA)
        Me.GroupBox1.Controls.Add(Label15)
        Me.GroupBox1.Controls.Add(Me.lblDiasAA)
        Me.GroupBox1.Controls.Add(Label25)
        Me.GroupBox1.Controls.Add(Me.msktxtDataEfeitoMes)
        Me.GroupBox1.Controls.Add(Me.txtNMesesAltPosRemunAA)
        Me.GroupBox1.Controls.Add(Me.txtNumeroDias)
        Me.GroupBox1.Controls.Add(Label24)
        Me.GroupBox1.Controls.Add(Label4)
        Me.GroupBox1.Controls.Add(Me.lblValorDiaAA)
        Me.GroupBox1.Controls.Add(Me.msktxtDataEfeitoAltRemunAA)
        Me.GroupBox1.Controls.Add(Label14)
        Me.GroupBox1.Controls.Add(Me.txtTotalRetroactivosAnosEconomicoaAnteriores)
        Me.GroupBox1.Controls.Add(Me.txtValorDias)
        Me.GroupBox1.Controls.Add(Me.lblTotalAA)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(Me.lblTotalDiasAA)
        Me.GroupBox1.Controls.Add(Me.chkFacultativasR)
        Me.GroupBox1.Controls.Add(Me.txtNumeroMeses)
        Me.GroupBox1.Controls.Add(Me.txtAlteracoesObrigFacultR)
        Me.GroupBox1.Controls.Add(Me.txtTotalDias)
        Me.GroupBox1.Controls.Add(Me.chkObrigatoriasR)
        Me.GroupBox1.Controls.Add(Me.txtTotalMeses)
        Me.GroupBox1.Controls.Add(Label16)
        Me.GroupBox1.Controls.Add(Label17)
        Me.GroupBox1.Controls.Add(Me.txtValorMes)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 454)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(495, 116)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RETROACTIVOS DO ANO ECONÓMICO ANTERIOR"
        '
        'msktxtDataEfeitoDia
        '
        Me.msktxtDataEfeitoDia.AllowDrag = False
        Me.msktxtDataEfeitoDia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataEfeitoDia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataEfeitoDia.CustomStyle = "Masked"
        Me.msktxtDataEfeitoDia.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataEfeitoDia.Location = New System.Drawing.Point(78, 39)
        Me.msktxtDataEfeitoDia.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.msktxtDataEfeitoDia.Mask = "##-##-####"
        Me.msktxtDataEfeitoDia.Name = "msktxtDataEfeitoDia"
        Me.msktxtDataEfeitoDia.Size = New System.Drawing.Size(66, 20)
        Me.msktxtDataEfeitoDia.TabIndex = 0
        Me.msktxtDataEfeitoDia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorMesAltPosRemunAA
        '
        Me.txtValorMesAltPosRemunAA.AllowDrag = False
        Me.txtValorMesAltPosRemunAA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorMesAltPosRemunAA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorMesAltPosRemunAA.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorMesAltPosRemunAA.Location = New System.Drawing.Point(304, 94)
        Me.txtValorMesAltPosRemunAA.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorMesAltPosRemunAA.MaxLength = 8
        Me.txtValorMesAltPosRemunAA.Name = "txtValorMesAltPosRemunAA"
        Me.txtValorMesAltPosRemunAA.Size = New System.Drawing.Size(55, 20)
        Me.txtValorMesAltPosRemunAA.TabIndex = 6
        Me.txtValorMesAltPosRemunAA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'msktxtDataEfeitoMes
        '
        Me.msktxtDataEfeitoMes.AllowDrag = False
        Me.msktxtDataEfeitoMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataEfeitoMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataEfeitoMes.CustomStyle = "Masked"
        Me.msktxtDataEfeitoMes.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataEfeitoMes.Location = New System.Drawing.Point(78, 17)
        Me.msktxtDataEfeitoMes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.msktxtDataEfeitoMes.Mask = "##-##-####"
        Me.msktxtDataEfeitoMes.Name = "msktxtDataEfeitoMes"
        Me.msktxtDataEfeitoMes.Size = New System.Drawing.Size(66, 20)
        Me.msktxtDataEfeitoMes.TabIndex = 0
        Me.msktxtDataEfeitoMes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNMesesAltPosRemunAA
        '
        Me.txtNMesesAltPosRemunAA.AllowDrag = False
        Me.txtNMesesAltPosRemunAA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNMesesAltPosRemunAA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNMesesAltPosRemunAA.ForeColor = System.Drawing.Color.DimGray
        Me.txtNMesesAltPosRemunAA.Location = New System.Drawing.Point(210, 94)
        Me.txtNMesesAltPosRemunAA.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNMesesAltPosRemunAA.Name = "txtNMesesAltPosRemunAA"
        Me.txtNMesesAltPosRemunAA.Size = New System.Drawing.Size(22, 20)
        Me.txtNMesesAltPosRemunAA.TabIndex = 6
        Me.txtNMesesAltPosRemunAA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(210, 39)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(22, 20)
        Me.txtNumeroDias.TabIndex = 6
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'msktxtDataEfeitoAltRemunAA
        '
        Me.msktxtDataEfeitoAltRemunAA.AllowDrag = False
        Me.msktxtDataEfeitoAltRemunAA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataEfeitoAltRemunAA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataEfeitoAltRemunAA.CustomStyle = "Masked"
        Me.msktxtDataEfeitoAltRemunAA.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataEfeitoAltRemunAA.Location = New System.Drawing.Point(79, 92)
        Me.msktxtDataEfeitoAltRemunAA.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.msktxtDataEfeitoAltRemunAA.Mask = "##-##-####"
        Me.msktxtDataEfeitoAltRemunAA.Name = "msktxtDataEfeitoAltRemunAA"
        Me.msktxtDataEfeitoAltRemunAA.Size = New System.Drawing.Size(66, 20)
        Me.msktxtDataEfeitoAltRemunAA.TabIndex = 0
        Me.msktxtDataEfeitoAltRemunAA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.msktxtDataEfeitoAltRemunAA, "Data de efeito")
        '
        'txtTotalRetroactivosAnosEconomicoaAnteriores
        '
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.AllowDrag = False
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.Location = New System.Drawing.Point(424, 61)
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.Name = "txtTotalRetroactivosAnosEconomicoaAnteriores"
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.ReadOnly = True
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.Size = New System.Drawing.Size(62, 20)
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.TabIndex = 6
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorDias
        '
        Me.txtValorDias.AllowDrag = False
        Me.txtValorDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorDias.Location = New System.Drawing.Point(304, 39)
        Me.txtValorDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorDias.MaxLength = 8
        Me.txtValorDias.Name = "txtValorDias"
        Me.txtValorDias.Size = New System.Drawing.Size(55, 20)
        Me.txtValorDias.TabIndex = 6
        Me.txtValorDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'chkFacultativasR
        '
        Me.chkFacultativasR.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkFacultativasR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkFacultativasR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFacultativasR.Location = New System.Drawing.Point(246, 72)
        Me.chkFacultativasR.Name = "chkFacultativasR"
        Me.chkFacultativasR.Size = New System.Drawing.Size(94, 17)
        Me.chkFacultativasR.TabIndex = 8
        Me.chkFacultativasR.Text = "Facultativa"
        '
        'txtNumeroMeses
        '
        Me.txtNumeroMeses.AllowDrag = False
        Me.txtNumeroMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroMeses.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroMeses.Location = New System.Drawing.Point(210, 17)
        Me.txtNumeroMeses.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroMeses.Name = "txtNumeroMeses"
        Me.txtNumeroMeses.Size = New System.Drawing.Size(22, 20)
        Me.txtNumeroMeses.TabIndex = 6
        Me.txtNumeroMeses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtAlteracoesObrigFacultR
        '
        Me.txtAlteracoesObrigFacultR.AllowDrag = False
        Me.txtAlteracoesObrigFacultR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigFacultR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesObrigFacultR.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigFacultR.Location = New System.Drawing.Point(423, 93)
        Me.txtAlteracoesObrigFacultR.MaxLength = 8
        Me.txtAlteracoesObrigFacultR.Name = "txtAlteracoesObrigFacultR"
        Me.txtAlteracoesObrigFacultR.Size = New System.Drawing.Size(62, 20)
        Me.txtAlteracoesObrigFacultR.TabIndex = 6
        Me.txtAlteracoesObrigFacultR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDias
        '
        Me.txtTotalDias.AllowDrag = False
        Me.txtTotalDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDias.Location = New System.Drawing.Point(424, 39)
        Me.txtTotalDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalDias.MaxLength = 8
        Me.txtTotalDias.Name = "txtTotalDias"
        Me.txtTotalDias.Size = New System.Drawing.Size(62, 20)
        Me.txtTotalDias.TabIndex = 6
        Me.txtTotalDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'chkObrigatoriasR
        '
        Me.chkObrigatoriasR.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkObrigatoriasR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkObrigatoriasR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkObrigatoriasR.Location = New System.Drawing.Point(148, 72)
        Me.chkObrigatoriasR.Name = "chkObrigatoriasR"
        Me.chkObrigatoriasR.Size = New System.Drawing.Size(94, 17)
        Me.chkObrigatoriasR.TabIndex = 8
        Me.chkObrigatoriasR.Text = "Obrigatória"
        '
        'txtTotalMeses
        '
        Me.txtTotalMeses.AllowDrag = False
        Me.txtTotalMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalMeses.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalMeses.Location = New System.Drawing.Point(424, 17)
        Me.txtTotalMeses.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalMeses.MaxLength = 8
        Me.txtTotalMeses.Name = "txtTotalMeses"
        Me.txtTotalMeses.Size = New System.Drawing.Size(62, 20)
        Me.txtTotalMeses.TabIndex = 6
        Me.txtTotalMeses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorMes
        '
        Me.txtValorMes.AllowDrag = False
        Me.txtValorMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorMes.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorMes.Location = New System.Drawing.Point(304, 17)
        Me.txtValorMes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorMes.MaxLength = 8
        Me.txtValorMes.Name = "txtValorMes"
        Me.txtValorMes.Size = New System.Drawing.Size(55, 20)
        Me.txtValorMes.TabIndex = 6
        Me.txtValorMes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumDiasTrabalho
        '
        Me.txtNumDiasTrabalho.AllowDrag = False
        Me.txtNumDiasTrabalho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDiasTrabalho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDiasTrabalho.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDiasTrabalho.Location = New System.Drawing.Point(61, 6)
        Me.txtNumDiasTrabalho.MaxLength = 8
        Me.txtNumDiasTrabalho.Name = "txtNumDiasTrabalho"
        Me.txtNumDiasTrabalho.Size = New System.Drawing.Size(27, 20)
        Me.txtNumDiasTrabalho.TabIndex = 6
        Me.txtNumDiasTrabalho.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumDiasTrabalho, "Número de Dias de Trabalho")
        '
        'txtVencimento
        '
        Me.txtVencimento.AllowDrag = False
        Me.txtVencimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencimento.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencimento.Location = New System.Drawing.Point(171, 5)
        Me.txtVencimento.MaxLength = 8
        Me.txtVencimento.Name = "txtVencimento"
        Me.txtVencimento.Size = New System.Drawing.Size(57, 20)
        Me.txtVencimento.TabIndex = 6
        Me.txtVencimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtAlteracoesObrigFacult
        '
        Me.txtAlteracoesObrigFacult.AllowDrag = False
        Me.txtAlteracoesObrigFacult.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigFacult.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesObrigFacult.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigFacult.Location = New System.Drawing.Point(425, 28)
        Me.txtAlteracoesObrigFacult.MaxLength = 8
        Me.txtAlteracoesObrigFacult.Name = "txtAlteracoesObrigFacult"
        Me.txtAlteracoesObrigFacult.Size = New System.Drawing.Size(81, 20)
        Me.txtAlteracoesObrigFacult.TabIndex = 6
        Me.txtAlteracoesObrigFacult.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DGFaltasDescontar
        '
        Me.DGFaltasDescontar.AllowDrag = False
        Me.DGFaltasDescontar.AllowUserToAddRows = False
        Me.DGFaltasDescontar.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltasDescontar.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFaltasDescontar.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGFaltasDescontar.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltasDescontar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGFaltasDescontar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGFaltasDescontar.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltasDescontar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFaltasDescontar.ColumnHeadersHeight = 26
        Me.DGFaltasDescontar.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubrica, Me.dgtDias, Me.dgtTempos, Me.dgtValor, Me.dgtValorAlt})
        Me.DGFaltasDescontar.ItemsPerPage = 30
        Me.DGFaltasDescontar.Location = New System.Drawing.Point(9, 68)
        Me.DGFaltasDescontar.Name = "DGFaltasDescontar"
        Me.DGFaltasDescontar.ReadOnly = True
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltasDescontar.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFaltasDescontar.RowHeadersVisible = False
        Me.DGFaltasDescontar.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFaltasDescontar.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFaltasDescontar.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltasDescontar.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltasDescontar.Size = New System.Drawing.Size(493, 94)
        Me.DGFaltasDescontar.TabIndex = 0
        Me.DGFaltasDescontar.UseInternalPaging = False
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtRubrica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica.HeaderText = "Tipo"
        Me.dgtRubrica.MinimumWidth = 10
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        Me.dgtRubrica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtRubrica.Width = 220
        '
        'dgtDias
        '
        Me.dgtDias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDias.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDias.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDias.HeaderText = "Dias"
        Me.dgtDias.Name = "dgtDias"
        Me.dgtDias.ReadOnly = True
        Me.dgtDias.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDias.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDias.Width = 60
        '
        'dgtTempos
        '
        Me.dgtTempos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtTempos.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtTempos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTempos.HeaderText = "Tempos"
        Me.dgtTempos.MinimumWidth = 40
        Me.dgtTempos.Name = "dgtTempos"
        Me.dgtTempos.ReadOnly = True
        Me.dgtTempos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTempos.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTempos.Width = 63
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "V. Venc."
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtValor.Width = 75
        '
        'dgtValorAlt
        '
        Me.dgtValorAlt.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgtValorAlt.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtValorAlt.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorAlt.HeaderText = "V. Alter."
        Me.dgtValorAlt.Name = "dgtValorAlt"
        Me.dgtValorAlt.ReadOnly = True
        Me.dgtValorAlt.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorAlt.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtValorAlt.Width = 75
        '
        'txtValorTotal
        '
        Me.txtValorTotal.AllowDrag = False
        Me.txtValorTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal.Location = New System.Drawing.Point(345, 164)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.Size = New System.Drawing.Size(75, 20)
        Me.txtValorTotal.TabIndex = 6
        Me.txtValorTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorProcessar
        '
        Me.txtValorProcessar.AllowDrag = False
        Me.txtValorProcessar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorProcessar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorProcessar.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorProcessar.Location = New System.Drawing.Point(345, 186)
        Me.txtValorProcessar.Name = "txtValorProcessar"
        Me.txtValorProcessar.Size = New System.Drawing.Size(75, 20)
        Me.txtValorProcessar.TabIndex = 6
        Me.txtValorProcessar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DGRetroactivosCorrenteAno
        '
        Me.DGRetroactivosCorrenteAno.AllowDrag = False
        Me.DGRetroactivosCorrenteAno.AllowUserToAddRows = False
        Me.DGRetroactivosCorrenteAno.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRetroactivosCorrenteAno.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGRetroactivosCorrenteAno.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGRetroactivosCorrenteAno.BackgroundColor = System.Drawing.Color.White
        Me.DGRetroactivosCorrenteAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGRetroactivosCorrenteAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGRetroactivosCorrenteAno.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRetroactivosCorrenteAno.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGRetroactivosCorrenteAno.ColumnHeadersHeight = 26
        Me.DGRetroactivosCorrenteAno.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtMes, Me.dgtVencimento, Me.dgtRetroactivos, Me.dgbtAbrir, Me.dgtDescontado, Me.dgtA_Descontar, Me.dgtDiferenca})
        Me.DGRetroactivosCorrenteAno.ItemsPerPage = 30
        Me.DGRetroactivosCorrenteAno.Location = New System.Drawing.Point(9, 261)
        Me.DGRetroactivosCorrenteAno.Name = "DGRetroactivosCorrenteAno"
        Me.DGRetroactivosCorrenteAno.ReadOnly = True
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRetroactivosCorrenteAno.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGRetroactivosCorrenteAno.RowHeadersVisible = False
        Me.DGRetroactivosCorrenteAno.RowHeadersWidth = 50
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRetroactivosCorrenteAno.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGRetroactivosCorrenteAno.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRetroactivosCorrenteAno.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRetroactivosCorrenteAno.Size = New System.Drawing.Size(493, 163)
        Me.DGRetroactivosCorrenteAno.TabIndex = 0
        Me.DGRetroactivosCorrenteAno.UseInternalPaging = False
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtMes.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtMes.Width = 50
        '
        'dgtVencimento
        '
        Me.dgtVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtVencimento.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtVencimento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtVencimento.HeaderText = "Vencimento"
        Me.dgtVencimento.Name = "dgtVencimento"
        Me.dgtVencimento.ReadOnly = True
        Me.dgtVencimento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtVencimento.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtVencimento.Width = 84
        '
        'dgtRetroactivos
        '
        Me.dgtRetroactivos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.NullValue = Nothing
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtRetroactivos.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtRetroactivos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRetroactivos.HeaderText = "Retroact."
        Me.dgtRetroactivos.Name = "dgtRetroactivos"
        Me.dgtRetroactivos.ReadOnly = True
        Me.dgtRetroactivos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtRetroactivos.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtRetroactivos.Width = 84
        '
        'dgbtAbrir
        '
        Me.dgbtAbrir.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgbtAbrir.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgbtAbrir.HeaderText = " "
        Me.dgbtAbrir.Name = "dgbtAbrir"
        Me.dgbtAbrir.ReadOnly = True
        Me.dgbtAbrir.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgbtAbrir.Text = "+"
        Me.dgbtAbrir.ToolTipText = "Abrir Retroactivos do Vencimento Base"
        Me.dgbtAbrir.Width = 23
        '
        'dgtDescontado
        '
        Me.dgtDescontado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.NullValue = Nothing
        DataGridViewCellStyle17.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtDescontado.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtDescontado.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescontado.HeaderText = "Descontado"
        Me.dgtDescontado.Name = "dgtDescontado"
        Me.dgtDescontado.ReadOnly = True
        Me.dgtDescontado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDescontado.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDescontado.Width = 84
        '
        'dgtA_Descontar
        '
        Me.dgtA_Descontar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.NullValue = Nothing
        DataGridViewCellStyle18.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtA_Descontar.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtA_Descontar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtA_Descontar.HeaderText = "A Descontar"
        Me.dgtA_Descontar.Name = "dgtA_Descontar"
        Me.dgtA_Descontar.ReadOnly = True
        Me.dgtA_Descontar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtA_Descontar.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtA_Descontar.Width = 84
        '
        'dgtDiferenca
        '
        Me.dgtDiferenca.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.NullValue = Nothing
        DataGridViewCellStyle19.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtDiferenca.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtDiferenca.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiferenca.HeaderText = "Diferença"
        Me.dgtDiferenca.Name = "dgtDiferenca"
        Me.dgtDiferenca.ReadOnly = True
        Me.dgtDiferenca.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiferenca.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiferenca.Width = 73
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 192
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtRetroactivos
        '
        Me.txtRetroactivos.AllowDrag = False
        Me.txtRetroactivos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivos.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivos.Location = New System.Drawing.Point(143, 425)
        Me.txtRetroactivos.Name = "txtRetroactivos"
        Me.txtRetroactivos.ReadOnly = True
        Me.txtRetroactivos.Size = New System.Drawing.Size(85, 20)
        Me.txtRetroactivos.TabIndex = 6
        Me.txtRetroactivos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDiferenca
        '
        Me.txtTotalDiferenca.AllowDrag = False
        Me.txtTotalDiferenca.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDiferenca.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDiferenca.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDiferenca.Location = New System.Drawing.Point(402, 425)
        Me.txtTotalDiferenca.Name = "txtTotalDiferenca"
        Me.txtTotalDiferenca.ReadOnly = True
        Me.txtTotalDiferenca.Size = New System.Drawing.Size(83, 20)
        Me.txtTotalDiferenca.TabIndex = 6
        Me.txtTotalDiferenca.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'chkObrigatorias
        '
        Me.chkObrigatorias.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkObrigatorias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkObrigatorias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkObrigatorias.Location = New System.Drawing.Point(215, 31)
        Me.chkObrigatorias.Name = "chkObrigatorias"
        Me.chkObrigatorias.Size = New System.Drawing.Size(92, 17)
        Me.chkObrigatorias.TabIndex = 8
        Me.chkObrigatorias.Text = "Obrigatória"
        '
        'chkFacultativas
        '
        Me.chkFacultativas.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkFacultativas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkFacultativas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFacultativas.Location = New System.Drawing.Point(326, 32)
        Me.chkFacultativas.Name = "chkFacultativas"
        Me.chkFacultativas.Size = New System.Drawing.Size(90, 17)
        Me.chkFacultativas.TabIndex = 8
        Me.chkFacultativas.Text = "Facultativa"
        '
        'txtValorTotalAlteracoes
        '
        Me.txtValorTotalAlteracoes.AllowDrag = False
        Me.txtValorTotalAlteracoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotalAlteracoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotalAlteracoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotalAlteracoes.Location = New System.Drawing.Point(425, 164)
        Me.txtValorTotalAlteracoes.Name = "txtValorTotalAlteracoes"
        Me.txtValorTotalAlteracoes.ReadOnly = True
        Me.txtValorTotalAlteracoes.Size = New System.Drawing.Size(75, 20)
        Me.txtValorTotalAlteracoes.TabIndex = 6
        Me.txtValorTotalAlteracoes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorProcessarAlteracoes
        '
        Me.txtValorProcessarAlteracoes.AllowDrag = False
        Me.txtValorProcessarAlteracoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorProcessarAlteracoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorProcessarAlteracoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorProcessarAlteracoes.Location = New System.Drawing.Point(425, 186)
        Me.txtValorProcessarAlteracoes.Name = "txtValorProcessarAlteracoes"
        Me.txtValorProcessarAlteracoes.Size = New System.Drawing.Size(75, 20)
        Me.txtValorProcessarAlteracoes.TabIndex = 6
        Me.txtValorProcessarAlteracoes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRendimentosOutrasEscolas
        '
        Me.txtRendimentosOutrasEscolas.AllowDrag = False
        Me.txtRendimentosOutrasEscolas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRendimentosOutrasEscolas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRendimentosOutrasEscolas.ForeColor = System.Drawing.Color.DimGray
        Me.txtRendimentosOutrasEscolas.Location = New System.Drawing.Point(425, 5)
        Me.txtRendimentosOutrasEscolas.MaxLength = 8
        Me.txtRendimentosOutrasEscolas.Name = "txtRendimentosOutrasEscolas"
        Me.txtRendimentosOutrasEscolas.Size = New System.Drawing.Size(81, 20)
        Me.txtRendimentosOutrasEscolas.TabIndex = 6
        Me.txtRendimentosOutrasEscolas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JVencimentoBase
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtNumDiasTrabalho)
        Me.Controls.Add(Label23)
        Me.Controls.Add(Me.txtVencimento)
        Me.Controls.Add(Me.chkObrigatorias)
        Me.Controls.Add(Me.txtAlteracoesObrigFacult)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Me.chkFacultativas)
        Me.Controls.Add(Me.txtRendimentosOutrasEscolas)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtValorProcessarAlteracoes)
        Me.Controls.Add(Me.txtValorTotalAlteracoes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtTotalDiferenca)
        Me.Controls.Add(Me.txtRetroactivos)
        Me.Controls.Add(Me.DGRetroactivosCorrenteAno)
        Me.Controls.Add(Me.lblIRS)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.txtValorProcessar)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtValorTotal)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Me.DGFaltasDescontar)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Label12)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(537, 573)
        Me.Text = "VENCIMENTO BASE"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGFaltasDescontar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGRetroactivosCorrenteAno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
