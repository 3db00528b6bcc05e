Partial Class JTempoServicoIgefe
    Inherits InovarMais.Core.Web.FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblEscola As Gizmox.WebGUI.Forms.Label
        Dim lblAposentacao As Gizmox.WebGUI.Forms.Label
        Dim lblProgressao As Gizmox.WebGUI.Forms.Label
        Dim lblAntiguidade As Gizmox.WebGUI.Forms.Label
        Dim lblTermo As Gizmox.WebGUI.Forms.Label
        Dim lblInicio As Gizmox.WebGUI.Forms.Label
        Dim lblObservacoes As Gizmox.WebGUI.Forms.Label
        Dim lblDescontar As Gizmox.WebGUI.Forms.Label
        Dim lblDecorrido As Gizmox.WebGUI.Forms.Label
        Dim lblVinculo As Gizmox.WebGUI.Forms.Label
        Dim lblDataDR As Gizmox.WebGUI.Forms.Label
        Dim lblHorarioCompleto As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.Label3 = New Gizmox.WebGUI.Forms.Label
        Me.lblAntesP = New Gizmox.WebGUI.Forms.Label
        Me.lblDepoisP = New Gizmox.WebGUI.Forms.Label
        Me.lblTempos = New Gizmox.WebGUI.Forms.Label
        Me.lbHorario = New Gizmox.WebGUI.Forms.Label
        Me.lbGrupo = New Gizmox.WebGUI.Forms.Label
        Me.lblAno = New Gizmox.WebGUI.Forms.Label
        Me.TxtEscola = New Gizmox.WebGUI.Forms.TextBox
        Me.CmbAnoLectivo = New Gizmox.WebGUI.Forms.ComboBox
        Me.TxtDepoisProfissionalizacao = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtAntesProfissionalizacao = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtAposentacao = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtProgressao = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtAntiguidade = New Gizmox.WebGUI.Forms.TextBox
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox
        Me.chkNovoPostoTrabalho = New Gizmox.WebGUI.Forms.CheckBox
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel
        Me.chkDocenteAEC = New Gizmox.WebGUI.Forms.CheckBox
        Me.FlowLayoutPanel7 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.cmbGrupo = New Gizmox.WebGUI.Forms.ComboBox
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtDataTermo = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.FlowLayoutPanel6 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.cmbVinculo = New Gizmox.WebGUI.Forms.ComboBox
        Me.msktxtDataDiarioRepublica = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtDecorrido = New Gizmox.WebGUI.Forms.TextBox
        Me.txtDescontar = New Gizmox.WebGUI.Forms.TextBox
        Me.ckbNestaEscola = New Gizmox.WebGUI.Forms.CheckBox
        Me.FlowLayoutPanel5 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtHorario111 = New Pessoal.TextBoxComVirgula
        Me.txtHorario242 = New Pessoal.TextBoxComVirgula
        Me.txtHorario123 = New Pessoal.TextBoxComVirgula
        Me.txtHorarioCompleto = New Gizmox.WebGUI.Forms.TextBox
        Me.FlowLayoutPanel3 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel4 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtCodEscola = New Gizmox.WebGUI.Forms.TextBox
        Me.chkMeiaJornada = New Gizmox.WebGUI.Forms.CheckBox
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox
        Me.FlowLayoutPanel9 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.Label12 = New Gizmox.WebGUI.Forms.Label
        Me.cmbTipoFalta = New Gizmox.WebGUI.Forms.ComboBox
        Me.btGravarFalta = New Gizmox.WebGUI.Forms.Button
        Me.FlowLayoutPanel11 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtDiasFalta = New Gizmox.WebGUI.Forms.TextBox
        Me.txtTemposFalta = New Pessoal.TextBoxComVirgula
        Me.txtDiasDescontar = New Gizmox.WebGUI.Forms.TextBox
        Me.txtTemposDescontar = New Gizmox.WebGUI.Forms.TextBox
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox
        Me.FlowLayoutPanel10 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtFeriasConcedidas = New Gizmox.WebGUI.Forms.TextBox
        Me.txtFeriasAcumuladas = New Gizmox.WebGUI.Forms.TextBox
        Me.txtFeriasGozadas = New Gizmox.WebGUI.Forms.TextBox
        Me.txtFeriasFaltas = New Gizmox.WebGUI.Forms.TextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.chkFaltasInjustFerias = New Gizmox.WebGUI.Forms.CheckBox
        Me.SplitContainer1 = New Gizmox.WebGUI.Forms.SplitContainer
        Me.DGFaltas = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtTipoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDiasFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTemposFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDiasDescontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTemposDescontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox
        lblEscola = New Gizmox.WebGUI.Forms.Label
        lblAposentacao = New Gizmox.WebGUI.Forms.Label
        lblProgressao = New Gizmox.WebGUI.Forms.Label
        lblAntiguidade = New Gizmox.WebGUI.Forms.Label
        lblTermo = New Gizmox.WebGUI.Forms.Label
        lblInicio = New Gizmox.WebGUI.Forms.Label
        lblObservacoes = New Gizmox.WebGUI.Forms.Label
        lblDescontar = New Gizmox.WebGUI.Forms.Label
        lblDecorrido = New Gizmox.WebGUI.Forms.Label
        lblVinculo = New Gizmox.WebGUI.Forms.Label
        lblDataDR = New Gizmox.WebGUI.Forms.Label
        lblHorarioCompleto = New Gizmox.WebGUI.Forms.Label
        Label18 = New Gizmox.WebGUI.Forms.Label
        Label22 = New Gizmox.WebGUI.Forms.Label
        Label23 = New Gizmox.WebGUI.Forms.Label
        Label24 = New Gizmox.WebGUI.Forms.Label
        Label11 = New Gizmox.WebGUI.Forms.Label
        Label13 = New Gizmox.WebGUI.Forms.Label
        Label14 = New Gizmox.WebGUI.Forms.Label
        Label16 = New Gizmox.WebGUI.Forms.Label
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        lblEscola.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        Me.FlowLayoutPanel11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEscola
        '
        lblEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblEscola.Controls.Add(Me.Label3)
        lblEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEscola.Location = New System.Drawing.Point(5, 0)
        lblEscola.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        lblEscola.Name = "lblEscola"
        lblEscola.Size = New System.Drawing.Size(49, 23)
        lblEscola.TabIndex = 0
        lblEscola.Text = "Escola"
        lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(0, -28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Instituição:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAposentacao
        '
        lblAposentacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblAposentacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAposentacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblAposentacao.Location = New System.Drawing.Point(163, 0)
        lblAposentacao.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        lblAposentacao.Name = "lblAposentacao"
        lblAposentacao.Size = New System.Drawing.Size(76, 23)
        lblAposentacao.TabIndex = 0
        lblAposentacao.Text = "Aposentação"
        lblAposentacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProgressao
        '
        lblProgressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblProgressao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblProgressao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblProgressao.Location = New System.Drawing.Point(325, 0)
        lblProgressao.Margin = New Gizmox.WebGUI.Forms.Padding(9, 0, 0, 0)
        lblProgressao.Name = "lblProgressao"
        lblProgressao.Size = New System.Drawing.Size(72, 23)
        lblProgressao.TabIndex = 0
        lblProgressao.Text = "Progressão"
        lblProgressao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAntiguidade
        '
        lblAntiguidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblAntiguidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAntiguidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblAntiguidade.Location = New System.Drawing.Point(3, 0)
        lblAntiguidade.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        lblAntiguidade.Name = "lblAntiguidade"
        lblAntiguidade.Size = New System.Drawing.Size(74, 23)
        lblAntiguidade.TabIndex = 0
        lblAntiguidade.Text = "Antiguidade"
        lblAntiguidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTermo
        '
        lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTermo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTermo.Location = New System.Drawing.Point(334, 0)
        lblTermo.Margin = New Gizmox.WebGUI.Forms.Padding(34, 0, 0, 0)
        lblTermo.Name = "lblTermo"
        lblTermo.Size = New System.Drawing.Size(47, 18)
        lblTermo.TabIndex = 0
        lblTermo.Text = "Termo"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(163, 0)
        lblInicio.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(85, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Início"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblObservacoes
        '
        lblObservacoes.AutoSize = True
        lblObservacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblObservacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblObservacoes.Location = New System.Drawing.Point(19, 447)
        lblObservacoes.Name = "lblObservacoes"
        lblObservacoes.Size = New System.Drawing.Size(76, 14)
        lblObservacoes.TabIndex = 0
        lblObservacoes.Text = "Observações"
        '
        'Label1
        '
        lblDescontar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblDescontar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDescontar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDescontar.Location = New System.Drawing.Point(163, 0)
        lblDescontar.Margin = New Gizmox.WebGUI.Forms.Padding(11, 0, 0, 0)
        lblDescontar.Name = "Label1"
        lblDescontar.Size = New System.Drawing.Size(75, 23)
        lblDescontar.TabIndex = 0
        lblDescontar.Text = "Descontar"
        lblDescontar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        lblDecorrido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblDecorrido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDecorrido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDecorrido.Location = New System.Drawing.Point(3, 0)
        lblDecorrido.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        lblDecorrido.Name = "Label2"
        lblDecorrido.Size = New System.Drawing.Size(74, 23)
        lblDecorrido.TabIndex = 0
        lblDecorrido.Text = "Decorrido"
        lblDecorrido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        lblVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblVinculo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblVinculo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblVinculo.Location = New System.Drawing.Point(3, 0)
        lblVinculo.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        lblVinculo.Name = "Label6"
        lblVinculo.Size = New System.Drawing.Size(49, 23)
        lblVinculo.TabIndex = 0
        lblVinculo.Text = "Vínculo"
        lblVinculo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        lblDataDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblDataDR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDataDR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDataDR.Location = New System.Drawing.Point(326, 0)
        lblDataDR.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        lblDataDR.Name = "Label7"
        lblDataDR.Size = New System.Drawing.Size(62, 23)
        lblDataDR.TabIndex = 0
        lblDataDR.Text = "Data D.R."
        lblDataDR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        lblHorarioCompleto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblHorarioCompleto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblHorarioCompleto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblHorarioCompleto.Location = New System.Drawing.Point(293, 0)
        lblHorarioCompleto.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        lblHorarioCompleto.Name = "Label8"
        lblHorarioCompleto.Size = New System.Drawing.Size(150, 23)
        lblHorarioCompleto.TabIndex = 0
        lblHorarioCompleto.Text = "Horário Completo"
        lblHorarioCompleto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Label18.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label18.Location = New System.Drawing.Point(3, 0)
        Label18.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(32, 23)
        Label18.TabIndex = 0
        Label18.Text = "Dias"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label22.Location = New System.Drawing.Point(215, 0)
        Label22.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(83, 23)
        Label22.TabIndex = 0
        Label22.Text = "A Descontar:"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label23.Location = New System.Drawing.Point(304, 0)
        Label23.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(27, 23)
        Label23.TabIndex = 0
        Label23.Text = "Dias"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label24.Location = New System.Drawing.Point(393, 0)
        Label24.Margin = New Gizmox.WebGUI.Forms.Padding(6, 0, 0, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(44, 23)
        Label24.TabIndex = 0
        Label24.Text = "Tempos"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label24.Visible = False
        '
        'Label11
        '
        Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(3, 0)
        Label11.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(71, 23)
        Label11.TabIndex = 0
        Label11.Text = "Concedidas"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(134, 0)
        Label13.Margin = New Gizmox.WebGUI.Forms.Padding(11, 0, 0, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(76, 23)
        Label13.TabIndex = 0
        Label13.Text = "Acumuladas"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(270, 0)
        Label14.Margin = New Gizmox.WebGUI.Forms.Padding(11, 0, 0, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(55, 23)
        Label14.TabIndex = 0
        Label14.Text = "Gozadas"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(385, 0)
        Label16.Margin = New Gizmox.WebGUI.Forms.Padding(11, 0, 0, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(41, 23)
        Label16.TabIndex = 0
        Label16.Text = "Faltas"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 42
        '
        'lblAntesP
        '
        Me.lblAntesP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.lblAntesP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAntesP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAntesP.Location = New System.Drawing.Point(5, 0)
        Me.lblAntesP.Name = "lblAntesP"
        Me.lblAntesP.Size = New System.Drawing.Size(150, 23)
        Me.lblAntesP.TabIndex = 0
        Me.lblAntesP.Text = "Antes Profissionalização"
        Me.lblAntesP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDepoisP
        '
        Me.lblDepoisP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.lblDepoisP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepoisP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDepoisP.Location = New System.Drawing.Point(247, 0)
        Me.lblDepoisP.Name = "lblDepoisP"
        Me.lblDepoisP.Size = New System.Drawing.Size(149, 23)
        Me.lblDepoisP.TabIndex = 0
        Me.lblDepoisP.Text = "Depois Profissionalização"
        Me.lblDepoisP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTempos
        '
        Me.lblTempos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.lblTempos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTempos.Location = New System.Drawing.Point(97, 0)
        Me.lblTempos.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lblTempos.Name = "Label19"
        Me.lblTempos.Size = New System.Drawing.Size(56, 23)
        Me.lblTempos.TabIndex = 0
        Me.lblTempos.Text = "Tempos"
        Me.lblTempos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbHorario
        '
        Me.lbHorario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.lbHorario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHorario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbHorario.Location = New System.Drawing.Point(3, 0)
        Me.lbHorario.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lbHorario.Name = "lbHorario"
        Me.lbHorario.Size = New System.Drawing.Size(192, 23)
        Me.lbHorario.TabIndex = 0
        Me.lbHorario.Text = "H. FF (111/242/123_)"
        Me.lbHorario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbHorario, "Horário por fonte de financiamento")
        '
        'lbGrupo
        '
        Me.lbGrupo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.lbGrupo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGrupo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbGrupo.Location = New System.Drawing.Point(3, 0)
        Me.lbGrupo.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lbGrupo.Name = "lbGrupo"
        Me.lbGrupo.Size = New System.Drawing.Size(41, 23)
        Me.lbGrupo.TabIndex = 0
        Me.lbGrupo.Text = "Grupo"
        Me.lbGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(3, 0)
        Me.lblAno.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(74, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Ano Lectivo"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtEscola
        '
        Me.TxtEscola.AllowDrag = False
        Me.TxtEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.TxtEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtEscola.ForeColor = System.Drawing.Color.DimGray
        Me.TxtEscola.Location = New System.Drawing.Point(118, 3)
        Me.TxtEscola.Margin = New Gizmox.WebGUI.Forms.Padding(0, 3, 3, 0)
        Me.TxtEscola.Name = "TxtEscola"
        Me.TxtEscola.Size = New System.Drawing.Size(253, 20)
        Me.TxtEscola.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TxtEscola, "Nome da Escola")
        '
        'CmbAnoLectivo
        '
        Me.CmbAnoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.CmbAnoLectivo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.CmbAnoLectivo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnoLectivo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbAnoLectivo.Location = New System.Drawing.Point(83, 3)
        Me.CmbAnoLectivo.Name = "CmbAnoLectivo"
        Me.CmbAnoLectivo.Size = New System.Drawing.Size(74, 21)
        Me.CmbAnoLectivo.TabIndex = 0
        '
        'TxtDepoisProfissionalizacao
        '
        Me.TxtDepoisProfissionalizacao.AllowDrag = False
        Me.TxtDepoisProfissionalizacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.TxtDepoisProfissionalizacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtDepoisProfissionalizacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtDepoisProfissionalizacao.Location = New System.Drawing.Point(400, 2)
        Me.TxtDepoisProfissionalizacao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtDepoisProfissionalizacao.Name = "TxtDepoisProfissionalizacao"
        Me.TxtDepoisProfissionalizacao.Size = New System.Drawing.Size(74, 20)
        Me.TxtDepoisProfissionalizacao.TabIndex = 0
        Me.TxtDepoisProfissionalizacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtDepoisProfissionalizacao, "Tempo de serviço depois da profissionalização")
        '
        'TxtAntesProfissionalizacao
        '
        Me.TxtAntesProfissionalizacao.AllowDrag = False
        Me.TxtAntesProfissionalizacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.TxtAntesProfissionalizacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtAntesProfissionalizacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtAntesProfissionalizacao.Location = New System.Drawing.Point(155, 3)
        Me.TxtAntesProfissionalizacao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtAntesProfissionalizacao.Name = "TxtAntesProfissionalizacao"
        Me.TxtAntesProfissionalizacao.Size = New System.Drawing.Size(74, 20)
        Me.TxtAntesProfissionalizacao.TabIndex = 0
        Me.TxtAntesProfissionalizacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtAntesProfissionalizacao, "Tempo de serviço antes da profissionalização")
        '
        'TxtAposentacao
        '
        Me.TxtAposentacao.AllowDrag = False
        Me.TxtAposentacao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtAposentacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.TxtAposentacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtAposentacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtAposentacao.Location = New System.Drawing.Point(245, 3)
        Me.TxtAposentacao.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.TxtAposentacao.Name = "TxtAposentacao"
        Me.TxtAposentacao.Size = New System.Drawing.Size(74, 20)
        Me.TxtAposentacao.TabIndex = 0
        Me.TxtAposentacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtProgressao
        '
        Me.TxtProgressao.AllowDrag = False
        Me.TxtProgressao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtProgressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.TxtProgressao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtProgressao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtProgressao.Location = New System.Drawing.Point(3, 29)
        Me.TxtProgressao.Name = "TxtProgressao"
        Me.TxtProgressao.Size = New System.Drawing.Size(74, 20)
        Me.TxtProgressao.TabIndex = 0
        Me.TxtProgressao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtAntiguidade
        '
        Me.TxtAntiguidade.AllowDrag = False
        Me.TxtAntiguidade.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtAntiguidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.TxtAntiguidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtAntiguidade.ForeColor = System.Drawing.Color.DimGray
        Me.TxtAntiguidade.Location = New System.Drawing.Point(83, 3)
        Me.TxtAntiguidade.Name = "TxtAntiguidade"
        Me.TxtAntiguidade.Size = New System.Drawing.Size(74, 20)
        Me.TxtAntiguidade.TabIndex = 0
        Me.TxtAntiguidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkNovoPostoTrabalho)
        Me.GroupBox4.Controls.Add(Me.Panel3)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel5)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel4)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(19, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(493, 214)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tempo de Serviço"
        '
        'chkNovoPostoTrabalho
        '
        Me.chkNovoPostoTrabalho.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNovoPostoTrabalho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNovoPostoTrabalho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkNovoPostoTrabalho.Location = New System.Drawing.Point(362, 189)
        Me.chkNovoPostoTrabalho.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.chkNovoPostoTrabalho.Name = "chkNovoPostoTrabalho"
        Me.chkNovoPostoTrabalho.Size = New System.Drawing.Size(122, 24)
        Me.chkNovoPostoTrabalho.TabIndex = 0
        Me.chkNovoPostoTrabalho.Text = "Novo Posto Trab."
        Me.ToolTip1.SetToolTip(Me.chkNovoPostoTrabalho, "Novo posto de trabalho (para efeitos de vencimento)")
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkDocenteAEC)
        Me.Panel3.Controls.Add(Me.TxtDepoisProfissionalizacao)
        Me.Panel3.Controls.Add(Me.lblAntesP)
        Me.Panel3.Controls.Add(Me.TxtAntesProfissionalizacao)
        Me.Panel3.Controls.Add(Me.lblDepoisP)
        Me.Panel3.Location = New System.Drawing.Point(7, 87)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(479, 25)
        Me.Panel3.TabIndex = 12
        '
        'chkDocenteAEC
        '
        Me.chkDocenteAEC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDocenteAEC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDocenteAEC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkDocenteAEC.Location = New System.Drawing.Point(2, 2)
        Me.chkDocenteAEC.Name = "chkDocenteAEC"
        Me.chkDocenteAEC.Size = New System.Drawing.Size(102, 24)
        Me.chkDocenteAEC.TabIndex = 0
        Me.chkDocenteAEC.Text = "Docente AEC"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel7.Controls.Add(Me.lbGrupo)
        Me.FlowLayoutPanel7.Controls.Add(Me.cmbGrupo)
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(7, 190)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(351, 21)
        Me.FlowLayoutPanel7.TabIndex = 11
        Me.FlowLayoutPanel7.WrapContents = False
        '
        'cmbGrupo
        '
        Me.cmbGrupo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.cmbGrupo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbGrupo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupo.DropDownWidth = 428
        Me.cmbGrupo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbGrupo.Location = New System.Drawing.Point(46, 0)
        Me.cmbGrupo.MaxDropDownItems = 15
        Me.cmbGrupo.Name = "cmbGrupo"
        Me.cmbGrupo.Size = New System.Drawing.Size(298, 21)
        Me.cmbGrupo.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel1.Controls.Add(Me.lblAno)
        Me.FlowLayoutPanel1.Controls.Add(Me.CmbAnoLectivo)
        Me.FlowLayoutPanel1.Controls.Add(lblInicio)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtDataInicio)
        Me.FlowLayoutPanel1.Controls.Add(lblTermo)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtDataTermo)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(7, 15)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel1.TabIndex = 10
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtDataInicio
        '
        Me.txtDataInicio.AllowDrag = False
        Me.txtDataInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtDataInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataInicio.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataInicio.CustomStyle = "Masked"
        Me.txtDataInicio.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataInicio.Location = New System.Drawing.Point(254, 3)
        Me.txtDataInicio.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtDataInicio.Mask = "##-##-####"
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.ReadOnly = True
        Me.txtDataInicio.Size = New System.Drawing.Size(74, 20)
        Me.txtDataInicio.TabIndex = 2
        Me.txtDataInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDataInicio, "Click para inserir/alterar a Data")
        '
        'txtDataTermo
        '
        Me.txtDataTermo.AllowDrag = False
        Me.txtDataTermo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtDataTermo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataTermo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataTermo.CustomStyle = "Masked"
        Me.txtDataTermo.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataTermo.Location = New System.Drawing.Point(387, 3)
        Me.txtDataTermo.Mask = "##-##-####"
        Me.txtDataTermo.Name = "txtDataTermo"
        Me.txtDataTermo.ReadOnly = True
        Me.txtDataTermo.Size = New System.Drawing.Size(74, 20)
        Me.txtDataTermo.TabIndex = 3
        Me.txtDataTermo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDataTermo, "Click para inserir/alterar a Data")
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel6.Controls.Add(lblVinculo)
        Me.FlowLayoutPanel6.Controls.Add(Me.cmbVinculo)
        Me.FlowLayoutPanel6.Controls.Add(lblDataDR)
        Me.FlowLayoutPanel6.Controls.Add(Me.msktxtDataDiarioRepublica)
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(7, 139)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel6.TabIndex = 11
        Me.FlowLayoutPanel6.WrapContents = False
        '
        'cmbVinculo
        '
        Me.cmbVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.cmbVinculo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbVinculo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbVinculo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbVinculo.Location = New System.Drawing.Point(58, 3)
        Me.cmbVinculo.Name = "cmbVinculo"
        Me.cmbVinculo.Size = New System.Drawing.Size(262, 21)
        Me.cmbVinculo.TabIndex = 0
        '
        'msktxtDataDiarioRepublica
        '
        Me.msktxtDataDiarioRepublica.AllowDrag = False
        Me.msktxtDataDiarioRepublica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.msktxtDataDiarioRepublica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataDiarioRepublica.CustomStyle = "Masked"
        Me.msktxtDataDiarioRepublica.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataDiarioRepublica.Location = New System.Drawing.Point(394, 3)
        Me.msktxtDataDiarioRepublica.Mask = "##-##-####"
        Me.msktxtDataDiarioRepublica.Name = "msktxtDataDiarioRepublica"
        Me.msktxtDataDiarioRepublica.Size = New System.Drawing.Size(69, 20)
        Me.msktxtDataDiarioRepublica.TabIndex = 2
        Me.msktxtDataDiarioRepublica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel2.Controls.Add(lblDecorrido)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtDecorrido)
        Me.FlowLayoutPanel2.Controls.Add(lblDescontar)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtDescontar)
        Me.FlowLayoutPanel2.Controls.Add(Me.ckbNestaEscola)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(7, 39)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel2.TabIndex = 11
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'txtDecorrido
        '
        Me.txtDecorrido.AllowDrag = False
        Me.txtDecorrido.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtDecorrido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtDecorrido.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDecorrido.ForeColor = System.Drawing.Color.DimGray
        Me.txtDecorrido.Location = New System.Drawing.Point(83, 3)
        Me.txtDecorrido.Name = "txtDecorrido"
        Me.txtDecorrido.Size = New System.Drawing.Size(74, 20)
        Me.txtDecorrido.TabIndex = 0
        Me.txtDecorrido.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDescontar
        '
        Me.txtDescontar.AllowDrag = False
        Me.txtDescontar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtDescontar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtDescontar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontar.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontar.Location = New System.Drawing.Point(244, 3)
        Me.txtDescontar.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtDescontar.Name = "txtDescontar"
        Me.txtDescontar.Size = New System.Drawing.Size(74, 20)
        Me.txtDescontar.TabIndex = 0
        Me.txtDescontar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ckbNestaEscola
        '
        Me.ckbNestaEscola.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbNestaEscola.Enabled = False
        Me.ckbNestaEscola.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbNestaEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbNestaEscola.Location = New System.Drawing.Point(355, 2)
        Me.ckbNestaEscola.Margin = New Gizmox.WebGUI.Forms.Padding(31, 2, 0, 0)
        Me.ckbNestaEscola.Name = "ckbNestaEscola"
        Me.ckbNestaEscola.Size = New System.Drawing.Size(110, 24)
        Me.ckbNestaEscola.TabIndex = 0
        Me.ckbNestaEscola.Text = "Cálculo Automático"
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel5.Controls.Add(Me.lbHorario)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtHorario111)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtHorario242)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtHorario123)
        Me.FlowLayoutPanel5.Controls.Add(lblHorarioCompleto)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtHorarioCompleto)
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(7, 164)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel5.TabIndex = 11
        Me.FlowLayoutPanel5.WrapContents = False
        '
        'txtHorario111
        '
        Me.txtHorario111.AllowDrag = False
        Me.txtHorario111.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtHorario111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtHorario111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorario111.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorario111.Location = New System.Drawing.Point(197, 0)
        Me.txtHorario111.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHorario111.MaxLength = 5
        Me.txtHorario111.Name = "txtHorario111"
        Me.txtHorario111.Size = New System.Drawing.Size(28, 20)
        Me.txtHorario111.TabIndex = 0
        Me.txtHorario111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorario242
        '
        Me.txtHorario242.AllowDrag = False
        Me.txtHorario242.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtHorario242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtHorario242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorario242.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorario242.Location = New System.Drawing.Point(230, 0)
        Me.txtHorario242.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtHorario242.MaxLength = 5
        Me.txtHorario242.Name = "txtHorario242"
        Me.txtHorario242.Size = New System.Drawing.Size(28, 20)
        Me.txtHorario242.TabIndex = 0
        Me.txtHorario242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorario123
        '
        Me.txtHorario123.AllowDrag = False
        Me.txtHorario123.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtHorario123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtHorario123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorario123.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorario123.Location = New System.Drawing.Point(263, 0)
        Me.txtHorario123.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtHorario123.MaxLength = 5
        Me.txtHorario123.Name = "txtHorario123"
        Me.txtHorario123.Size = New System.Drawing.Size(28, 20)
        Me.txtHorario123.TabIndex = 0
        Me.txtHorario123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorarioCompleto
        '
        Me.txtHorarioCompleto.AllowDrag = False
        Me.txtHorarioCompleto.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtHorarioCompleto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtHorarioCompleto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorarioCompleto.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorarioCompleto.Location = New System.Drawing.Point(446, 0)
        Me.txtHorarioCompleto.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 3)
        Me.txtHorarioCompleto.MaxLength = 2
        Me.txtHorarioCompleto.Name = "txtHorarioCompleto"
        Me.txtHorarioCompleto.Size = New System.Drawing.Size(23, 20)
        Me.txtHorarioCompleto.TabIndex = 0
        Me.txtHorarioCompleto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel3.Controls.Add(lblAntiguidade)
        Me.FlowLayoutPanel3.Controls.Add(Me.TxtAntiguidade)
        Me.FlowLayoutPanel3.Controls.Add(lblAposentacao)
        Me.FlowLayoutPanel3.Controls.Add(Me.TxtAposentacao)
        Me.FlowLayoutPanel3.Controls.Add(lblProgressao)
        Me.FlowLayoutPanel3.Controls.Add(Me.TxtProgressao)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(7, 64)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel3.TabIndex = 11
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel4.Controls.Add(lblEscola)
        Me.FlowLayoutPanel4.Controls.Add(Me.txtCodEscola)
        Me.FlowLayoutPanel4.Controls.Add(Me.TxtEscola)
        Me.FlowLayoutPanel4.Controls.Add(Me.chkMeiaJornada)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(7, 113)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel4.TabIndex = 11
        Me.FlowLayoutPanel4.WrapContents = False
        '
        'txtCodEscola
        '
        Me.txtCodEscola.AllowDrag = False
        Me.txtCodEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtCodEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodEscola.Location = New System.Drawing.Point(54, 3)
        Me.txtCodEscola.Margin = New Gizmox.WebGUI.Forms.Padding(0, 3, 2, 0)
        Me.txtCodEscola.Name = "txtCodEscola"
        Me.txtCodEscola.Size = New System.Drawing.Size(62, 20)
        Me.txtCodEscola.TabIndex = 0
        Me.txtCodEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodEscola, "Código da Escola")
        '
        'chkMeiaJornada
        '
        Me.chkMeiaJornada.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMeiaJornada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMeiaJornada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkMeiaJornada.Location = New System.Drawing.Point(379, 0)
        Me.chkMeiaJornada.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.chkMeiaJornada.Name = "chkMeiaJornada"
        Me.chkMeiaJornada.Size = New System.Drawing.Size(95, 24)
        Me.chkMeiaJornada.TabIndex = 0
        Me.chkMeiaJornada.Text = "1/2 Jornada"
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(19, 462)
        Me.txtObservacoes.MaxLength = 255
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(493, 40)
        Me.txtObservacoes.TabIndex = 9
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel9.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel9.Controls.Add(Me.cmbTipoFalta)
        Me.FlowLayoutPanel9.Controls.Add(Me.btGravarFalta)
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(7, 3)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel9.TabIndex = 10
        Me.FlowLayoutPanel9.WrapContents = False
        '
        'Label12
        '
        Me.Label12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 23)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Tipo"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTipoFalta
        '
        Me.cmbTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.cmbTipoFalta.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbTipoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoFalta.Location = New System.Drawing.Point(41, 3)
        Me.cmbTipoFalta.Name = "cmbTipoFalta"
        Me.cmbTipoFalta.Size = New System.Drawing.Size(411, 21)
        Me.cmbTipoFalta.TabIndex = 0
        '
        'btGravarFalta
        '
        Me.btGravarFalta.BackColor = System.Drawing.Color.White
        Me.btGravarFalta.CustomTemplate = "BtGravar_Style"
        Me.btGravarFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravarFalta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravarFalta.Location = New System.Drawing.Point(3, 30)
        Me.btGravarFalta.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.btGravarFalta.Name = "btGravarFalta"
        Me.btGravarFalta.Size = New System.Drawing.Size(23, 22)
        Me.btGravarFalta.TabIndex = 1
        Me.btGravarFalta.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravarFalta, "Gravar Falta")
        '
        'FlowLayoutPanel11
        '
        Me.FlowLayoutPanel11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel11.Controls.Add(Label18)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtDiasFalta)
        Me.FlowLayoutPanel11.Controls.Add(Me.lblTempos)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtTemposFalta)
        Me.FlowLayoutPanel11.Controls.Add(Label22)
        Me.FlowLayoutPanel11.Controls.Add(Label23)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtDiasDescontar)
        Me.FlowLayoutPanel11.Controls.Add(Label24)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtTemposDescontar)
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(7, 30)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel11.TabIndex = 11
        Me.FlowLayoutPanel11.WrapContents = False
        '
        'txtDiasFalta
        '
        Me.txtDiasFalta.AllowDrag = False
        Me.txtDiasFalta.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtDiasFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtDiasFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiasFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasFalta.Location = New System.Drawing.Point(41, 3)
        Me.txtDiasFalta.Name = "txtDiasFalta"
        Me.txtDiasFalta.Size = New System.Drawing.Size(50, 20)
        Me.txtDiasFalta.TabIndex = 0
        Me.txtDiasFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTemposFalta
        '
        Me.txtTemposFalta.AllowDrag = False
        Me.txtTemposFalta.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTemposFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtTemposFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTemposFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtTemposFalta.Location = New System.Drawing.Point(159, 3)
        Me.txtTemposFalta.Name = "txtTemposFalta"
        Me.txtTemposFalta.Size = New System.Drawing.Size(50, 20)
        Me.txtTemposFalta.TabIndex = 0
        Me.txtTemposFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDiasDescontar
        '
        Me.txtDiasDescontar.AllowDrag = False
        Me.txtDiasDescontar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtDiasDescontar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtDiasDescontar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiasDescontar.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasDescontar.Location = New System.Drawing.Point(337, 3)
        Me.txtDiasDescontar.Name = "txtDiasDescontar"
        Me.txtDiasDescontar.Size = New System.Drawing.Size(50, 20)
        Me.txtDiasDescontar.TabIndex = 0
        Me.txtDiasDescontar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTemposDescontar
        '
        Me.txtTemposDescontar.AllowDrag = False
        Me.txtTemposDescontar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTemposDescontar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtTemposDescontar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTemposDescontar.ForeColor = System.Drawing.Color.DimGray
        Me.txtTemposDescontar.Location = New System.Drawing.Point(3, 29)
        Me.txtTemposDescontar.Name = "txtTemposDescontar"
        Me.txtTemposDescontar.Size = New System.Drawing.Size(50, 20)
        Me.txtTemposDescontar.TabIndex = 0
        Me.txtTemposDescontar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtTemposDescontar.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel10)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(19, 403)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(493, 37)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Férias"
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.FlowLayoutPanel10.Controls.Add(Label11)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtFeriasConcedidas)
        Me.FlowLayoutPanel10.Controls.Add(Label13)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtFeriasAcumuladas)
        Me.FlowLayoutPanel10.Controls.Add(Label14)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtFeriasGozadas)
        Me.FlowLayoutPanel10.Controls.Add(Label16)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtFeriasFaltas)
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(7, 13)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(478, 21)
        Me.FlowLayoutPanel10.TabIndex = 11
        Me.FlowLayoutPanel10.WrapContents = False
        '
        'txtFeriasConcedidas
        '
        Me.txtFeriasConcedidas.AllowDrag = False
        Me.txtFeriasConcedidas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtFeriasConcedidas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtFeriasConcedidas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFeriasConcedidas.ForeColor = System.Drawing.Color.DimGray
        Me.txtFeriasConcedidas.Location = New System.Drawing.Point(80, 3)
        Me.txtFeriasConcedidas.Name = "txtFeriasConcedidas"
        Me.txtFeriasConcedidas.Size = New System.Drawing.Size(48, 20)
        Me.txtFeriasConcedidas.TabIndex = 0
        Me.txtFeriasConcedidas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFeriasAcumuladas
        '
        Me.txtFeriasAcumuladas.AllowDrag = False
        Me.txtFeriasAcumuladas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtFeriasAcumuladas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtFeriasAcumuladas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFeriasAcumuladas.ForeColor = System.Drawing.Color.DimGray
        Me.txtFeriasAcumuladas.Location = New System.Drawing.Point(216, 3)
        Me.txtFeriasAcumuladas.Name = "txtFeriasAcumuladas"
        Me.txtFeriasAcumuladas.Size = New System.Drawing.Size(48, 20)
        Me.txtFeriasAcumuladas.TabIndex = 0
        Me.txtFeriasAcumuladas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFeriasGozadas
        '
        Me.txtFeriasGozadas.AllowDrag = False
        Me.txtFeriasGozadas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtFeriasGozadas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtFeriasGozadas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFeriasGozadas.ForeColor = System.Drawing.Color.DimGray
        Me.txtFeriasGozadas.Location = New System.Drawing.Point(331, 3)
        Me.txtFeriasGozadas.Name = "txtFeriasGozadas"
        Me.txtFeriasGozadas.Size = New System.Drawing.Size(48, 20)
        Me.txtFeriasGozadas.TabIndex = 0
        Me.txtFeriasGozadas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFeriasFaltas
        '
        Me.txtFeriasFaltas.AllowDrag = False
        Me.txtFeriasFaltas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtFeriasFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtFeriasFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFeriasFaltas.ForeColor = System.Drawing.Color.DimGray
        Me.txtFeriasFaltas.Location = New System.Drawing.Point(3, 29)
        Me.txtFeriasFaltas.Name = "txtFeriasFaltas"
        Me.txtFeriasFaltas.Size = New System.Drawing.Size(48, 20)
        Me.txtFeriasFaltas.TabIndex = 0
        Me.txtFeriasFaltas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'chkFaltasInjustFerias
        '
        Me.chkFaltasInjustFerias.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFaltasInjustFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaltasInjustFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFaltasInjustFerias.Location = New System.Drawing.Point(239, 387)
        Me.chkFaltasInjustFerias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.chkFaltasInjustFerias.Name = "chkFaltasInjustFerias"
        Me.chkFaltasInjustFerias.Size = New System.Drawing.Size(273, 21)
        Me.chkFaltasInjustFerias.TabIndex = 0
        Me.chkFaltasInjustFerias.Text = "Faltas Injustificadas descontam nas férias"
        Me.ToolTip1.SetToolTip(Me.chkFaltasInjustFerias, "As faltas do tipo injustificadas devem ser descontadas para efeitos de dias de fér" & _
                "ias a gozar")
        Me.chkFaltasInjustFerias.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SplitContainer1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.SplitContainer1.FixedPanel = Gizmox.WebGUI.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 6)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = Gizmox.WebGUI.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGFaltas)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlowLayoutPanel9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlowLayoutPanel11)
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(493, 154)
        Me.SplitContainer1.SplitterDistance = 106
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 10
        '
        'DGFaltas
        '
        Me.DGFaltas.AllowDrag = False
        Me.DGFaltas.AllowUserToAddRows = False
        Me.DGFaltas.AllowUserToDeleteRows = False
        Me.DGFaltas.AllowUserToOrderColumns = True
        Me.DGFaltas.AllowUserToResizeColumns = False
        Me.DGFaltas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFaltas.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gainsboro, System.Drawing.Color))
        Me.DGFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFaltas.ColumnHeadersHeight = 26
        Me.DGFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTipoFalta, Me.dgtDiasFalta, Me.dgtTemposFalta, Me.dgtDiasDescontar, Me.dgtTemposDescontar, DataGridViewTextBoxColumn1})
        Me.DGFaltas.Location = New System.Drawing.Point(7, 11)
        Me.DGFaltas.Name = "DGFaltas"
        Me.DGFaltas.ReadOnly = True
        Me.DGFaltas.RowHeadersVisible = False
        Me.DGFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFaltas.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltas.Size = New System.Drawing.Size(483, 117)
        Me.DGFaltas.TabIndex = 0
        Me.DGFaltas.UseInternalPaging = False
        '
        'dgtTipoFalta
        '
        Me.dgtTipoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipoFalta.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtTipoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoFalta.HeaderText = "Tipo"
        Me.dgtTipoFalta.Name = "dgtTipoFalta"
        Me.dgtTipoFalta.ReadOnly = True
        Me.dgtTipoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipoFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTipoFalta.Width = 280
        '
        'dgtDiasFalta
        '
        Me.dgtDiasFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasFalta.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtDiasFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasFalta.HeaderText = "D"
        Me.dgtDiasFalta.Name = "dgtDiasFalta"
        Me.dgtDiasFalta.ReadOnly = True
        Me.dgtDiasFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasFalta.Width = 35
        '
        'dgtTemposFalta
        '
        Me.dgtTemposFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTemposFalta.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTemposFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTemposFalta.HeaderText = "T"
        Me.dgtTemposFalta.Name = "dgtTemposFalta"
        Me.dgtTemposFalta.ReadOnly = True
        Me.dgtTemposFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTemposFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTemposFalta.Width = 35
        '
        'dgtDiasDescontar
        '
        Me.dgtDiasDescontar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasDescontar.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDiasDescontar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasDescontar.HeaderText = "A Descontar"
        Me.dgtDiasDescontar.Name = "dgtDiasDescontar"
        Me.dgtDiasDescontar.ReadOnly = True
        Me.dgtDiasDescontar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasDescontar.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasDescontar.Width = 85
        '
        'dgtTemposDescontar
        '
        Me.dgtTemposDescontar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTemposDescontar.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtTemposDescontar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTemposDescontar.HeaderText = "T"
        Me.dgtTemposDescontar.Name = "dgtTemposDescontar"
        Me.dgtTemposDescontar.ReadOnly = True
        Me.dgtTemposDescontar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTemposDescontar.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTemposDescontar.Visible = False
        Me.dgtTemposDescontar.Width = 38
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.SplitContainer1)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(18, 221)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(493, 163)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Faltas"
        '
        'JTempoServicoIgefe
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)), System.Drawing.Color))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkFaltasInjustFerias)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtObservacoes)
        Me.Controls.Add(lblObservacoes)
        Me.Controls.Add(Me.GroupBox4)
        Me.CustomTemplate = "PopUp"
        Me.ForeColor = System.Drawing.Color.Empty
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(534, 541)
        Me.Text = "INSERIR/EDITAR TEMPO DE SERVIÇO"
        lblEscola.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel10.ResumeLayout(False)
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
