Partial Public Class MenuBanco
    Inherits InovarMais.Core.Web.UserControlBase

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim lbnomemunicipio As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim lbNomeLocalidade As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Panel5 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridCellsStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridCellsStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridCellsStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridCellsStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridCellsStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridCellsStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridCellsStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridCellsStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridCellsStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label29 As Gizmox.WebGUI.Forms.Label
        Dim Label33 As Gizmox.WebGUI.Forms.Label
        Dim Label26 As Gizmox.WebGUI.Forms.Label
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbBancos = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtProcuraNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarRegisto = New Gizmox.WebGUI.Forms.Button()
        Me.DGBancos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome_ = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIBAN = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtBicSwift = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFonteFinanciamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalAbonos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalDescontos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalReceber = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.cmbTipoFicheiro = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btGerarFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkFF242 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFF123 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFF111 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtReferenciaEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.dtpDiaTransferencia = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.txtNIBEscola = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalReceber123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDescontos123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblExportarFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalAbonos123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTAbonosFolhas123 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTDescontosFolhas123 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTLiquidoFolhas123 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblFolhasFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTAbonosFolhas242 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTDescontosFolhas242 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTLiquidoFolhas242 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblFolhasFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.lblFolhasFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTLiquidoFolhas111 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalAbonos = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTDescontosFolhas111 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTAbonosFolhas111 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalDescontos = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalReceber = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblExportarFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalAbonos242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDescontos242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalReceber242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalAbonos111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblExportarFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalDescontos111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalReceber111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        lbnomemunicipio = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        lbNomeLocalidade = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Panel5 = New Gizmox.WebGUI.Forms.Panel()
        DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label29 = New Gizmox.WebGUI.Forms.Label()
        Label33 = New Gizmox.WebGUI.Forms.Label()
        Label26 = New Gizmox.WebGUI.Forms.Label()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DGBancos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 369.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 13.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 610.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Panel5, 1, 3)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 7
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 29.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 41.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(1002, 475)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(lbnomemunicipio)
        Panel2.Controls.Add(Me.cmbFF)
        Panel2.Controls.Add(Label9)
        Panel2.Controls.Add(Me.cmbBancos)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(lbNomeLocalidade)
        Panel2.Controls.Add(Label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(992, 29)
        Panel2.TabIndex = 0
        '
        'lbnomemunicipio
        '
        lbnomemunicipio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lbnomemunicipio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        lbnomemunicipio.Location = New System.Drawing.Point(491, 0)
        lbnomemunicipio.Name = "Label14"
        lbnomemunicipio.Size = New System.Drawing.Size(21, 23)
        lbnomemunicipio.TabIndex = 0
        lbnomemunicipio.Text = "FF"
        lbnomemunicipio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(512, 1)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(73, 21)
        Me.cmbFF.TabIndex = 1
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label9.Location = New System.Drawing.Point(218, 1)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(44, 23)
        Label9.TabIndex = 0
        Label9.Text = "Banco"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbBancos
        '
        Me.cmbBancos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbBancos.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbBancos.Location = New System.Drawing.Point(261, 2)
        Me.cmbBancos.Name = "cmbBancos"
        Me.cmbBancos.Size = New System.Drawing.Size(227, 21)
        Me.cmbBancos.TabIndex = 1
        '
        'lbLog
        '
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(594, 2)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(383, 19)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "Log"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(127, 2)
        Me.cmbMes.MaxDropDownItems = 13
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(88, 21)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(37, 2)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(57, 21)
        Me.cmbAno.TabIndex = 1
        '
        'lbNomeLocalidade
        '
        lbNomeLocalidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lbNomeLocalidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        lbNomeLocalidade.Location = New System.Drawing.Point(94, 1)
        lbNomeLocalidade.Name = "Label3"
        lbNomeLocalidade.Size = New System.Drawing.Size(33, 23)
        lbNomeLocalidade.TabIndex = 0
        lbNomeLocalidade.Text = "Mês"
        lbNomeLocalidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 1)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(33, 23)
        Label2.TabIndex = 0
        Label2.Text = "Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Panel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel5, 3)
        Panel5.Controls.Add(Me.Panel6)
        Panel5.Controls.Add(Me.Panel4)
        Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel5.Location = New System.Drawing.Point(5, 34)
        Panel5.Name = "Panel5"
        TableLayoutPanel1.SetRowSpan(Panel5, 2)
        Panel5.Size = New System.Drawing.Size(992, 431)
        Panel5.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtProcuraNome)
        Me.Panel6.Controls.Add(Me.btRecalcular)
        Me.Panel6.Controls.Add(Me.btApagarRegisto)
        Me.Panel6.Controls.Add(Me.DGBancos)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(992, 280)
        Me.Panel6.TabIndex = 3
        '
        'txtProcuraNome
        '
        Me.txtProcuraNome.AllowDrag = False
        Me.txtProcuraNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcuraNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcuraNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcuraNome.Location = New System.Drawing.Point(73, 5)
        Me.txtProcuraNome.MaxLength = 255
        Me.txtProcuraNome.Name = "txtProcuraNome"
        Me.txtProcuraNome.Size = New System.Drawing.Size(168, 20)
        Me.txtProcuraNome.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtProcuraNome, "Procurar por Processo ou Nome")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(945, 1)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 1
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular")
        '
        'btApagarRegisto
        '
        Me.btApagarRegisto.BackColor = System.Drawing.Color.White
        Me.btApagarRegisto.CustomTemplate = "BtApagar_Style"
        Me.btApagarRegisto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarRegisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarRegisto.Location = New System.Drawing.Point(967, 1)
        Me.btApagarRegisto.Name = "btApagarRegisto"
        Me.btApagarRegisto.Size = New System.Drawing.Size(23, 25)
        Me.btApagarRegisto.TabIndex = 1
        Me.btApagarRegisto.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarRegisto, "Apagar Registo")
        '
        'DGBancos
        '
        Me.DGBancos.AllowDrag = False
        Me.DGBancos.AllowUserToAddRows = False
        Me.DGBancos.AllowUserToResizeColumns = False
        Me.DGBancos.AllowUserToResizeRows = False
        DataGridCellsStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridCellsStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBancos.AlternatingRowsDefaultCellStyle = DataGridCellsStyle1
        Me.DGBancos.BackgroundColor = System.Drawing.Color.White
        Me.DGBancos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGBancos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGBancos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridCellsStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellsStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridCellsStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridCellsStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridCellsStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridCellsStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridCellsStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridCellsStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGBancos.ColumnHeadersDefaultCellStyle = DataGridCellsStyle3
        Me.DGBancos.ColumnHeadersHeight = 26
        Me.DGBancos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome_, Me.dgtIBAN, Me.dgtBicSwift, Me.dgtFonteFinanciamento, Me.dgtTotalAbonos, Me.dgtTotalDescontos, Me.dgtTotalReceber, DataGridViewTextBoxColumn7})
        Me.DGBancos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGBancos.ItemsPerPage = 50
        Me.DGBancos.Location = New System.Drawing.Point(0, 0)
        Me.DGBancos.Name = "DGBancos"
        Me.DGBancos.ReadOnly = True
        Me.DGBancos.RowHeadersVisible = False
        Me.DGBancos.RowHeadersWidth = 50
        DataGridCellsStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridCellsStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridCellsStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridCellsStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridCellsStyle2.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGBancos.RowsDefaultCellStyle = DataGridCellsStyle2
        Me.DGBancos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBancos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGBancos.Size = New System.Drawing.Size(992, 280)
        Me.DGBancos.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 65
        '
        'dgtNome_
        '
        Me.dgtNome_.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtNome_.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNome_.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome_.HeaderText = "                                                           Nome"
        Me.dgtNome_.Name = "dgtNome_"
        Me.dgtNome_.ReadOnly = True
        Me.dgtNome_.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome_.Width = 255
        '
        'dgtIBAN
        '
        Me.dgtIBAN.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellsStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellsStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIBAN.DefaultCellStyle = DataGridCellsStyle5
        Me.dgtIBAN.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIBAN.HeaderText = "IBAN"
        Me.dgtIBAN.Name = "dgtIBAN"
        Me.dgtIBAN.ReadOnly = True
        Me.dgtIBAN.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIBAN.Width = 160
        '
        'dgtBicSwift
        '
        Me.dgtBicSwift.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtBicSwift.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtBicSwift.HeaderText = "BIC/SWIFT"
        Me.dgtBicSwift.Name = "dgtBicSwift"
        Me.dgtBicSwift.ReadOnly = True
        Me.dgtBicSwift.Width = 90
        '
        'dgtFonteFinanciamento
        '
        DataGridCellsStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellsStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFonteFinanciamento.DefaultCellStyle = DataGridCellsStyle4
        Me.dgtFonteFinanciamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFonteFinanciamento.HeaderText = "F. Financ."
        Me.dgtFonteFinanciamento.Name = "dgtFonteFinanciamento"
        Me.dgtFonteFinanciamento.ReadOnly = True
        Me.dgtFonteFinanciamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFonteFinanciamento.Width = 70
        '
        'dgtTotalAbonos
        '
        Me.dgtTotalAbonos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellsStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridCellsStyle6.Format = "N2"
        DataGridCellsStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridCellsStyle6.NullValue = Nothing
        Me.dgtTotalAbonos.DefaultCellStyle = DataGridCellsStyle6
        Me.dgtTotalAbonos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalAbonos.HeaderText = "Total Abonos"
        Me.dgtTotalAbonos.Name = "dgtTotalAbonos"
        Me.dgtTotalAbonos.ReadOnly = True
        Me.dgtTotalAbonos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtTotalDescontos
        '
        Me.dgtTotalDescontos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellsStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridCellsStyle10.Format = "N2"
        DataGridCellsStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalDescontos.DefaultCellStyle = DataGridCellsStyle10
        Me.dgtTotalDescontos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalDescontos.HeaderText = "Total Descontos"
        Me.dgtTotalDescontos.Name = "dgtTotalDescontos"
        Me.dgtTotalDescontos.ReadOnly = True
        Me.dgtTotalDescontos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalDescontos.Width = 110
        '
        'dgtTotalReceber
        '
        Me.dgtTotalReceber.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellsStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridCellsStyle9.Format = "N2"
        DataGridCellsStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridCellsStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.dgtTotalReceber.DefaultCellStyle = DataGridCellsStyle9
        Me.dgtTotalReceber.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalReceber.HeaderText = "Total Receber"
        Me.dgtTotalReceber.Name = "dgtTotalReceber"
        Me.dgtTotalReceber.ReadOnly = True
        Me.dgtTotalReceber.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalReceber.Width = 115
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewTextBoxColumn7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridCellsStyle11
        DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn7.HeaderText = " "
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.ReadOnly = True
        DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn7.Width = 14
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.txtTotalReceber123)
        Me.Panel4.Controls.Add(Me.txtTotalDescontos123)
        Me.Panel4.Controls.Add(Me.lblExportarFF123)
        Me.Panel4.Controls.Add(Me.txtTotalAbonos123)
        Me.Panel4.Controls.Add(Me.txtTAbonosFolhas123)
        Me.Panel4.Controls.Add(Me.txtTDescontosFolhas123)
        Me.Panel4.Controls.Add(Me.txtTLiquidoFolhas123)
        Me.Panel4.Controls.Add(Me.lblFolhasFF123)
        Me.Panel4.Controls.Add(Me.txtTAbonosFolhas242)
        Me.Panel4.Controls.Add(Me.txtTDescontosFolhas242)
        Me.Panel4.Controls.Add(Me.txtTLiquidoFolhas242)
        Me.Panel4.Controls.Add(Me.lblFolhasFF242)
        Me.Panel4.Controls.Add(Me.lblFolhasFF111)
        Me.Panel4.Controls.Add(Me.txtTLiquidoFolhas111)
        Me.Panel4.Controls.Add(Me.txtTotalAbonos)
        Me.Panel4.Controls.Add(Me.txtTDescontosFolhas111)
        Me.Panel4.Controls.Add(Label4)
        Me.Panel4.Controls.Add(Me.txtTAbonosFolhas111)
        Me.Panel4.Controls.Add(Me.txtTotalDescontos)
        Me.Panel4.Controls.Add(Me.txtTotalReceber)
        Me.Panel4.Controls.Add(Me.lblExportarFF242)
        Me.Panel4.Controls.Add(Me.txtTotalAbonos242)
        Me.Panel4.Controls.Add(Me.txtTotalDescontos242)
        Me.Panel4.Controls.Add(Me.txtTotalReceber242)
        Me.Panel4.Controls.Add(Me.txtTotalAbonos111)
        Me.Panel4.Controls.Add(Me.lblExportarFF111)
        Me.Panel4.Controls.Add(Me.txtTotalDescontos111)
        Me.Panel4.Controls.Add(Me.txtTotalReceber111)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 280)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 151)
        Me.Panel4.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox1.Controls.Add(Label29)
        Me.GroupBox1.Controls.Add(Me.cmbTipoFicheiro)
        Me.GroupBox1.Controls.Add(Me.btGerarFicheiro)
        Me.GroupBox1.Controls.Add(Label33)
        Me.GroupBox1.Controls.Add(Me.txtIban)
        Me.GroupBox1.Controls.Add(Me.txtSwift)
        Me.GroupBox1.Controls.Add(Label26)
        Me.GroupBox1.Controls.Add(Me.chkFF242)
        Me.GroupBox1.Controls.Add(Me.chkFF123)
        Me.GroupBox1.Controls.Add(Me.chkFF111)
        Me.GroupBox1.Controls.Add(Me.txtReferenciaEscola)
        Me.GroupBox1.Controls.Add(Label25)
        Me.GroupBox1.Controls.Add(Me.dtpDiaTransferencia)
        Me.GroupBox1.Controls.Add(Label5)
        Me.GroupBox1.Controls.Add(Me.txtNIBEscola)
        Me.GroupBox1.Controls.Add(Label6)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(2, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(490, 142)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label29
        '
        Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label29.Location = New System.Drawing.Point(4, 113)
        Label29.Name = "Label1"
        Label29.Size = New System.Drawing.Size(210, 23)
        Label29.TabIndex = 0
        Label29.Text = "Formato do Ficheiro de Exportação"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTipoFicheiro
        '
        Me.cmbTipoFicheiro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbTipoFicheiro.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFicheiro.Location = New System.Drawing.Point(214, 113)
        Me.cmbTipoFicheiro.MaxDropDownItems = 13
        Me.cmbTipoFicheiro.Name = "cmbTipoFicheiro"
        Me.cmbTipoFicheiro.Size = New System.Drawing.Size(242, 21)
        Me.cmbTipoFicheiro.TabIndex = 1
        '
        'btGerarFicheiro
        '
        Me.btGerarFicheiro.BackColor = System.Drawing.Color.White
        Me.btGerarFicheiro.CustomTemplate = "BtGravar_Style"
        Me.btGerarFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGerarFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGerarFicheiro.Location = New System.Drawing.Point(457, 109)
        Me.btGerarFicheiro.Name = "btGerarFicheiro"
        Me.btGerarFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btGerarFicheiro.TabIndex = 1
        Me.btGerarFicheiro.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGerarFicheiro, "Gerar Ficheiro")
        '
        'Label33
        '
        Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label33.Location = New System.Drawing.Point(314, 49)
        Label33.Name = "Label15"
        Label33.Size = New System.Drawing.Size(68, 23)
        Label33.TabIndex = 0
        Label33.Text = "BIC/SWIFT"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(77, 50)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 25
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(234, 20)
        Me.txtIban.TabIndex = 0
        Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIban, "Código IBAN")
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(387, 50)
        Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(98, 20)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
        '
        'Label26
        '
        Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label26.Location = New System.Drawing.Point(4, 47)
        Label26.Name = "Label25"
        Label26.Size = New System.Drawing.Size(70, 23)
        Label26.TabIndex = 0
        Label26.Text = "IBAN"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFF242
        '
        Me.chkFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFF242.Location = New System.Drawing.Point(399, 82)
        Me.chkFF242.Name = "chkFF242"
        Me.chkFF242.Size = New System.Drawing.Size(91, 17)
        Me.chkFF242.TabIndex = 4
        Me.chkFF242.Text = "FF 242"
        Me.ToolTip1.SetToolTip(Me.chkFF242, "Exportar Fonte de Financimento 242")
        '
        'chkFF123
        '
        Me.chkFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFF123.Location = New System.Drawing.Point(308, 82)
        Me.chkFF123.Name = "chkFF123"
        Me.chkFF123.Size = New System.Drawing.Size(90, 18)
        Me.chkFF123.TabIndex = 4
        Me.chkFF123.Text = "FF 123_"
        Me.ToolTip1.SetToolTip(Me.chkFF123, "Exportar Fonte de Financimento 123_")
        '
        'chkFF111
        '
        Me.chkFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFF111.Location = New System.Drawing.Point(216, 82)
        Me.chkFF111.Name = "chkFF111"
        Me.chkFF111.Size = New System.Drawing.Size(91, 18)
        Me.chkFF111.TabIndex = 4
        Me.chkFF111.Text = "FF 111"
        Me.ToolTip1.SetToolTip(Me.chkFF111, "Exportar Fonte de Financimento 111")
        '
        'txtReferenciaEscola
        '
        Me.txtReferenciaEscola.AllowDrag = False
        Me.txtReferenciaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtReferenciaEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReferenciaEscola.ForeColor = System.Drawing.Color.Gray
        Me.txtReferenciaEscola.Location = New System.Drawing.Point(77, 17)
        Me.txtReferenciaEscola.MaxLength = 70
        Me.txtReferenciaEscola.Name = "txtReferenciaEscola"
        Me.txtReferenciaEscola.Size = New System.Drawing.Size(66, 20)
        Me.txtReferenciaEscola.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtReferenciaEscola, "Nome Referência da Escola para o Ficheiro a Enviar")
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label25.Location = New System.Drawing.Point(4, 78)
        Label25.Name = "Label5"
        Label25.Size = New System.Drawing.Size(210, 23)
        Label25.TabIndex = 0
        Label25.Text = "Fonte Financ. para Exportar :"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDiaTransferencia
        '
        Me.dtpDiaTransferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.dtpDiaTransferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDiaTransferencia.CustomFormat = "dd-MM-yyyy"
        Me.dtpDiaTransferencia.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDiaTransferencia.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDiaTransferencia.Location = New System.Drawing.Point(390, 17)
        Me.dtpDiaTransferencia.Name = "dtpDiaTransferencia"
        Me.dtpDiaTransferencia.Size = New System.Drawing.Size(86, 20)
        Me.dtpDiaTransferencia.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtpDiaTransferencia, "Dia da Transferência")
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label5.Location = New System.Drawing.Point(149, 16)
        Label5.Name = "Label6"
        Label5.Size = New System.Drawing.Size(31, 23)
        Label5.TabIndex = 0
        Label5.Text = "NIB"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNIBEscola
        '
        Me.txtNIBEscola.AllowDrag = False
        Me.txtNIBEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtNIBEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIBEscola.CustomStyle = "Masked"
        Me.txtNIBEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIBEscola.Location = New System.Drawing.Point(181, 17)
        Me.txtNIBEscola.Name = "txtNIBEscola"
        Me.txtNIBEscola.Size = New System.Drawing.Size(203, 20)
        Me.txtNIBEscola.TabIndex = 1
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label6.Location = New System.Drawing.Point(4, 16)
        Label6.Name = "Label7"
        Label6.Size = New System.Drawing.Size(70, 23)
        Label6.TabIndex = 0
        Label6.Text = "Ref. Escola"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalReceber123
        '
        Me.txtTotalReceber123.AllowDrag = False
        Me.txtTotalReceber123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceber123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceber123.CustomStyle = "Masked"
        Me.txtTotalReceber123.Enabled = False
        Me.txtTotalReceber123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceber123.Location = New System.Drawing.Point(849, 41)
        Me.txtTotalReceber123.Name = "txtTotalReceber123"
        Me.txtTotalReceber123.ReadOnly = True
        Me.txtTotalReceber123.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalReceber123.TabIndex = 1
        Me.txtTotalReceber123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDescontos123
        '
        Me.txtTotalDescontos123.AllowDrag = False
        Me.txtTotalDescontos123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDescontos123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDescontos123.CustomStyle = "Masked"
        Me.txtTotalDescontos123.Enabled = False
        Me.txtTotalDescontos123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDescontos123.Location = New System.Drawing.Point(738, 41)
        Me.txtTotalDescontos123.Name = "txtTotalDescontos123"
        Me.txtTotalDescontos123.ReadOnly = True
        Me.txtTotalDescontos123.Size = New System.Drawing.Size(111, 20)
        Me.txtTotalDescontos123.TabIndex = 1
        Me.txtTotalDescontos123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblExportarFF123
        '
        Me.lblExportarFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblExportarFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblExportarFF123.Location = New System.Drawing.Point(490, 41)
        Me.lblExportarFF123.Name = "lblExportarFF123"
        Me.lblExportarFF123.Size = New System.Drawing.Size(142, 23)
        Me.lblExportarFF123.TabIndex = 0
        Me.lblExportarFF123.Text = "Valor a Exportar 123_"
        Me.lblExportarFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalAbonos123
        '
        Me.txtTotalAbonos123.AllowDrag = False
        Me.txtTotalAbonos123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalAbonos123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAbonos123.CustomStyle = "Masked"
        Me.txtTotalAbonos123.Enabled = False
        Me.txtTotalAbonos123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAbonos123.Location = New System.Drawing.Point(636, 41)
        Me.txtTotalAbonos123.Name = "txtTotalAbonos123"
        Me.txtTotalAbonos123.ReadOnly = True
        Me.txtTotalAbonos123.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalAbonos123.TabIndex = 1
        Me.txtTotalAbonos123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTAbonosFolhas123
        '
        Me.txtTAbonosFolhas123.AllowDrag = False
        Me.txtTAbonosFolhas123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTAbonosFolhas123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTAbonosFolhas123.Enabled = False
        Me.txtTAbonosFolhas123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTAbonosFolhas123.Location = New System.Drawing.Point(636, 61)
        Me.txtTAbonosFolhas123.MaxLength = 8
        Me.txtTAbonosFolhas123.Name = "txtTAbonosFolhas123"
        Me.txtTAbonosFolhas123.Size = New System.Drawing.Size(102, 20)
        Me.txtTAbonosFolhas123.TabIndex = 0
        Me.txtTAbonosFolhas123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTDescontosFolhas123
        '
        Me.txtTDescontosFolhas123.AllowDrag = False
        Me.txtTDescontosFolhas123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTDescontosFolhas123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTDescontosFolhas123.Enabled = False
        Me.txtTDescontosFolhas123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTDescontosFolhas123.Location = New System.Drawing.Point(738, 61)
        Me.txtTDescontosFolhas123.MaxLength = 8
        Me.txtTDescontosFolhas123.Name = "txtTDescontosFolhas123"
        Me.txtTDescontosFolhas123.Size = New System.Drawing.Size(111, 20)
        Me.txtTDescontosFolhas123.TabIndex = 0
        Me.txtTDescontosFolhas123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTLiquidoFolhas123
        '
        Me.txtTLiquidoFolhas123.AllowDrag = False
        Me.txtTLiquidoFolhas123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTLiquidoFolhas123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTLiquidoFolhas123.Enabled = False
        Me.txtTLiquidoFolhas123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTLiquidoFolhas123.Location = New System.Drawing.Point(849, 61)
        Me.txtTLiquidoFolhas123.MaxLength = 8
        Me.txtTLiquidoFolhas123.Name = "txtTLiquidoFolhas123"
        Me.txtTLiquidoFolhas123.Size = New System.Drawing.Size(102, 20)
        Me.txtTLiquidoFolhas123.TabIndex = 0
        Me.txtTLiquidoFolhas123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFolhasFF123
        '
        Me.lblFolhasFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFolhasFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFolhasFF123.Location = New System.Drawing.Point(490, 62)
        Me.lblFolhasFF123.Name = "lblFolhasFF123"
        Me.lblFolhasFF123.Size = New System.Drawing.Size(143, 21)
        Me.lblFolhasFF123.TabIndex = 0
        Me.lblFolhasFF123.Text = "Folhas Venc. FF 123_"
        Me.lblFolhasFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAbonosFolhas242
        '
        Me.txtTAbonosFolhas242.AllowDrag = False
        Me.txtTAbonosFolhas242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTAbonosFolhas242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTAbonosFolhas242.Enabled = False
        Me.txtTAbonosFolhas242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTAbonosFolhas242.Location = New System.Drawing.Point(636, 101)
        Me.txtTAbonosFolhas242.MaxLength = 8
        Me.txtTAbonosFolhas242.Name = "txtTAbonosFolhas242"
        Me.txtTAbonosFolhas242.Size = New System.Drawing.Size(102, 20)
        Me.txtTAbonosFolhas242.TabIndex = 0
        Me.txtTAbonosFolhas242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTDescontosFolhas242
        '
        Me.txtTDescontosFolhas242.AllowDrag = False
        Me.txtTDescontosFolhas242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTDescontosFolhas242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTDescontosFolhas242.Enabled = False
        Me.txtTDescontosFolhas242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTDescontosFolhas242.Location = New System.Drawing.Point(738, 101)
        Me.txtTDescontosFolhas242.MaxLength = 8
        Me.txtTDescontosFolhas242.Name = "txtTDescontosFolhas242"
        Me.txtTDescontosFolhas242.Size = New System.Drawing.Size(111, 20)
        Me.txtTDescontosFolhas242.TabIndex = 0
        Me.txtTDescontosFolhas242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTLiquidoFolhas242
        '
        Me.txtTLiquidoFolhas242.AllowDrag = False
        Me.txtTLiquidoFolhas242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTLiquidoFolhas242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTLiquidoFolhas242.Enabled = False
        Me.txtTLiquidoFolhas242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTLiquidoFolhas242.Location = New System.Drawing.Point(849, 101)
        Me.txtTLiquidoFolhas242.MaxLength = 8
        Me.txtTLiquidoFolhas242.Name = "txtTLiquidoFolhas242"
        Me.txtTLiquidoFolhas242.Size = New System.Drawing.Size(102, 20)
        Me.txtTLiquidoFolhas242.TabIndex = 0
        Me.txtTLiquidoFolhas242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFolhasFF242
        '
        Me.lblFolhasFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFolhasFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFolhasFF242.Location = New System.Drawing.Point(484, 103)
        Me.lblFolhasFF242.Name = "lblFolhasFF242"
        Me.lblFolhasFF242.Size = New System.Drawing.Size(147, 21)
        Me.lblFolhasFF242.TabIndex = 0
        Me.lblFolhasFF242.Text = "Folhas Venc. FF 242"
        Me.lblFolhasFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFolhasFF111
        '
        Me.lblFolhasFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFolhasFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFolhasFF111.Location = New System.Drawing.Point(490, 22)
        Me.lblFolhasFF111.Name = "lblFolhasFF111"
        Me.lblFolhasFF111.Size = New System.Drawing.Size(143, 21)
        Me.lblFolhasFF111.TabIndex = 0
        Me.lblFolhasFF111.Text = "Folhas Venc. FF 111"
        Me.lblFolhasFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTLiquidoFolhas111
        '
        Me.txtTLiquidoFolhas111.AllowDrag = False
        Me.txtTLiquidoFolhas111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTLiquidoFolhas111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTLiquidoFolhas111.Enabled = False
        Me.txtTLiquidoFolhas111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTLiquidoFolhas111.Location = New System.Drawing.Point(849, 21)
        Me.txtTLiquidoFolhas111.MaxLength = 8
        Me.txtTLiquidoFolhas111.Name = "txtTLiquidoFolhas111"
        Me.txtTLiquidoFolhas111.Size = New System.Drawing.Size(102, 20)
        Me.txtTLiquidoFolhas111.TabIndex = 0
        Me.txtTLiquidoFolhas111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalAbonos
        '
        Me.txtTotalAbonos.AllowDrag = False
        Me.txtTotalAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAbonos.CustomStyle = "Masked"
        Me.txtTotalAbonos.Enabled = False
        Me.txtTotalAbonos.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAbonos.Location = New System.Drawing.Point(636, 123)
        Me.txtTotalAbonos.Name = "txtTotalAbonos"
        Me.txtTotalAbonos.ReadOnly = True
        Me.txtTotalAbonos.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalAbonos.TabIndex = 1
        Me.txtTotalAbonos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTDescontosFolhas111
        '
        Me.txtTDescontosFolhas111.AllowDrag = False
        Me.txtTDescontosFolhas111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTDescontosFolhas111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTDescontosFolhas111.Enabled = False
        Me.txtTDescontosFolhas111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTDescontosFolhas111.Location = New System.Drawing.Point(738, 21)
        Me.txtTDescontosFolhas111.MaxLength = 8
        Me.txtTDescontosFolhas111.Name = "txtTDescontosFolhas111"
        Me.txtTDescontosFolhas111.Size = New System.Drawing.Size(111, 20)
        Me.txtTDescontosFolhas111.TabIndex = 0
        Me.txtTDescontosFolhas111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(575, 123)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(57, 23)
        Label4.TabIndex = 0
        Label4.Text = "TOTAL"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAbonosFolhas111
        '
        Me.txtTAbonosFolhas111.AllowDrag = False
        Me.txtTAbonosFolhas111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTAbonosFolhas111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTAbonosFolhas111.Enabled = False
        Me.txtTAbonosFolhas111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTAbonosFolhas111.Location = New System.Drawing.Point(636, 21)
        Me.txtTAbonosFolhas111.MaxLength = 8
        Me.txtTAbonosFolhas111.Name = "txtTAbonosFolhas111"
        Me.txtTAbonosFolhas111.Size = New System.Drawing.Size(102, 20)
        Me.txtTAbonosFolhas111.TabIndex = 0
        Me.txtTAbonosFolhas111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDescontos
        '
        Me.txtTotalDescontos.AllowDrag = False
        Me.txtTotalDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDescontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDescontos.CustomStyle = "Masked"
        Me.txtTotalDescontos.Enabled = False
        Me.txtTotalDescontos.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDescontos.Location = New System.Drawing.Point(738, 123)
        Me.txtTotalDescontos.Name = "txtTotalDescontos"
        Me.txtTotalDescontos.ReadOnly = True
        Me.txtTotalDescontos.Size = New System.Drawing.Size(111, 20)
        Me.txtTotalDescontos.TabIndex = 1
        Me.txtTotalDescontos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalReceber
        '
        Me.txtTotalReceber.AllowDrag = False
        Me.txtTotalReceber.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceber.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceber.CustomStyle = "Masked"
        Me.txtTotalReceber.Enabled = False
        Me.txtTotalReceber.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceber.Location = New System.Drawing.Point(849, 123)
        Me.txtTotalReceber.Name = "txtTotalReceber"
        Me.txtTotalReceber.ReadOnly = True
        Me.txtTotalReceber.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalReceber.TabIndex = 1
        Me.txtTotalReceber.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblExportarFF242
        '
        Me.lblExportarFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblExportarFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblExportarFF242.Location = New System.Drawing.Point(487, 81)
        Me.lblExportarFF242.Name = "lblExportarFF242"
        Me.lblExportarFF242.Size = New System.Drawing.Size(145, 23)
        Me.lblExportarFF242.TabIndex = 0
        Me.lblExportarFF242.Text = "Valor a Exportar 242"
        Me.lblExportarFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalAbonos242
        '
        Me.txtTotalAbonos242.AllowDrag = False
        Me.txtTotalAbonos242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalAbonos242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAbonos242.CustomStyle = "Masked"
        Me.txtTotalAbonos242.Enabled = False
        Me.txtTotalAbonos242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAbonos242.Location = New System.Drawing.Point(636, 81)
        Me.txtTotalAbonos242.Name = "txtTotalAbonos242"
        Me.txtTotalAbonos242.ReadOnly = True
        Me.txtTotalAbonos242.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalAbonos242.TabIndex = 1
        Me.txtTotalAbonos242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDescontos242
        '
        Me.txtTotalDescontos242.AllowDrag = False
        Me.txtTotalDescontos242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDescontos242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDescontos242.CustomStyle = "Masked"
        Me.txtTotalDescontos242.Enabled = False
        Me.txtTotalDescontos242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDescontos242.Location = New System.Drawing.Point(738, 81)
        Me.txtTotalDescontos242.Name = "txtTotalDescontos242"
        Me.txtTotalDescontos242.ReadOnly = True
        Me.txtTotalDescontos242.Size = New System.Drawing.Size(111, 20)
        Me.txtTotalDescontos242.TabIndex = 1
        Me.txtTotalDescontos242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalReceber242
        '
        Me.txtTotalReceber242.AllowDrag = False
        Me.txtTotalReceber242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceber242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceber242.CustomStyle = "Masked"
        Me.txtTotalReceber242.Enabled = False
        Me.txtTotalReceber242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceber242.Location = New System.Drawing.Point(849, 81)
        Me.txtTotalReceber242.Name = "txtTotalReceber242"
        Me.txtTotalReceber242.ReadOnly = True
        Me.txtTotalReceber242.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalReceber242.TabIndex = 1
        Me.txtTotalReceber242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalAbonos111
        '
        Me.txtTotalAbonos111.AllowDrag = False
        Me.txtTotalAbonos111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalAbonos111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAbonos111.CustomStyle = "Masked"
        Me.txtTotalAbonos111.Enabled = False
        Me.txtTotalAbonos111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAbonos111.Location = New System.Drawing.Point(636, 1)
        Me.txtTotalAbonos111.Name = "txtTotalAbonos111"
        Me.txtTotalAbonos111.ReadOnly = True
        Me.txtTotalAbonos111.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalAbonos111.TabIndex = 1
        Me.txtTotalAbonos111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblExportarFF111
        '
        Me.lblExportarFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblExportarFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblExportarFF111.Location = New System.Drawing.Point(488, 1)
        Me.lblExportarFF111.Name = "lblExportarFF111"
        Me.lblExportarFF111.Size = New System.Drawing.Size(145, 23)
        Me.lblExportarFF111.TabIndex = 0
        Me.lblExportarFF111.Text = "Valor a Exportar 111"
        Me.lblExportarFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalDescontos111
        '
        Me.txtTotalDescontos111.AllowDrag = False
        Me.txtTotalDescontos111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDescontos111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDescontos111.CustomStyle = "Masked"
        Me.txtTotalDescontos111.Enabled = False
        Me.txtTotalDescontos111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDescontos111.Location = New System.Drawing.Point(738, 1)
        Me.txtTotalDescontos111.Name = "txtTotalDescontos111"
        Me.txtTotalDescontos111.ReadOnly = True
        Me.txtTotalDescontos111.Size = New System.Drawing.Size(111, 20)
        Me.txtTotalDescontos111.TabIndex = 1
        Me.txtTotalDescontos111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalReceber111
        '
        Me.txtTotalReceber111.AllowDrag = False
        Me.txtTotalReceber111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceber111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceber111.CustomStyle = "Masked"
        Me.txtTotalReceber111.Enabled = False
        Me.txtTotalReceber111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceber111.Location = New System.Drawing.Point(849, 1)
        Me.txtTotalReceber111.Name = "txtTotalReceber111"
        Me.txtTotalReceber111.ReadOnly = True
        Me.txtTotalReceber111.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalReceber111.TabIndex = 1
        Me.txtTotalReceber111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Controls.Add(TableLayoutPanel1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 475)
        Me.Panel1.TabIndex = 1
        '
        'MenuBanco
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(1002, 475)
        Panel2.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.DGBancos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
