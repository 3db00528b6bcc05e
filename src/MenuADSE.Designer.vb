Partial Class MenuADSE
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel5 As Gizmox.WebGUI.Forms.Panel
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
        Dim DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btNotasMensais = New Gizmox.WebGUI.Forms.Button()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.btGerarFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.gbDadosEscola = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtReferenciaDUC = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoServico = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumFicheiro = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtRetencaoOE = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIPC = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNome = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btApagarFicheiroADSE = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoFicheiroADSE = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaFicheirosADSE = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNUB = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemuneracao_ = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtContribuicao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btErros = New Gizmox.WebGUI.Forms.Button()
        Me.txtDescontosFolhas123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblDescFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDiferenca = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDescontosFolhas = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblDescFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDescontosFolhas111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblDescFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDescontoFolhas242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalRemun123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalRemuneracao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDesconto123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDesconto = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDesconto111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.lblFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalRemun242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalRemun111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDesconto242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Panel5 = New Gizmox.WebGUI.Forms.Panel()
        DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Dim GroupBox2 As New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label7 As New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As New Gizmox.WebGUI.Forms.Label()
        Dim Panel6 As New Gizmox.WebGUI.Forms.Panel()
        Dim Label1 As New Gizmox.WebGUI.Forms.Label()
        Dim Panel4 As New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Me.gbDadosEscola.SuspendLayout()
        Panel5.SuspendLayout()
        CType(Me.DGListaFicheirosADSE, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox2.SuspendLayout()
        Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 417.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Panel1, 1, 4)
        TableLayoutPanel1.Controls.Add(Panel5, 1, 3)
        TableLayoutPanel1.Controls.Add(GroupBox2, 1, 5)
        TableLayoutPanel1.Controls.Add(Panel6, 3, 5)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 7
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 64.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 103.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 414)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(Me.btNotasMensais)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Controls.Add(Me.btGerarFicheiro)
        Panel2.Controls.Add(Me.btRecalcular)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Controls.Add(Me.gbDadosEscola)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(982, 64)
        Panel2.TabIndex = 0
        '
        'btNotasMensais
        '
        Me.btNotasMensais.BackColor = System.Drawing.Color.White
        Me.btNotasMensais.CustomTemplate = "BtNotas_Style"
        Me.btNotasMensais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNotasMensais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNotasMensais.Location = New System.Drawing.Point(303, 0)
        Me.btNotasMensais.Name = "btNotasMensais"
        Me.btNotasMensais.Size = New System.Drawing.Size(23, 25)
        Me.btNotasMensais.TabIndex = 2
        Me.btNotasMensais.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNotasMensais, "Notas")
        '
        'lbLog
        '
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(339, 3)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(635, 19)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "Log"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btGerarFicheiro
        '
        Me.btGerarFicheiro.BackColor = System.Drawing.Color.White
        Me.btGerarFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGerarFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGerarFicheiro.Location = New System.Drawing.Point(258, 0)
        Me.btGerarFicheiro.Name = "btGerarFicheiro"
        Me.btGerarFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btGerarFicheiro.TabIndex = 2
        Me.btGerarFicheiro.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btGerarFicheiro, "Gerar Ficheiro para a ADSE")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(280, 0)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 1
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular Valores")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(158, 2)
        Me.cmbMes.MaxDropDownItems = 13
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(97, 21)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(39, 3)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(63, 21)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(117, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(47, 23)
        Label3.TabIndex = 0
        Label3.Text = "Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(47, 23)
        Label2.TabIndex = 0
        Label2.Text = "Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbDadosEscola
        '
        Me.gbDadosEscola.Controls.Add(Me.txtReferenciaDUC)
        Me.gbDadosEscola.Controls.Add(Label16)
        Me.gbDadosEscola.Controls.Add(Label4)
        Me.gbDadosEscola.Controls.Add(Me.txtCodigoServico)
        Me.gbDadosEscola.Controls.Add(Label15)
        Me.gbDadosEscola.Controls.Add(Label8)
        Me.gbDadosEscola.Controls.Add(Me.txtNumFicheiro)
        Me.gbDadosEscola.Controls.Add(Label17)
        Me.gbDadosEscola.Controls.Add(Me.txtRetencaoOE)
        Me.gbDadosEscola.Controls.Add(Me.txtNome)
        Me.gbDadosEscola.Controls.Add(Label14)
        Me.gbDadosEscola.Controls.Add(Label13)
        Me.gbDadosEscola.Controls.Add(Me.txtNIPC)
        Me.gbDadosEscola.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.gbDadosEscola.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbDadosEscola.Location = New System.Drawing.Point(0, 23)
        Me.gbDadosEscola.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 1)
        Me.gbDadosEscola.Name = "gbDadosEscola"
        Me.gbDadosEscola.Size = New System.Drawing.Size(976, 41)
        Me.gbDadosEscola.TabIndex = 0
        Me.gbDadosEscola.TabStop = False
        '
        'txtReferenciaDUC
        '
        Me.txtReferenciaDUC.AllowDrag = False
        Me.txtReferenciaDUC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReferenciaDUC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReferenciaDUC.ForeColor = System.Drawing.Color.DimGray
        Me.txtReferenciaDUC.Location = New System.Drawing.Point(604, 12)
        Me.txtReferenciaDUC.MaxLength = 15
        Me.txtReferenciaDUC.Name = "txtReferenciaDUC"
        Me.txtReferenciaDUC.Size = New System.Drawing.Size(131, 20)
        Me.txtReferenciaDUC.TabIndex = 1
        Me.txtReferenciaDUC.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(750, 26)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(57, 10)
        Label16.TabIndex = 0
        Label16.Text = "(AAAAMM)"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(5, 12)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(46, 22)
        Label4.TabIndex = 0
        Label4.Text = "Código"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoServico
        '
        Me.txtCodigoServico.AllowDrag = False
        Me.txtCodigoServico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCodigoServico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoServico.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoServico.Location = New System.Drawing.Point(57, 12)
        Me.txtCodigoServico.MaxLength = 6
        Me.txtCodigoServico.Name = "txtCodigoServico"
        Me.txtCodigoServico.Size = New System.Drawing.Size(56, 20)
        Me.txtCodigoServico.TabIndex = 1
        Me.txtCodigoServico.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(743, 9)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(82, 19)
        Label15.TabIndex = 0
        Label15.Text = "Retenção OE"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(546, 12)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(59, 23)
        Label8.TabIndex = 0
        Label8.Text = "Ref. DUC"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumFicheiro
        '
        Me.txtNumFicheiro.AllowDrag = False
        Me.txtNumFicheiro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumFicheiro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumFicheiro.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumFicheiro.Location = New System.Drawing.Point(943, 12)
        Me.txtNumFicheiro.MaxLength = 2
        Me.txtNumFicheiro.Name = "txtNumFicheiro"
        Me.txtNumFicheiro.Size = New System.Drawing.Size(27, 20)
        Me.txtNumFicheiro.TabIndex = 1
        Me.txtNumFicheiro.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(875, 12)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(67, 23)
        Label17.TabIndex = 0
        Label17.Text = "Nº Ficheiro"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRetencaoOE
        '
        Me.txtRetencaoOE.AllowDrag = False
        Me.txtRetencaoOE.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetencaoOE.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetencaoOE.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetencaoOE.Location = New System.Drawing.Point(826, 12)
        Me.txtRetencaoOE.MaxLength = 6
        Me.txtRetencaoOE.Name = "txtRetencaoOE"
        Me.txtRetencaoOE.Size = New System.Drawing.Size(46, 20)
        Me.txtRetencaoOE.TabIndex = 1
        Me.txtRetencaoOE.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(276, 12)
        Me.txtNome.MaxLength = 60
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(264, 20)
        Me.txtNome.TabIndex = 1
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(231, 12)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(40, 23)
        Label14.TabIndex = 0
        Label14.Text = "Nome"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(119, 12)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(35, 23)
        Label13.TabIndex = 0
        Label13.Text = "NIPC"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNIPC
        '
        Me.txtNIPC.AllowDrag = False
        Me.txtNIPC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIPC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIPC.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIPC.Location = New System.Drawing.Point(159, 12)
        Me.txtNIPC.MaxLength = 9
        Me.txtNIPC.Name = "txtNIPC"
        Me.txtNIPC.Size = New System.Drawing.Size(62, 20)
        Me.txtNIPC.TabIndex = 1
        Me.txtNIPC.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel1, 3)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(5, 295)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(982, 8)
        Panel1.TabIndex = 0
        '
        'Panel5
        '
        Panel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel5, 3)
        Panel5.Controls.Add(Me.cmbFF)
        Panel5.Controls.Add(Me.cmbNome)
        Panel5.Controls.Add(Me.btApagarFicheiroADSE)
        Panel5.Controls.Add(Me.btNovoFicheiroADSE)
        Panel5.Controls.Add(Me.DGListaFicheirosADSE)
        Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel5.Location = New System.Drawing.Point(5, 69)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(982, 226)
        Panel5.TabIndex = 0
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(585, 1)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(72, 21)
        Me.cmbFF.TabIndex = 1
        '
        'cmbNome
        '
        Me.cmbNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNome.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNome.Location = New System.Drawing.Point(105, 1)
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.Size = New System.Drawing.Size(351, 21)
        Me.cmbNome.TabIndex = 1
        '
        'btApagarFicheiroADSE
        '
        Me.btApagarFicheiroADSE.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagarFicheiroADSE.BackColor = System.Drawing.Color.White
        Me.btApagarFicheiroADSE.CustomTemplate = "BtApagar_Style"
        Me.btApagarFicheiroADSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarFicheiroADSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarFicheiroADSE.Location = New System.Drawing.Point(958, 25)
        Me.btApagarFicheiroADSE.Name = "btApagarFicheiroADSE"
        Me.btApagarFicheiroADSE.Size = New System.Drawing.Size(23, 25)
        Me.btApagarFicheiroADSE.TabIndex = 1
        Me.btApagarFicheiroADSE.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarFicheiroADSE, "Apagar Registo")
        '
        'btNovoFicheiroADSE
        '
        Me.btNovoFicheiroADSE.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovoFicheiroADSE.BackColor = System.Drawing.Color.White
        Me.btNovoFicheiroADSE.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoFicheiroADSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoFicheiroADSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoFicheiroADSE.Location = New System.Drawing.Point(936, 25)
        Me.btNovoFicheiroADSE.Name = "btNovoFicheiroADSE"
        Me.btNovoFicheiroADSE.Size = New System.Drawing.Size(23, 25)
        Me.btNovoFicheiroADSE.TabIndex = 1
        Me.btNovoFicheiroADSE.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoFicheiroADSE, "Novo registo")
        '
        'DGListaFicheirosADSE
        '
        Me.DGListaFicheirosADSE.AllowDrag = False
        Me.DGListaFicheirosADSE.AllowUserToAddRows = False
        Me.DGListaFicheirosADSE.AllowUserToResizeColumns = False
        Me.DGListaFicheirosADSE.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFicheirosADSE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFicheirosADSE.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGListaFicheirosADSE.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFicheirosADSE.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGListaFicheirosADSE.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFicheirosADSE.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFicheirosADSE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFicheirosADSE.ColumnHeadersHeight = 26
        Me.DGListaFicheirosADSE.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNUB, Me.dgtNome, Me.dgtTipo, Me.dgtData, Me.dgtFF, Me.dgtRemuneracao_, Me.dgtDesconto, Me.dgtContribuicao, DataGridViewTextBoxColumn5})
        Me.DGListaFicheirosADSE.Location = New System.Drawing.Point(0, 24)
        Me.DGListaFicheirosADSE.Name = "DGListaFicheirosADSE"
        Me.DGListaFicheirosADSE.ReadOnly = True
        Me.DGListaFicheirosADSE.RowHeadersVisible = False
        Me.DGListaFicheirosADSE.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFicheirosADSE.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFicheirosADSE.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFicheirosADSE.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFicheirosADSE.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGListaFicheirosADSE.Size = New System.Drawing.Size(976, 201)
        Me.DGListaFicheirosADSE.TabIndex = 0
        Me.DGListaFicheirosADSE.UseInternalPaging = False
        '
        'dgtNUB
        '
        Me.dgtNUB.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNUB.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNUB.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNUB.HeaderText = "NUB"
        Me.dgtNUB.Name = "dgtNUB"
        Me.dgtNUB.ReadOnly = True
        Me.dgtNUB.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNUB.Width = 106
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 352
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipo.Width = 50
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data "
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.Width = 75
        '
        'dgtFF
        '
        Me.dgtFF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFF.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtFF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFF.HeaderText = "F. F."
        Me.dgtFF.Name = "dgtFF"
        Me.dgtFF.ReadOnly = True
        Me.dgtFF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFF.Width = 50
        '
        'dgtRemuneracao_
        '
        Me.dgtRemuneracao_.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.dgtRemuneracao_.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtRemuneracao_.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemuneracao_.HeaderText = "Remuneracao"
        Me.dgtRemuneracao_.Name = "dgtRemuneracao_"
        Me.dgtRemuneracao_.ReadOnly = True
        Me.dgtRemuneracao_.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemuneracao_.Width = 111
        '
        'dgtDesconto
        '
        Me.dgtDesconto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.dgtDesconto.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDesconto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesconto.HeaderText = "Desconto"
        Me.dgtDesconto.Name = "dgtDesconto"
        Me.dgtDesconto.ReadOnly = True
        Me.dgtDesconto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesconto.Width = 111
        '
        'dgtContribuicao
        '
        Me.dgtContribuicao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.dgtContribuicao.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtContribuicao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtContribuicao.HeaderText = "Contribuição"
        Me.dgtContribuicao.Name = "dgtContribuicao"
        Me.dgtContribuicao.ReadOnly = True
        Me.dgtContribuicao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtContribuicao.Width = 111
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle12
        DataGridViewTextBoxColumn5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn5.HeaderText = " "
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn5.ReadOnly = True
        DataGridViewTextBoxColumn5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn5.Width = 22
        '
        'GroupBox1
        '
        GroupBox2.Controls.Add(Me.btErros)
        GroupBox2.Controls.Add(Me.txtDescontosFolhas123)
        GroupBox2.Controls.Add(Me.lblDescFF123)
        GroupBox2.Controls.Add(Me.txtDiferenca)
        GroupBox2.Controls.Add(Label7)
        GroupBox2.Controls.Add(Me.txtTotalDescontosFolhas)
        GroupBox2.Controls.Add(Label6)
        GroupBox2.Controls.Add(Me.lblDescFF111)
        GroupBox2.Controls.Add(Me.txtDescontosFolhas111)
        GroupBox2.Controls.Add(Me.lblDescFF242)
        GroupBox2.Controls.Add(Me.txtDescontoFolhas242)
        GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Location = New System.Drawing.Point(5, 303)
        GroupBox2.Name = "GroupBox1"
        GroupBox2.Size = New System.Drawing.Size(417, 103)
        GroupBox2.TabIndex = 0
        GroupBox2.TabStop = False
        '
        'btErros
        '
        Me.btErros.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btErros.BackColor = System.Drawing.Color.White
        Me.btErros.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btErros.ForeColor = System.Drawing.Color.Red
        Me.btErros.Location = New System.Drawing.Point(386, 47)
        Me.btErros.Name = "btErros"
        Me.btErros.Size = New System.Drawing.Size(23, 25)
        Me.btErros.TabIndex = 1
        Me.btErros.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btErros, "Filtrar Erros")
        Me.btErros.Visible = False
        '
        'txtDescontosFolhas123
        '
        Me.txtDescontosFolhas123.AllowDrag = False
        Me.txtDescontosFolhas123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosFolhas123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontosFolhas123.CustomStyle = "Masked"
        Me.txtDescontosFolhas123.Enabled = False
        Me.txtDescontosFolhas123.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosFolhas123.Location = New System.Drawing.Point(194, 32)
        Me.txtDescontosFolhas123.Name = "txtDescontosFolhas123"
        Me.txtDescontosFolhas123.ReadOnly = True
        Me.txtDescontosFolhas123.Size = New System.Drawing.Size(77, 20)
        Me.txtDescontosFolhas123.TabIndex = 1
        Me.txtDescontosFolhas123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblDescFF123
        '
        Me.lblDescFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescFF123.Location = New System.Drawing.Point(4, 29)
        Me.lblDescFF123.Name = "lblDescFF123"
        Me.lblDescFF123.Size = New System.Drawing.Size(182, 23)
        Me.lblDescFF123.TabIndex = 0
        Me.lblDescFF123.Text = "Descontos Folhas (F.F. 123_)"
        Me.lblDescFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDiferenca
        '
        Me.txtDiferenca.AllowDrag = False
        Me.txtDiferenca.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiferenca.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiferenca.CustomStyle = "Masked"
        Me.txtDiferenca.Enabled = False
        Me.txtDiferenca.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiferenca.Location = New System.Drawing.Point(340, 75)
        Me.txtDiferenca.Name = "txtDiferenca"
        Me.txtDiferenca.ReadOnly = True
        Me.txtDiferenca.Size = New System.Drawing.Size(69, 20)
        Me.txtDiferenca.TabIndex = 1
        Me.txtDiferenca.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(273, 73)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(64, 20)
        Label7.TabIndex = 0
        Label7.Text = "Diferença"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalDescontosFolhas
        '
        Me.txtTotalDescontosFolhas.AllowDrag = False
        Me.txtTotalDescontosFolhas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDescontosFolhas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDescontosFolhas.CustomStyle = "Masked"
        Me.txtTotalDescontosFolhas.Enabled = False
        Me.txtTotalDescontosFolhas.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDescontosFolhas.Location = New System.Drawing.Point(194, 75)
        Me.txtTotalDescontosFolhas.Name = "txtTotalDescontosFolhas"
        Me.txtTotalDescontosFolhas.ReadOnly = True
        Me.txtTotalDescontosFolhas.Size = New System.Drawing.Size(77, 20)
        Me.txtTotalDescontosFolhas.TabIndex = 1
        Me.txtTotalDescontosFolhas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(3, 74)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(182, 23)
        Label6.TabIndex = 0
        Label6.Text = "Total"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescFF111
        '
        Me.lblDescFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescFF111.Location = New System.Drawing.Point(4, 8)
        Me.lblDescFF111.Name = "lblDescFF111"
        Me.lblDescFF111.Size = New System.Drawing.Size(181, 23)
        Me.lblDescFF111.TabIndex = 0
        Me.lblDescFF111.Text = "Descontos Folhas (F.F. 111)"
        Me.lblDescFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescontosFolhas111
        '
        Me.txtDescontosFolhas111.AllowDrag = False
        Me.txtDescontosFolhas111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosFolhas111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontosFolhas111.CustomStyle = "Masked"
        Me.txtDescontosFolhas111.Enabled = False
        Me.txtDescontosFolhas111.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosFolhas111.Location = New System.Drawing.Point(194, 11)
        Me.txtDescontosFolhas111.Name = "txtDescontosFolhas111"
        Me.txtDescontosFolhas111.ReadOnly = True
        Me.txtDescontosFolhas111.Size = New System.Drawing.Size(77, 20)
        Me.txtDescontosFolhas111.TabIndex = 1
        Me.txtDescontosFolhas111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblDescFF242
        '
        Me.lblDescFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescFF242.Location = New System.Drawing.Point(4, 50)
        Me.lblDescFF242.Name = "lblDescFF242"
        Me.lblDescFF242.Size = New System.Drawing.Size(182, 23)
        Me.lblDescFF242.TabIndex = 0
        Me.lblDescFF242.Text = "Descontos Folhas (F.F. 242)"
        Me.lblDescFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescontoFolhas242
        '
        Me.txtDescontoFolhas242.AllowDrag = False
        Me.txtDescontoFolhas242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontoFolhas242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontoFolhas242.CustomStyle = "Masked"
        Me.txtDescontoFolhas242.Enabled = False
        Me.txtDescontoFolhas242.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontoFolhas242.Location = New System.Drawing.Point(194, 53)
        Me.txtDescontoFolhas242.Name = "txtDescontoFolhas242"
        Me.txtDescontoFolhas242.ReadOnly = True
        Me.txtDescontoFolhas242.Size = New System.Drawing.Size(77, 20)
        Me.txtDescontoFolhas242.TabIndex = 1
        Me.txtDescontoFolhas242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel6
        '
        Panel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel6.Controls.Add(Me.txtTotalRemun123)
        Panel6.Controls.Add(Me.txtTotalContribuicao111)
        Panel6.Controls.Add(Me.lblFF123)
        Panel6.Controls.Add(Me.txtTotalRemuneracao)
        Panel6.Controls.Add(Me.txtTotalDesconto123)
        Panel6.Controls.Add(Label1)
        Panel6.Controls.Add(Me.txtTotalContribuicao123)
        Panel6.Controls.Add(Me.txtTotalDesconto)
        Panel6.Controls.Add(Me.txtTotalContribuicao)
        Panel6.Controls.Add(Me.txtTotalDesconto111)
        Panel6.Controls.Add(Me.lblFF242)
        Panel6.Controls.Add(Me.lblFF111)
        Panel6.Controls.Add(Me.txtTotalRemun242)
        Panel6.Controls.Add(Me.txtTotalRemun111)
        Panel6.Controls.Add(Me.txtTotalDesconto242)
        Panel6.Controls.Add(Me.txtTotalContribuicao242)
        Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel6.Location = New System.Drawing.Point(430, 303)
        Panel6.Name = "Panel6"
        Panel6.Size = New System.Drawing.Size(557, 103)
        Panel6.TabIndex = 0
        '
        'txtTotalRemun123
        '
        Me.txtTotalRemun123.AllowDrag = False
        Me.txtTotalRemun123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemun123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemun123.CustomStyle = "Masked"
        Me.txtTotalRemun123.Enabled = False
        Me.txtTotalRemun123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemun123.Location = New System.Drawing.Point(200, 28)
        Me.txtTotalRemun123.Name = "txtTotalRemun123"
        Me.txtTotalRemun123.ReadOnly = True
        Me.txtTotalRemun123.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalRemun123.TabIndex = 1
        Me.txtTotalRemun123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalContribuicao111
        '
        Me.txtTotalContribuicao111.AllowDrag = False
        Me.txtTotalContribuicao111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao111.CustomStyle = "Masked"
        Me.txtTotalContribuicao111.Enabled = False
        Me.txtTotalContribuicao111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao111.Location = New System.Drawing.Point(422, 6)
        Me.txtTotalContribuicao111.Name = "txtTotalContribuicao111"
        Me.txtTotalContribuicao111.ReadOnly = True
        Me.txtTotalContribuicao111.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalContribuicao111.TabIndex = 1
        Me.txtTotalContribuicao111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFF123
        '
        Me.lblFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF123.Location = New System.Drawing.Point(-4, 28)
        Me.lblFF123.Name = "lblFF123"
        Me.lblFF123.Size = New System.Drawing.Size(197, 23)
        Me.lblFF123.TabIndex = 0
        Me.lblFF123.Text = "Fonte de Financiamento 123_"
        Me.lblFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalRemuneracao
        '
        Me.txtTotalRemuneracao.AllowDrag = False
        Me.txtTotalRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemuneracao.CustomStyle = "Masked"
        Me.txtTotalRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemuneracao.Location = New System.Drawing.Point(200, 72)
        Me.txtTotalRemuneracao.Name = "txtTotalRemuneracao"
        Me.txtTotalRemuneracao.ReadOnly = True
        Me.txtTotalRemuneracao.Size = New System.Drawing.Size(113, 20)
        Me.txtTotalRemuneracao.TabIndex = 1
        Me.txtTotalRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDesconto123
        '
        Me.txtTotalDesconto123.AllowDrag = False
        Me.txtTotalDesconto123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDesconto123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDesconto123.CustomStyle = "Masked"
        Me.txtTotalDesconto123.Enabled = False
        Me.txtTotalDesconto123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDesconto123.Location = New System.Drawing.Point(311, 28)
        Me.txtTotalDesconto123.Name = "txtTotalDesconto123"
        Me.txtTotalDesconto123.ReadOnly = True
        Me.txtTotalDesconto123.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalDesconto123.TabIndex = 1
        Me.txtTotalDesconto123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(133, 72)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(60, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalContribuicao123
        '
        Me.txtTotalContribuicao123.AllowDrag = False
        Me.txtTotalContribuicao123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao123.CustomStyle = "Masked"
        Me.txtTotalContribuicao123.Enabled = False
        Me.txtTotalContribuicao123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao123.Location = New System.Drawing.Point(422, 28)
        Me.txtTotalContribuicao123.Name = "txtTotalContribuicao123"
        Me.txtTotalContribuicao123.ReadOnly = True
        Me.txtTotalContribuicao123.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalContribuicao123.TabIndex = 1
        Me.txtTotalContribuicao123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDesconto
        '
        Me.txtTotalDesconto.AllowDrag = False
        Me.txtTotalDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDesconto.CustomStyle = "Masked"
        Me.txtTotalDesconto.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDesconto.Location = New System.Drawing.Point(311, 72)
        Me.txtTotalDesconto.Name = "txtTotalDesconto"
        Me.txtTotalDesconto.ReadOnly = True
        Me.txtTotalDesconto.Size = New System.Drawing.Size(113, 20)
        Me.txtTotalDesconto.TabIndex = 1
        Me.txtTotalDesconto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalContribuicao
        '
        Me.txtTotalContribuicao.AllowDrag = False
        Me.txtTotalContribuicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao.CustomStyle = "Masked"
        Me.txtTotalContribuicao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao.Location = New System.Drawing.Point(422, 72)
        Me.txtTotalContribuicao.Name = "txtTotalContribuicao"
        Me.txtTotalContribuicao.ReadOnly = True
        Me.txtTotalContribuicao.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalContribuicao.TabIndex = 1
        Me.txtTotalContribuicao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDesconto111
        '
        Me.txtTotalDesconto111.AllowDrag = False
        Me.txtTotalDesconto111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDesconto111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDesconto111.CustomStyle = "Masked"
        Me.txtTotalDesconto111.Enabled = False
        Me.txtTotalDesconto111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDesconto111.Location = New System.Drawing.Point(311, 6)
        Me.txtTotalDesconto111.Name = "txtTotalDesconto111"
        Me.txtTotalDesconto111.ReadOnly = True
        Me.txtTotalDesconto111.Size = New System.Drawing.Size(113, 20)
        Me.txtTotalDesconto111.TabIndex = 1
        Me.txtTotalDesconto111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFF242
        '
        Me.lblFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF242.Location = New System.Drawing.Point(-1, 50)
        Me.lblFF242.Name = "lblFF242"
        Me.lblFF242.Size = New System.Drawing.Size(194, 23)
        Me.lblFF242.TabIndex = 0
        Me.lblFF242.Text = "Fonte de Financiamento 242"
        Me.lblFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFF111
        '
        Me.lblFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF111.Location = New System.Drawing.Point(-4, 6)
        Me.lblFF111.Name = "lblFF111"
        Me.lblFF111.Size = New System.Drawing.Size(197, 23)
        Me.lblFF111.TabIndex = 0
        Me.lblFF111.Text = "Fonte de Financiamento 111"
        Me.lblFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalRemun242
        '
        Me.txtTotalRemun242.AllowDrag = False
        Me.txtTotalRemun242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemun242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemun242.CustomStyle = "Masked"
        Me.txtTotalRemun242.Enabled = False
        Me.txtTotalRemun242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemun242.Location = New System.Drawing.Point(200, 50)
        Me.txtTotalRemun242.Name = "txtTotalRemun242"
        Me.txtTotalRemun242.ReadOnly = True
        Me.txtTotalRemun242.Size = New System.Drawing.Size(113, 20)
        Me.txtTotalRemun242.TabIndex = 1
        Me.txtTotalRemun242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalRemun111
        '
        Me.txtTotalRemun111.AllowDrag = False
        Me.txtTotalRemun111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemun111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemun111.CustomStyle = "Masked"
        Me.txtTotalRemun111.Enabled = False
        Me.txtTotalRemun111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemun111.Location = New System.Drawing.Point(200, 6)
        Me.txtTotalRemun111.Name = "txtTotalRemun111"
        Me.txtTotalRemun111.ReadOnly = True
        Me.txtTotalRemun111.Size = New System.Drawing.Size(113, 20)
        Me.txtTotalRemun111.TabIndex = 1
        Me.txtTotalRemun111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDesconto242
        '
        Me.txtTotalDesconto242.AllowDrag = False
        Me.txtTotalDesconto242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDesconto242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDesconto242.CustomStyle = "Masked"
        Me.txtTotalDesconto242.Enabled = False
        Me.txtTotalDesconto242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDesconto242.Location = New System.Drawing.Point(311, 50)
        Me.txtTotalDesconto242.Name = "txtTotalDesconto242"
        Me.txtTotalDesconto242.ReadOnly = True
        Me.txtTotalDesconto242.Size = New System.Drawing.Size(113, 20)
        Me.txtTotalDesconto242.TabIndex = 1
        Me.txtTotalDesconto242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalContribuicao242
        '
        Me.txtTotalContribuicao242.AllowDrag = False
        Me.txtTotalContribuicao242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao242.CustomStyle = "Masked"
        Me.txtTotalContribuicao242.Enabled = False
        Me.txtTotalContribuicao242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao242.Location = New System.Drawing.Point(422, 50)
        Me.txtTotalContribuicao242.Name = "txtTotalContribuicao242"
        Me.txtTotalContribuicao242.ReadOnly = True
        Me.txtTotalContribuicao242.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalContribuicao242.TabIndex = 1
        Me.txtTotalContribuicao242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel4.Location = New System.Drawing.Point(690, 38)
        Panel4.Name = "Panel3"
        Panel4.Size = New System.Drawing.Size(294, 193)
        Panel4.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(611, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "+"
        Me.ToolTip1.SetToolTip(Me.Button1, "Novo Ficheiro CGA")
        '
        'MenuADSE
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(992, 414)
        Panel2.ResumeLayout(False)
        Me.gbDadosEscola.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        CType(Me.DGListaFicheirosADSE, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox2.ResumeLayout(False)
        Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
