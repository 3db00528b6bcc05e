Partial Class TabFiscal
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCGA As TextBoxComVirgula
    Friend WithEvents txtSS As TextBoxComVirgula
    Friend WithEvents dgtValorOuPercentagem As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataLimite As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtEscalao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtRendimento As TextBoxComVirgula
    Friend WithEvents txtRendimento_Escalao As TextBoxComVirgula
    Friend WithEvents TextBox18 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbGravidez As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRegimeMonoparental As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents dgtIdade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbDeficiente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckbAbonar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GroupBox5 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents chkCGA As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtNumeroSS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents chkSubRef6 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSubRef5 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSubRef4 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSubRef3 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSubRef2 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkIsentoIRS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbTipoRendimentoIRS As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblIBAN As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIBAN_MT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtIban_MT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSwift_MT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIFMT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNIFMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValorSubRefMT As TextBoxComVirgula
    Friend WithEvents chkRecebeMT As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
        Me.LLLog = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TxtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_TxtNIF As New Gizmox.WebGUI.Forms.Label With {.Text = "NIF", .AutoSize = True, .Location = New System.Drawing.Point(8, 21)}
        Me.TxtNIB = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_TxtNIB As New Gizmox.WebGUI.Forms.Label With {.Text = "NIB", .AutoSize = True, .Location = New System.Drawing.Point(308, 21)}
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblIBAN = New Gizmox.WebGUI.Forms.Label()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_txtSwift As New Gizmox.WebGUI.Forms.Label With {.Text = "SWIFT", .AutoSize = True, .Location = New System.Drawing.Point(308, 47)}
        Me.cmbTipoRendimentoIRS = New Gizmox.WebGUI.Forms.ComboBox()
        Dim lbl_cmbTipoRendimentoIRS As New Gizmox.WebGUI.Forms.Label With {.Text = "Tipo de rendimento", .AutoSize = True, .Location = New System.Drawing.Point(8, 73)}
        Me.TxtTaxaIRS = New TextBoxComVirgula()
        Dim lbl_TxtTaxaIRS As New Gizmox.WebGUI.Forms.Label With {.Text = "Taxa de IRS", .AutoSize = True, .Location = New System.Drawing.Point(308, 73)}
        Me.chkIsentoIRS = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TxtNumeroTitulares = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_TxtNumeroTitulares As New Gizmox.WebGUI.Forms.Label With {.Text = "N.º de titulares", .AutoSize = True, .Location = New System.Drawing.Point(308, 99)}
        Me.TxtNumeroDependentes = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_TxtNumeroDependentes As New Gizmox.WebGUI.Forms.Label With {.Text = "N.º de dependentes", .AutoSize = True, .Location = New System.Drawing.Point(8, 125)}
        Me.TxtNumeroDependentesDeficientes = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_TxtNumeroDependentesDeficientes As New Gizmox.WebGUI.Forms.Label With {.Text = "Dependentes deficientes", .AutoSize = True, .Location = New System.Drawing.Point(308, 125)}
        Me.CmbDeclaranteDeficiente = New Gizmox.WebGUI.Forms.ComboBox()
        Dim lbl_CmbDeclaranteDeficiente As New Gizmox.WebGUI.Forms.Label With {.Text = "Declarante deficiente", .AutoSize = True, .Location = New System.Drawing.Point(8, 151)}
        Me.txtGrauIncapacidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblGrauIncapacidade = New Gizmox.WebGUI.Forms.Label()
        Me.cmbConjugueDef = New Gizmox.WebGUI.Forms.ComboBox()
        Dim lbl_cmbConjugueDef As New Gizmox.WebGUI.Forms.Label With {.Text = "Cônjuge deficiente", .AutoSize = True, .Location = New System.Drawing.Point(8, 177)}
        Me.cmbOrigemIRS = New Gizmox.WebGUI.Forms.ComboBox()
        Dim lbl_cmbOrigemIRS As New Gizmox.WebGUI.Forms.Label With {.Text = "Tabela de IRS", .AutoSize = True, .Location = New System.Drawing.Point(308, 177)}
        Me.chkIRSJovem = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbReducaoIRSJovem = New Gizmox.WebGUI.Forms.ComboBox()
        Dim lbl_cmbReducaoIRSJovem As New Gizmox.WebGUI.Forms.Label With {.Text = "Redução IRS Jovem", .AutoSize = True, .Location = New System.Drawing.Point(308, 203)}
        Me.chkIRSArt12A = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkIRSCreditoHabit = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbAdicionalParcelaAbat = New Gizmox.WebGUI.Forms.ComboBox()
        Dim lbl_cmbAdicionalParcelaAbat As New Gizmox.WebGUI.Forms.Label With {.Text = "Adicional parcela a abater", .AutoSize = True, .Location = New System.Drawing.Point(8, 255)}
        Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.chkCGA = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtCGA = New TextBoxComVirgula()
        Dim lbl_txtCGA As New Gizmox.WebGUI.Forms.Label With {.Text = "Taxa CGA", .AutoSize = True, .Location = New System.Drawing.Point(308, 21)}
        Me.chkSS = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtSS = New TextBoxComVirgula()
        Dim lbl_txtSS As New Gizmox.WebGUI.Forms.Label With {.Text = "Taxa SS", .AutoSize = True, .Location = New System.Drawing.Point(308, 47)}
        Me.txtNumeroSS = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_txtNumeroSS As New Gizmox.WebGUI.Forms.Label With {.Text = "N.º beneficiário", .AutoSize = True, .Location = New System.Drawing.Point(8, 73)}
        Me.GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.chkSubRef2 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkSubRef3 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkSubRef4 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkSubRef5 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkSubRef6 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtValorSubRefMT = New TextBoxComVirgula()
        Me.lblValorFixoSubRef = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtRendimento = New TextBoxComVirgula()
        Dim lbl_txtRendimento As New Gizmox.WebGUI.Forms.Label With {.Text = "Rendimento do agregado", .AutoSize = True, .Location = New System.Drawing.Point(8, 21)}
        Me.txtRendimento_Escalao = New TextBoxComVirgula()
        Dim lbl_txtRendimento_Escalao As New Gizmox.WebGUI.Forms.Label With {.Text = "Rendimento de referência", .AutoSize = True, .Location = New System.Drawing.Point(308, 21)}
        Me.txtEscalao = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_txtEscalao As New Gizmox.WebGUI.Forms.Label With {.Text = "Escalão", .AutoSize = True, .Location = New System.Drawing.Point(8, 47)}
        Me.TextBox18 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ckbGravidez = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRegimeMonoparental = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbAbonadoPorEstaEscola = New Gizmox.WebGUI.Forms.CheckBox()
        Me.GBSFN = New Gizmox.WebGUI.Forms.GroupBox()
        Me.chkSFNDuodecimos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblPerct1 = New Gizmox.WebGUI.Forms.Label()
        Me.lblPerct2 = New Gizmox.WebGUI.Forms.Label()
        Me.lblEx = New Gizmox.WebGUI.Forms.Label()
        Me.lblEx1 = New Gizmox.WebGUI.Forms.Label()
        Me.pnlSFNemSTD = New Gizmox.WebGUI.Forms.Panel()
        Me.chkNatalSTD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFeriasSTD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.GBTipoVencimentoMultimoeda = New Gizmox.WebGUI.Forms.GroupBox()
        Me.cmbTipoVencimento = New Gizmox.WebGUI.Forms.ComboBox()
        Dim lbl_cmbTipoVencimento As New Gizmox.WebGUI.Forms.Label With {.Text = "Tipo de vencimento", .AutoSize = True, .Location = New System.Drawing.Point(8, 21)}
        Me.txtVencBasePT = New TextBoxComVirgula()
        Me.lblVencPT = New Gizmox.WebGUI.Forms.Label()
        Me.txtNIFMT = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblNIFMT = New Gizmox.WebGUI.Forms.Label()
        Me.txtIban_MT = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblIBAN_MT = New Gizmox.WebGUI.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label() : Me.Label38 = New System.Windows.Forms.Label()
        Me.txtSwift_MT = New Gizmox.WebGUI.Forms.TextBox()
        Dim lbl_txtSwift_MT As New Gizmox.WebGUI.Forms.Label With {.Text = "SWIFT", .AutoSize = True, .Location = New System.Drawing.Point(8, 73)}
        Me.chkRecebeMT = New Gizmox.WebGUI.Forms.CheckBox()
        Dim GB_DGDescontos As New Gizmox.WebGUI.Forms.GroupBox With {.Text = "Descontos", .Size = New System.Drawing.Size(610, 150)}
        Me.DGDescontos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.CmdAdicionarDesconto = New Gizmox.WebGUI.Forms.Button()
        Me.CmdRemoverDesconto = New Gizmox.WebGUI.Forms.Button()
        Me.dgtNumeroBeneficiario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontoVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorOuPercentagem = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataLimite = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtPK_PessoalDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Dim GB_DGDescendentes As New Gizmox.WebGUI.Forms.GroupBox With {.Text = "Descendentes", .Size = New System.Drawing.Size(610, 150)}
        Me.DGDescendentes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.CmdAdicionarDescendente = New Gizmox.WebGUI.Forms.Button()
        Me.CmdRemoverDescendente = New Gizmox.WebGUI.Forms.Button()
        Me.dgtDataNascimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIdade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeDescendente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbDeficiente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckbAbonar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.txtPK_PessoalDescente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox1.Text = "Dados bancários e IRS"
        Me.GroupBox1.Controls.Add(lbl_TxtNIF)
        Me.TxtNIF.Location = New System.Drawing.Point(148, 18) : Me.TxtNIF.Size = New System.Drawing.Size(150, 20)
        Me.TxtNIF.Name = "TxtNIF"
        Me.GroupBox1.Controls.Add(Me.TxtNIF)
        Me.GroupBox1.Controls.Add(lbl_TxtNIB)
        Me.TxtNIB.Location = New System.Drawing.Point(448, 18) : Me.TxtNIB.Size = New System.Drawing.Size(150, 20)
        Me.TxtNIB.Name = "TxtNIB"
        Me.GroupBox1.Controls.Add(Me.TxtNIB)
        Me.lblIBAN.Location = New System.Drawing.Point(8, 47) : Me.lblIBAN.AutoSize = True : Me.lblIBAN.Name = "lblIBAN"
        Me.GroupBox1.Controls.Add(Me.lblIBAN)
        Me.txtIban.Location = New System.Drawing.Point(148, 44) : Me.txtIban.Size = New System.Drawing.Size(150, 20)
        Me.txtIban.Name = "txtIban"
        Me.GroupBox1.Controls.Add(Me.txtIban)
        Me.GroupBox1.Controls.Add(lbl_txtSwift)
        Me.txtSwift.Location = New System.Drawing.Point(448, 44) : Me.txtSwift.Size = New System.Drawing.Size(150, 20)
        Me.txtSwift.Name = "txtSwift"
        Me.GroupBox1.Controls.Add(Me.txtSwift)
        Me.GroupBox1.Controls.Add(lbl_cmbTipoRendimentoIRS)
        Me.cmbTipoRendimentoIRS.Location = New System.Drawing.Point(148, 70) : Me.cmbTipoRendimentoIRS.Size = New System.Drawing.Size(150, 20)
        Me.cmbTipoRendimentoIRS.Name = "cmbTipoRendimentoIRS"
        Me.GroupBox1.Controls.Add(Me.cmbTipoRendimentoIRS)
        Me.GroupBox1.Controls.Add(lbl_TxtTaxaIRS)
        Me.TxtTaxaIRS.Location = New System.Drawing.Point(448, 70) : Me.TxtTaxaIRS.Size = New System.Drawing.Size(150, 20)
        Me.TxtTaxaIRS.Name = "TxtTaxaIRS"
        Me.GroupBox1.Controls.Add(Me.TxtTaxaIRS)
        Me.chkIsentoIRS.Text = "Isento de IRS" : Me.chkIsentoIRS.Location = New System.Drawing.Point(8, 96) : Me.chkIsentoIRS.AutoSize = True
        Me.chkIsentoIRS.Name = "chkIsentoIRS"
        Me.GroupBox1.Controls.Add(Me.chkIsentoIRS)
        Me.GroupBox1.Controls.Add(lbl_TxtNumeroTitulares)
        Me.TxtNumeroTitulares.Location = New System.Drawing.Point(448, 96) : Me.TxtNumeroTitulares.Size = New System.Drawing.Size(150, 20)
        Me.TxtNumeroTitulares.Name = "TxtNumeroTitulares"
        Me.GroupBox1.Controls.Add(Me.TxtNumeroTitulares)
        Me.GroupBox1.Controls.Add(lbl_TxtNumeroDependentes)
        Me.TxtNumeroDependentes.Location = New System.Drawing.Point(148, 122) : Me.TxtNumeroDependentes.Size = New System.Drawing.Size(150, 20)
        Me.TxtNumeroDependentes.Name = "TxtNumeroDependentes"
        Me.GroupBox1.Controls.Add(Me.TxtNumeroDependentes)
        Me.GroupBox1.Controls.Add(lbl_TxtNumeroDependentesDeficientes)
        Me.TxtNumeroDependentesDeficientes.Location = New System.Drawing.Point(448, 122) : Me.TxtNumeroDependentesDeficientes.Size = New System.Drawing.Size(150, 20)
        Me.TxtNumeroDependentesDeficientes.Name = "TxtNumeroDependentesDeficientes"
        Me.GroupBox1.Controls.Add(Me.TxtNumeroDependentesDeficientes)
        Me.GroupBox1.Controls.Add(lbl_CmbDeclaranteDeficiente)
        Me.CmbDeclaranteDeficiente.Location = New System.Drawing.Point(148, 148) : Me.CmbDeclaranteDeficiente.Size = New System.Drawing.Size(150, 20)
        Me.CmbDeclaranteDeficiente.Name = "CmbDeclaranteDeficiente"
        Me.GroupBox1.Controls.Add(Me.CmbDeclaranteDeficiente)
        Me.lblGrauIncapacidade.Location = New System.Drawing.Point(308, 151) : Me.lblGrauIncapacidade.AutoSize = True : Me.lblGrauIncapacidade.Name = "lblGrauIncapacidade"
        Me.GroupBox1.Controls.Add(Me.lblGrauIncapacidade)
        Me.txtGrauIncapacidade.Location = New System.Drawing.Point(448, 148) : Me.txtGrauIncapacidade.Size = New System.Drawing.Size(150, 20)
        Me.txtGrauIncapacidade.Name = "txtGrauIncapacidade"
        Me.GroupBox1.Controls.Add(Me.txtGrauIncapacidade)
        Me.GroupBox1.Controls.Add(lbl_cmbConjugueDef)
        Me.cmbConjugueDef.Location = New System.Drawing.Point(148, 174) : Me.cmbConjugueDef.Size = New System.Drawing.Size(150, 20)
        Me.cmbConjugueDef.Name = "cmbConjugueDef"
        Me.GroupBox1.Controls.Add(Me.cmbConjugueDef)
        Me.GroupBox1.Controls.Add(lbl_cmbOrigemIRS)
        Me.cmbOrigemIRS.Location = New System.Drawing.Point(448, 174) : Me.cmbOrigemIRS.Size = New System.Drawing.Size(150, 20)
        Me.cmbOrigemIRS.Name = "cmbOrigemIRS"
        Me.GroupBox1.Controls.Add(Me.cmbOrigemIRS)
        Me.chkIRSJovem.Text = "IRS Jovem" : Me.chkIRSJovem.Location = New System.Drawing.Point(8, 200) : Me.chkIRSJovem.AutoSize = True
        Me.chkIRSJovem.Name = "chkIRSJovem"
        Me.GroupBox1.Controls.Add(Me.chkIRSJovem)
        Me.GroupBox1.Controls.Add(lbl_cmbReducaoIRSJovem)
        Me.cmbReducaoIRSJovem.Location = New System.Drawing.Point(448, 200) : Me.cmbReducaoIRSJovem.Size = New System.Drawing.Size(150, 20)
        Me.cmbReducaoIRSJovem.Name = "cmbReducaoIRSJovem"
        Me.GroupBox1.Controls.Add(Me.cmbReducaoIRSJovem)
        Me.chkIRSArt12A.Text = "Art. 12.º-A" : Me.chkIRSArt12A.Location = New System.Drawing.Point(8, 226) : Me.chkIRSArt12A.AutoSize = True
        Me.chkIRSArt12A.Name = "chkIRSArt12A"
        Me.GroupBox1.Controls.Add(Me.chkIRSArt12A)
        Me.chkIRSCreditoHabit.Text = "Crédito à habitação" : Me.chkIRSCreditoHabit.Location = New System.Drawing.Point(308, 226) : Me.chkIRSCreditoHabit.AutoSize = True
        Me.chkIRSCreditoHabit.Name = "chkIRSCreditoHabit"
        Me.GroupBox1.Controls.Add(Me.chkIRSCreditoHabit)
        Me.GroupBox1.Controls.Add(lbl_cmbAdicionalParcelaAbat)
        Me.cmbAdicionalParcelaAbat.Location = New System.Drawing.Point(148, 252) : Me.cmbAdicionalParcelaAbat.Size = New System.Drawing.Size(150, 20)
        Me.cmbAdicionalParcelaAbat.Name = "cmbAdicionalParcelaAbat"
        Me.GroupBox1.Controls.Add(Me.cmbAdicionalParcelaAbat)
        Me.TextBox3.Location = New System.Drawing.Point(448, 252) : Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.Name = "TextBox3"
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Size = New System.Drawing.Size(610, 288) : Me.GroupBox1.Name = "GroupBox1"
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Text = "Segurança social"
        Me.chkCGA.Text = "CGA" : Me.chkCGA.Location = New System.Drawing.Point(8, 18) : Me.chkCGA.AutoSize = True
        Me.chkCGA.Name = "chkCGA"
        Me.GroupBox5.Controls.Add(Me.chkCGA)
        Me.GroupBox5.Controls.Add(lbl_txtCGA)
        Me.txtCGA.Location = New System.Drawing.Point(448, 18) : Me.txtCGA.Size = New System.Drawing.Size(150, 20)
        Me.txtCGA.Name = "txtCGA"
        Me.GroupBox5.Controls.Add(Me.txtCGA)
        Me.chkSS.Text = "Segurança Social" : Me.chkSS.Location = New System.Drawing.Point(8, 44) : Me.chkSS.AutoSize = True
        Me.chkSS.Name = "chkSS"
        Me.GroupBox5.Controls.Add(Me.chkSS)
        Me.GroupBox5.Controls.Add(lbl_txtSS)
        Me.txtSS.Location = New System.Drawing.Point(448, 44) : Me.txtSS.Size = New System.Drawing.Size(150, 20)
        Me.txtSS.Name = "txtSS"
        Me.GroupBox5.Controls.Add(Me.txtSS)
        Me.GroupBox5.Controls.Add(lbl_txtNumeroSS)
        Me.txtNumeroSS.Location = New System.Drawing.Point(148, 70) : Me.txtNumeroSS.Size = New System.Drawing.Size(150, 20)
        Me.txtNumeroSS.Name = "txtNumeroSS"
        Me.GroupBox5.Controls.Add(Me.txtNumeroSS)
        Me.GroupBox5.Size = New System.Drawing.Size(610, 106) : Me.GroupBox5.Name = "GroupBox5"
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox5)
        Me.GroupBox6.Text = "Subsídio de refeição"
        Me.chkSubRef2.Text = "2.ª feira" : Me.chkSubRef2.Location = New System.Drawing.Point(8, 18) : Me.chkSubRef2.AutoSize = True
        Me.chkSubRef2.Name = "chkSubRef2"
        Me.GroupBox6.Controls.Add(Me.chkSubRef2)
        Me.chkSubRef3.Text = "3.ª feira" : Me.chkSubRef3.Location = New System.Drawing.Point(308, 18) : Me.chkSubRef3.AutoSize = True
        Me.chkSubRef3.Name = "chkSubRef3"
        Me.GroupBox6.Controls.Add(Me.chkSubRef3)
        Me.chkSubRef4.Text = "4.ª feira" : Me.chkSubRef4.Location = New System.Drawing.Point(8, 44) : Me.chkSubRef4.AutoSize = True
        Me.chkSubRef4.Name = "chkSubRef4"
        Me.GroupBox6.Controls.Add(Me.chkSubRef4)
        Me.chkSubRef5.Text = "5.ª feira" : Me.chkSubRef5.Location = New System.Drawing.Point(308, 44) : Me.chkSubRef5.AutoSize = True
        Me.chkSubRef5.Name = "chkSubRef5"
        Me.GroupBox6.Controls.Add(Me.chkSubRef5)
        Me.chkSubRef6.Text = "6.ª feira" : Me.chkSubRef6.Location = New System.Drawing.Point(8, 70) : Me.chkSubRef6.AutoSize = True
        Me.chkSubRef6.Name = "chkSubRef6"
        Me.GroupBox6.Controls.Add(Me.chkSubRef6)
        Me.lblValorFixoSubRef.Location = New System.Drawing.Point(308, 73) : Me.lblValorFixoSubRef.AutoSize = True : Me.lblValorFixoSubRef.Name = "lblValorFixoSubRef"
        Me.GroupBox6.Controls.Add(Me.lblValorFixoSubRef)
        Me.txtValorSubRefMT.Location = New System.Drawing.Point(448, 70) : Me.txtValorSubRefMT.Size = New System.Drawing.Size(150, 20)
        Me.txtValorSubRefMT.Name = "txtValorSubRefMT"
        Me.GroupBox6.Controls.Add(Me.txtValorSubRefMT)
        Me.GroupBox6.Size = New System.Drawing.Size(610, 106) : Me.GroupBox6.Name = "GroupBox6"
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Text = "Abono de família"
        Me.GroupBox4.Controls.Add(lbl_txtRendimento)
        Me.txtRendimento.Location = New System.Drawing.Point(148, 18) : Me.txtRendimento.Size = New System.Drawing.Size(150, 20)
        Me.txtRendimento.Name = "txtRendimento"
        Me.GroupBox4.Controls.Add(Me.txtRendimento)
        Me.GroupBox4.Controls.Add(lbl_txtRendimento_Escalao)
        Me.txtRendimento_Escalao.Location = New System.Drawing.Point(448, 18) : Me.txtRendimento_Escalao.Size = New System.Drawing.Size(150, 20)
        Me.txtRendimento_Escalao.Name = "txtRendimento_Escalao"
        Me.GroupBox4.Controls.Add(Me.txtRendimento_Escalao)
        Me.GroupBox4.Controls.Add(lbl_txtEscalao)
        Me.txtEscalao.Location = New System.Drawing.Point(148, 44) : Me.txtEscalao.Size = New System.Drawing.Size(150, 20)
        Me.txtEscalao.Name = "txtEscalao"
        Me.GroupBox4.Controls.Add(Me.txtEscalao)
        Me.TextBox18.Location = New System.Drawing.Point(448, 44) : Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.Name = "TextBox18"
        Me.GroupBox4.Controls.Add(Me.TextBox18)
        Me.ckbGravidez.Text = "Gravidez" : Me.ckbGravidez.Location = New System.Drawing.Point(8, 70) : Me.ckbGravidez.AutoSize = True
        Me.ckbGravidez.Name = "ckbGravidez"
        Me.GroupBox4.Controls.Add(Me.ckbGravidez)
        Me.ckbRegimeMonoparental.Text = "Monoparental" : Me.ckbRegimeMonoparental.Location = New System.Drawing.Point(308, 70) : Me.ckbRegimeMonoparental.AutoSize = True
        Me.ckbRegimeMonoparental.Name = "ckbRegimeMonoparental"
        Me.GroupBox4.Controls.Add(Me.ckbRegimeMonoparental)
        Me.ckbAbonadoPorEstaEscola.Text = "Abonado por esta escola" : Me.ckbAbonadoPorEstaEscola.Location = New System.Drawing.Point(8, 96) : Me.ckbAbonadoPorEstaEscola.AutoSize = True
        Me.ckbAbonadoPorEstaEscola.Name = "ckbAbonadoPorEstaEscola"
        Me.GroupBox4.Controls.Add(Me.ckbAbonadoPorEstaEscola)
        Me.GroupBox4.Size = New System.Drawing.Size(610, 132) : Me.GroupBox4.Name = "GroupBox4"
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox4)
        Me.GBSFN.Text = "Subsídios de férias e Natal"
        Me.chkSFNDuodecimos.Text = "Em duodécimos" : Me.chkSFNDuodecimos.Location = New System.Drawing.Point(8, 18) : Me.chkSFNDuodecimos.AutoSize = True
        Me.chkSFNDuodecimos.Name = "chkSFNDuodecimos"
        Me.GBSFN.Controls.Add(Me.chkSFNDuodecimos)
        Me.lblPerct1.Location = New System.Drawing.Point(308, 18) : Me.lblPerct1.AutoSize = True
        Me.lblPerct1.Name = "lblPerct1"
        Me.GBSFN.Controls.Add(Me.lblPerct1)
        Me.lblPerct2.Location = New System.Drawing.Point(8, 44) : Me.lblPerct2.AutoSize = True
        Me.lblPerct2.Name = "lblPerct2"
        Me.GBSFN.Controls.Add(Me.lblPerct2)
        Me.lblEx.Location = New System.Drawing.Point(308, 44) : Me.lblEx.AutoSize = True
        Me.lblEx.Name = "lblEx"
        Me.GBSFN.Controls.Add(Me.lblEx)
        Me.lblEx1.Location = New System.Drawing.Point(8, 70) : Me.lblEx1.AutoSize = True
        Me.lblEx1.Name = "lblEx1"
        Me.GBSFN.Controls.Add(Me.lblEx1)
        Me.pnlSFNemSTD.Location = New System.Drawing.Point(448, 70) : Me.pnlSFNemSTD.Size = New System.Drawing.Size(150, 20)
        Me.pnlSFNemSTD.Name = "pnlSFNemSTD"
        Me.GBSFN.Controls.Add(Me.pnlSFNemSTD)
        Me.chkNatalSTD.Text = "Natal" : Me.chkNatalSTD.Location = New System.Drawing.Point(8, 96) : Me.chkNatalSTD.AutoSize = True
        Me.chkNatalSTD.Name = "chkNatalSTD"
        Me.pnlSFNemSTD.Controls.Add(Me.chkNatalSTD)
        Me.chkFeriasSTD.Text = "Férias" : Me.chkFeriasSTD.Location = New System.Drawing.Point(308, 96) : Me.chkFeriasSTD.AutoSize = True
        Me.chkFeriasSTD.Name = "chkFeriasSTD"
        Me.pnlSFNemSTD.Controls.Add(Me.chkFeriasSTD)
        Me.GBSFN.Size = New System.Drawing.Size(610, 132) : Me.GBSFN.Name = "GBSFN"
        Me.FlowLayoutPanel1.Controls.Add(Me.GBSFN)
        Me.GBTipoVencimentoMultimoeda.Text = "Vencimento noutra moeda"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(lbl_cmbTipoVencimento)
        Me.cmbTipoVencimento.Location = New System.Drawing.Point(148, 18) : Me.cmbTipoVencimento.Size = New System.Drawing.Size(150, 20)
        Me.cmbTipoVencimento.Name = "cmbTipoVencimento"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.cmbTipoVencimento)
        Me.lblVencPT.Location = New System.Drawing.Point(308, 21) : Me.lblVencPT.AutoSize = True : Me.lblVencPT.Name = "lblVencPT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.lblVencPT)
        Me.txtVencBasePT.Location = New System.Drawing.Point(448, 18) : Me.txtVencBasePT.Size = New System.Drawing.Size(150, 20)
        Me.txtVencBasePT.Name = "txtVencBasePT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.txtVencBasePT)
        Me.lblNIFMT.Location = New System.Drawing.Point(8, 47) : Me.lblNIFMT.AutoSize = True : Me.lblNIFMT.Name = "lblNIFMT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.lblNIFMT)
        Me.txtNIFMT.Location = New System.Drawing.Point(148, 44) : Me.txtNIFMT.Size = New System.Drawing.Size(150, 20)
        Me.txtNIFMT.Name = "txtNIFMT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.txtNIFMT)
        Me.lblIBAN_MT.Location = New System.Drawing.Point(308, 47) : Me.lblIBAN_MT.AutoSize = True : Me.lblIBAN_MT.Name = "lblIBAN_MT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.lblIBAN_MT)
        Me.txtIban_MT.Location = New System.Drawing.Point(448, 44) : Me.txtIban_MT.Size = New System.Drawing.Size(150, 20)
        Me.txtIban_MT.Name = "txtIban_MT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.txtIban_MT)
        Me.GBTipoVencimentoMultimoeda.Controls.Add(lbl_txtSwift_MT)
        Me.txtSwift_MT.Location = New System.Drawing.Point(148, 70) : Me.txtSwift_MT.Size = New System.Drawing.Size(150, 20)
        Me.txtSwift_MT.Name = "txtSwift_MT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.txtSwift_MT)
        Me.chkRecebeMT.Text = "Recebe noutra moeda" : Me.chkRecebeMT.Location = New System.Drawing.Point(308, 70) : Me.chkRecebeMT.AutoSize = True
        Me.chkRecebeMT.Name = "chkRecebeMT"
        Me.GBTipoVencimentoMultimoeda.Controls.Add(Me.chkRecebeMT)
        Me.GBTipoVencimentoMultimoeda.Size = New System.Drawing.Size(610, 106) : Me.GBTipoVencimentoMultimoeda.Name = "GBTipoVencimentoMultimoeda"
        Me.FlowLayoutPanel1.Controls.Add(Me.GBTipoVencimentoMultimoeda)
        Me.dgtNumeroBeneficiario.HeaderText = "N.º Benef." : Me.dgtNumeroBeneficiario.Name = "dgtNumeroBeneficiario"
        Me.dgtDescontoVencimento.HeaderText = "Desconto" : Me.dgtDescontoVencimento.Name = "dgtDescontoVencimento"
        Me.dgtValorOuPercentagem.HeaderText = "Valor/%" : Me.dgtValorOuPercentagem.Name = "dgtValorOuPercentagem"
        Me.dgtDataLimite.HeaderText = "Data limite" : Me.dgtDataLimite.Name = "dgtDataLimite"
        Me.txtPK_PessoalDesconto.HeaderText = "PK" : Me.txtPK_PessoalDesconto.Name = "txtPK_PessoalDesconto" : Me.txtPK_PessoalDesconto.Visible = False
        Me.DGDescontos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroBeneficiario, Me.dgtDescontoVencimento, Me.dgtValorOuPercentagem, Me.dgtDataLimite, Me.txtPK_PessoalDesconto})
        Me.DGDescontos.Location = New System.Drawing.Point(8, 18) : Me.DGDescontos.Size = New System.Drawing.Size(560, 120) : Me.DGDescontos.Name = "DGDescontos"
        Me.DGDescontos.ReadOnly = True : Me.DGDescontos.AllowUserToAddRows = False : Me.DGDescontos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CmdAdicionarDesconto.Text = "+" : Me.CmdAdicionarDesconto.Location = New System.Drawing.Point(574, 18) : Me.CmdAdicionarDesconto.Size = New System.Drawing.Size(26, 26) : Me.CmdAdicionarDesconto.Name = "CmdAdicionarDesconto"
        Me.CmdRemoverDesconto.Text = "-" : Me.CmdRemoverDesconto.Location = New System.Drawing.Point(574, 48) : Me.CmdRemoverDesconto.Size = New System.Drawing.Size(26, 26) : Me.CmdRemoverDesconto.Name = "CmdRemoverDesconto"
        GB_DGDescontos.Controls.AddRange(New System.Windows.Forms.Control() {Me.DGDescontos, Me.CmdAdicionarDesconto, Me.CmdRemoverDesconto})
        Me.FlowLayoutPanel1.Controls.Add(GB_DGDescontos)
        Me.dgtDataNascimento.HeaderText = "Nascimento" : Me.dgtDataNascimento.Name = "dgtDataNascimento"
        Me.dgtIdade.HeaderText = "Idade" : Me.dgtIdade.Name = "dgtIdade"
        Me.dgtNomeDescendente.HeaderText = "Nome" : Me.dgtNomeDescendente.Name = "dgtNomeDescendente"
        Me.dgckbDeficiente.HeaderText = "Deficiente" : Me.dgckbDeficiente.Name = "dgckbDeficiente"
        Me.dgckbAbonar.HeaderText = "Abono" : Me.dgckbAbonar.Name = "dgckbAbonar"
        Me.txtPK_PessoalDescente.HeaderText = "PK" : Me.txtPK_PessoalDescente.Name = "txtPK_PessoalDescente" : Me.txtPK_PessoalDescente.Visible = False
        Me.DGDescendentes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataNascimento, Me.dgtIdade, Me.dgtNomeDescendente, Me.dgckbDeficiente, Me.dgckbAbonar, Me.txtPK_PessoalDescente})
        Me.DGDescendentes.Location = New System.Drawing.Point(8, 18) : Me.DGDescendentes.Size = New System.Drawing.Size(560, 120) : Me.DGDescendentes.Name = "DGDescendentes"
        Me.DGDescendentes.ReadOnly = True : Me.DGDescendentes.AllowUserToAddRows = False : Me.DGDescendentes.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CmdAdicionarDescendente.Text = "+" : Me.CmdAdicionarDescendente.Location = New System.Drawing.Point(574, 18) : Me.CmdAdicionarDescendente.Size = New System.Drawing.Size(26, 26) : Me.CmdAdicionarDescendente.Name = "CmdAdicionarDescendente"
        Me.CmdRemoverDescendente.Text = "-" : Me.CmdRemoverDescendente.Location = New System.Drawing.Point(574, 48) : Me.CmdRemoverDescendente.Size = New System.Drawing.Size(26, 26) : Me.CmdRemoverDescendente.Name = "CmdRemoverDescendente"
        GB_DGDescendentes.Controls.AddRange(New System.Windows.Forms.Control() {Me.DGDescendentes, Me.CmdAdicionarDescendente, Me.CmdRemoverDescendente})
        Me.FlowLayoutPanel1.Controls.Add(GB_DGDescendentes)
        Me.LLLog.Text = "Alterações (LOG)" : Me.LLLog.AutoSize = True : Me.LLLog.Name = "LLLog"
        Me.FlowLayoutPanel1.Controls.Add(Me.LLLog)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill : Me.FlowLayoutPanel1.AutoScroll = True : Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill : Me.Panel1.Name = "Panel1"
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(640, 900) : Me.Name = "TabFiscal"
    End Sub

End Class
