<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuBancoAngola
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI UserControl Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI UserControl Designer
    'It can be modified using the WebGUI UserControl Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel, Panel2 As Gizmox.WebGUI.Forms.Panel, Label3 As Gizmox.WebGUI.Forms.Label, Label2 As Gizmox.WebGUI.Forms.Label, Panel5 As Gizmox.WebGUI.Forms.Panel, dataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle(), dataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn, dataGridViewCellStyle46 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMoeda = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtProcuraNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarRegisto = New Gizmox.WebGUI.Forms.Button()
        Me.DGBancos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome_ = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIBAN = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtBicSwift = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFonteFinanciamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorReceber = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalEuro = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalMT = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btIGCP = New Gizmox.WebGUI.Forms.Button()
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtReferenciaEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.dtpDiaTransferencia = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btFicheiroBIR = New Gizmox.WebGUI.Forms.Button()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Panel5 = New Gizmox.WebGUI.Forms.Panel()
        dataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Dim Label4 As New Gizmox.WebGUI.Forms.Label()
        Dim Label15 As New Gizmox.WebGUI.Forms.Label()
        Dim Label25 As New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As New Gizmox.WebGUI.Forms.Label()
        Dim Panel3 As New Gizmox.WebGUI.Forms.Panel()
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
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 600.0!))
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
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 496)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(982, 29)
        Panel2.TabIndex = 0
        '
        'lbLog
        '
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(512, 2)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(465, 19)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "Log"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(134, 2)
        Me.cmbMes.MaxDropDownItems = 13
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(88, 25)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(37, 2)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(57, 25)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(98, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(33, 23)
        Label3.TabIndex = 0
        Label3.Text = "Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Panel5.Size = New System.Drawing.Size(982, 452)
        Panel5.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btExcel)
        Me.Panel6.Controls.Add(Me.cmbMoeda)
        Me.Panel6.Controls.Add(Me.txtProcuraNome)
        Me.Panel6.Controls.Add(Me.btRecalcular)
        Me.Panel6.Controls.Add(Me.btApagarRegisto)
        Me.Panel6.Controls.Add(Me.DGBancos)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(982, 370)
        Me.Panel6.TabIndex = 3
        '
        'btExcel
        '
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(369, 2)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(26, 25)
        Me.btExcel.TabIndex = 1
        Me.btExcel.Text = "Exc"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar listagem para Excel")
        '
        'cmbMoeda
        '
        Me.cmbMoeda.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbMoeda.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMoeda.Location = New System.Drawing.Point(743, 4)
        Me.cmbMoeda.Name = "cmbMoeda"
        Me.cmbMoeda.Size = New System.Drawing.Size(34, 25)
        Me.cmbMoeda.TabIndex = 1
        '
        'txtProcuraNome
        '
        Me.txtProcuraNome.AllowDrag = False
        Me.txtProcuraNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcuraNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcuraNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcuraNome.Location = New System.Drawing.Point(90, 5)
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
        Me.btRecalcular.Location = New System.Drawing.Point(935, 0)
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
        Me.btApagarRegisto.Location = New System.Drawing.Point(957, 0)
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
        dataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        dataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBancos.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle37
        Me.DGBancos.BackgroundColor = System.Drawing.Color.White
        Me.DGBancos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGBancos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGBancos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        dataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        dataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle38.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGBancos.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle38
        Me.DGBancos.ColumnHeadersHeight = 26
        Me.DGBancos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome_, Me.dgtIBAN, Me.dgtBicSwift, Me.dgtFonteFinanciamento, Me.dgtValorReceber, dataGridViewTextBoxColumn7})
        Me.DGBancos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGBancos.ItemsPerPage = 50
        Me.DGBancos.Location = New System.Drawing.Point(0, 0)
        Me.DGBancos.Name = "DGBancos"
        Me.DGBancos.ReadOnly = True
        Me.DGBancos.RowHeadersVisible = False
        Me.DGBancos.RowHeadersWidth = 50
        dataGridViewCellStyle39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle39.ForeColor = System.Drawing.Color.DimGray
        dataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        dataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGBancos.RowsDefaultCellStyle = dataGridViewCellStyle39
        Me.DGBancos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBancos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGBancos.Size = New System.Drawing.Size(982, 370)
        Me.DGBancos.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroProcesso.DefaultCellStyle = dataGridViewCellStyle40
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 90
        '
        'dgtNome_
        '
        Me.dgtNome_.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle41.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtNome_.DefaultCellStyle = dataGridViewCellStyle41
        Me.dgtNome_.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome_.HeaderText = "                                                           Nome"
        Me.dgtNome_.Name = "dgtNome_"
        Me.dgtNome_.ReadOnly = True
        Me.dgtNome_.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome_.Width = 300
        '
        'dgtIBAN
        '
        Me.dgtIBAN.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIBAN.DefaultCellStyle = dataGridViewCellStyle42
        Me.dgtIBAN.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIBAN.HeaderText = "IBAN"
        Me.dgtIBAN.Name = "dgtIBAN"
        Me.dgtIBAN.ReadOnly = True
        Me.dgtIBAN.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIBAN.Width = 200
        '
        'dgtBicSwift
        '
        Me.dgtBicSwift.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dataGridViewCellStyle43.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle43.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtBicSwift.DefaultCellStyle = dataGridViewCellStyle43
        Me.dgtBicSwift.HeaderText = "BIC/SWIFT"
        Me.dgtBicSwift.Name = "dgtBicSwift"
        Me.dgtBicSwift.ReadOnly = True
        Me.dgtBicSwift.Width = 110
        '
        'dgtFonteFinanciamento
        '
        dataGridViewCellStyle44.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFonteFinanciamento.DefaultCellStyle = dataGridViewCellStyle44
        Me.dgtFonteFinanciamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFonteFinanciamento.HeaderText = "Moeda       "
        Me.dgtFonteFinanciamento.Name = "dgtFonteFinanciamento"
        Me.dgtFonteFinanciamento.ReadOnly = True
        Me.dgtFonteFinanciamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFonteFinanciamento.Width = 70
        '
        'dgtValorReceber
        '
        Me.dgtValorReceber.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dataGridViewCellStyle45.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle45.Format = "N2"
        dataGridViewCellStyle45.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle45.NullValue = Nothing
        Me.dgtValorReceber.DefaultCellStyle = dataGridViewCellStyle45
        Me.dgtValorReceber.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorReceber.HeaderText = "Valor a Receber"
        Me.dgtValorReceber.Name = "dgtValorReceber"
        Me.dgtValorReceber.ReadOnly = True
        Me.dgtValorReceber.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorReceber.Width = 150
        '
        'dataGridViewTextBoxColumn7
        '
        dataGridViewTextBoxColumn7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dataGridViewTextBoxColumn7.DefaultCellStyle = dataGridViewCellStyle46
        dataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dataGridViewTextBoxColumn7.HeaderText = " "
        dataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        dataGridViewTextBoxColumn7.ReadOnly = True
        dataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dataGridViewTextBoxColumn7.Width = 14
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.txtTotalEuro)
        Me.Panel4.Controls.Add(Label4)
        Me.Panel4.Controls.Add(Me.txtTotalMT)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 370)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(982, 82)
        Me.Panel4.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(758, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TOTAL (X)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalEuro
        '
        Me.txtTotalEuro.AllowDrag = False
        Me.txtTotalEuro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalEuro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalEuro.CustomStyle = "Masked"
        Me.txtTotalEuro.Enabled = False
        Me.txtTotalEuro.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalEuro.Location = New System.Drawing.Point(839, 10)
        Me.txtTotalEuro.Name = "txtTotalEuro"
        Me.txtTotalEuro.ReadOnly = True
        Me.txtTotalEuro.Size = New System.Drawing.Size(128, 20)
        Me.txtTotalEuro.TabIndex = 1
        Me.txtTotalEuro.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(761, 10)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(68, 23)
        Label4.TabIndex = 0
        Label4.Text = "TOTAL (€)"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalMT
        '
        Me.txtTotalMT.AllowDrag = False
        Me.txtTotalMT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalMT.CustomStyle = "Masked"
        Me.txtTotalMT.Enabled = False
        Me.txtTotalMT.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalMT.Location = New System.Drawing.Point(839, 36)
        Me.txtTotalMT.Name = "txtTotalMT"
        Me.txtTotalMT.ReadOnly = True
        Me.txtTotalMT.Size = New System.Drawing.Size(128, 20)
        Me.txtTotalMT.TabIndex = 1
        Me.txtTotalMT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox1.Controls.Add(Me.btFicheiroBIR)
        Me.GroupBox1.Controls.Add(Me.btIGCP)
        Me.GroupBox1.Controls.Add(Label15)
        Me.GroupBox1.Controls.Add(Me.txtIban)
        Me.GroupBox1.Controls.Add(Me.txtSwift)
        Me.GroupBox1.Controls.Add(Label25)
        Me.GroupBox1.Controls.Add(Me.txtReferenciaEscola)
        Me.GroupBox1.Controls.Add(Me.dtpDiaTransferencia)
        Me.GroupBox1.Controls.Add(Label7)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(2, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(716, 80)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'btIGCP
        '
        Me.btIGCP.BackColor = System.Drawing.Color.White
        Me.btIGCP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIGCP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btIGCP.Location = New System.Drawing.Point(13, 52)
        Me.btIGCP.Name = "btIGCP"
        Me.btIGCP.Size = New System.Drawing.Size(226, 25)
        Me.btIGCP.TabIndex = 0
        Me.btIGCP.Text = "Ficheiro IGCP"
        Me.ToolTip1.SetToolTip(Me.btIGCP, "Gerar Ficheiro para IGCP")
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label15.Location = New System.Drawing.Point(495, 21)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(82, 23)
        Label15.TabIndex = 0
        Label15.Text = "BIC/SWIFT"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(287, 23)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 25
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(203, 20)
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
        Me.txtSwift.Location = New System.Drawing.Point(578, 22)
        Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(98, 20)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label25.Location = New System.Drawing.Point(247, 22)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(38, 23)
        Label25.TabIndex = 0
        Label25.Text = "IBAN"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReferenciaEscola
        '
        Me.txtReferenciaEscola.AllowDrag = False
        Me.txtReferenciaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtReferenciaEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReferenciaEscola.ForeColor = System.Drawing.Color.Gray
        Me.txtReferenciaEscola.Location = New System.Drawing.Point(83, 21)
        Me.txtReferenciaEscola.MaxLength = 70
        Me.txtReferenciaEscola.Name = "txtReferenciaEscola"
        Me.txtReferenciaEscola.Size = New System.Drawing.Size(66, 20)
        Me.txtReferenciaEscola.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtReferenciaEscola, "Nome Referência da Escola para o Ficheiro a Enviar")
        '
        'dtpDiaTransferencia
        '
        Me.dtpDiaTransferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.dtpDiaTransferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDiaTransferencia.CustomFormat = "dd-MM-yyyy"
        Me.dtpDiaTransferencia.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDiaTransferencia.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpDiaTransferencia.Location = New System.Drawing.Point(153, 21)
        Me.dtpDiaTransferencia.Name = "dtpDiaTransferencia"
        Me.dtpDiaTransferencia.Size = New System.Drawing.Size(86, 20)
        Me.dtpDiaTransferencia.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtpDiaTransferencia, "Dia da Transferência")
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label7.Location = New System.Drawing.Point(10, 20)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(70, 23)
        Label7.TabIndex = 0
        Label7.Text = "Ref. Escola"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Panel1.Size = New System.Drawing.Size(992, 496)
        Me.Panel1.TabIndex = 1
        '
        'btFicheiroBIR
        '
        Me.btFicheiroBIR.BackColor = System.Drawing.Color.White
        Me.btFicheiroBIR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFicheiroBIR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFicheiroBIR.Location = New System.Drawing.Point(287, 52)
        Me.btFicheiroBIR.Name = "btFicheiroBIR"
        Me.btFicheiroBIR.Size = New System.Drawing.Size(226, 25)
        Me.btFicheiroBIR.TabIndex = 0
        Me.btFicheiroBIR.Text = "Ficheiro BIR"
        Me.ToolTip1.SetToolTip(Me.btFicheiroBIR, "Gerar Ficheiro para Banco BIR")
        '
        'MenuBancoAngola
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(992, 496)
        Panel2.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.DGBancos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGBancos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btApagarRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIBAN As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorReceber As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalEuro As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalMT As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgtFonteFinanciamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents dtpDiaTransferencia As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtReferenciaEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtBicSwift As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtProcuraNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbMoeda As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btIGCP As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btFicheiroBIR As Gizmox.WebGUI.Forms.Button

End Class
