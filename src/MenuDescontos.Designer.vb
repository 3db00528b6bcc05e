<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuDescontos
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim Panel4 As Gizmox.WebGUI.Forms.Panel
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox
        Me.DGFolhaVencimentos = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtDescricaoFolha = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNumeroFolha = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtValorIliquido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTotalDescontos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtValorLiquido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtTotalLiquido = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalDescontos = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalIliquido = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.DGDescricaoTipoDesconto = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.MaskedTextBox3 = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTOTAL = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Panel2 = New Gizmox.WebGUI.Forms.Panel
        Label6 = New Gizmox.WebGUI.Forms.Label
        Label3 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Panel1 = New Gizmox.WebGUI.Forms.Panel
        Label1 = New Gizmox.WebGUI.Forms.Label
        Panel3 = New Gizmox.WebGUI.Forms.Panel
        Panel4 = New Gizmox.WebGUI.Forms.Panel
        Label5 = New Gizmox.WebGUI.Forms.Label
        Label4 = New Gizmox.WebGUI.Forms.Label
        Panel2.SuspendLayout()
        Panel1.SuspendLayout()
        Panel3.SuspendLayout()
        Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.CellBorderStyle = Gizmox.WebGUI.Forms.TableLayoutPanelCellBorderStyle.None
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 672.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 300.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Me.DGFolhaVencimentos, 1, 3)
        TableLayoutPanel1.Controls.Add(Panel1, 1, 4)
        TableLayoutPanel1.Controls.Add(Panel3, 3, 3)
        TableLayoutPanel1.Controls.Add(Panel4, 3, 4)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        TableLayoutPanel1.GrowStyle = Gizmox.WebGUI.Forms.TableLayoutPanelGrowStyle.AddRows
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 6
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 19.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 374)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel2.Controls.Add(Me.cmbFF)
        Panel2.Controls.Add(Label6)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(666, 24)
        Panel2.TabIndex = 0
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(361, 2)
        Me.cmbFF.MaxDropDownItems = 8
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(53, 21)
        Me.cmbFF.TabIndex = 1
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label6.Location = New System.Drawing.Point(275, 1)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(83, 23)
        Label6.TabIndex = 0
        Label6.Text = "Fonte Financ."
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(162, 2)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(94, 21)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(39, 3)
        Me.cmbAno.MaxDropDownItems = 8
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(63, 21)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(122, 1)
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
        'DGFolhaVencimentos
        '
        Me.DGFolhaVencimentos.AllowUserToAddRows = False
        Me.DGFolhaVencimentos.AllowUserToResizeColumns = False
        Me.DGFolhaVencimentos.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFolhaVencimentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFolhaVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.DGFolhaVencimentos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGFolhaVencimentos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGFolhaVencimentos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFolhaVencimentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGFolhaVencimentos.ColumnHeadersHeight = 26
        Me.DGFolhaVencimentos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDescricaoFolha, Me.dgtNumeroFolha, Me.dgtValorIliquido, Me.dgtTotalDescontos, Me.dgtValorLiquido, Me.dgtDataPagamento})
        Me.DGFolhaVencimentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGFolhaVencimentos.Location = New System.Drawing.Point(8, 38)
        Me.DGFolhaVencimentos.Name = "DGFolhaVencimentos"
        Me.DGFolhaVencimentos.ReadOnly = True
        Me.DGFolhaVencimentos.RowHeadersVisible = False
        Me.DGFolhaVencimentos.RowHeadersWidth = 50
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFolhaVencimentos.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGFolhaVencimentos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFolhaVencimentos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFolhaVencimentos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGFolhaVencimentos.Size = New System.Drawing.Size(666, 309)
        Me.DGFolhaVencimentos.TabIndex = 0
        Me.DGFolhaVencimentos.UseInternalPaging = False
        '
        'dgtDescricaoFolha
        '
        Me.dgtDescricaoFolha.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtDescricaoFolha.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDescricaoFolha.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescricaoFolha.HeaderText = "Descrição"
        Me.dgtDescricaoFolha.Name = "dgtDescricaoFolha"
        Me.dgtDescricaoFolha.ReadOnly = True
        Me.dgtDescricaoFolha.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescricaoFolha.Width = 277
        '
        'dgtNumeroFolha
        '
        Me.dgtNumeroFolha.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroFolha.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtNumeroFolha.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroFolha.HeaderText = "N.º"
        Me.dgtNumeroFolha.Name = "dgtNumeroFolha"
        Me.dgtNumeroFolha.ReadOnly = True
        Me.dgtNumeroFolha.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroFolha.Width = 58
        '
        'dgtValorIliquido
        '
        Me.dgtValorIliquido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorIliquido.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtValorIliquido.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorIliquido.HeaderText = "Valor Iliq."
        Me.dgtValorIliquido.Name = "dgtValorIliquido"
        Me.dgtValorIliquido.ReadOnly = True
        Me.dgtValorIliquido.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorIliquido.Width = 85
        '
        'dgtTotalDescontos
        '
        Me.dgtTotalDescontos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalDescontos.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtTotalDescontos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalDescontos.HeaderText = "Total Desc."
        Me.dgtTotalDescontos.Name = "dgtTotalDescontos"
        Me.dgtTotalDescontos.ReadOnly = True
        Me.dgtTotalDescontos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalDescontos.Width = 85
        '
        'dgtValorLiquido
        '
        Me.dgtValorLiquido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorLiquido.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtValorLiquido.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorLiquido.HeaderText = "Valor Líq."
        Me.dgtValorLiquido.Name = "dgtValorLiquido"
        Me.dgtValorLiquido.ReadOnly = True
        Me.dgtValorLiquido.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorLiquido.Width = 85
        '
        'dgtDataPagamento
        '
        Me.dgtDataPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataPagamento.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtDataPagamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataPagamento.HeaderText = "Data Pag."
        Me.dgtDataPagamento.Name = "dgtDataPagamento"
        Me.dgtDataPagamento.ReadOnly = True
        Me.dgtDataPagamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataPagamento.Width = 85
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Controls.Add(Me.txtTotalLiquido)
        Panel1.Controls.Add(Me.txtTotalDescontos)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Me.txtTotalIliquido)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(8, 353)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(666, 13)
        Panel1.TabIndex = 0
        '
        'txtTotalLiquido
        '
        Me.txtTotalLiquido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalLiquido.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalLiquido.Enabled = False
        Me.txtTotalLiquido.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalLiquido.Location = New System.Drawing.Point(505, -2)
        Me.txtTotalLiquido.Name = "txtTotalLiquido"
        Me.txtTotalLiquido.ReadOnly = True
        Me.txtTotalLiquido.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalLiquido.TabIndex = 1
        Me.txtTotalLiquido.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDescontos
        '
        Me.txtTotalDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDescontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDescontos.Enabled = False
        Me.txtTotalDescontos.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDescontos.Location = New System.Drawing.Point(420, -2)
        Me.txtTotalDescontos.Name = "txtTotalDescontos"
        Me.txtTotalDescontos.ReadOnly = True
        Me.txtTotalDescontos.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalDescontos.TabIndex = 1
        Me.txtTotalDescontos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(289, -2)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(47, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalIliquido
        '
        Me.txtTotalIliquido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalIliquido.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalIliquido.Enabled = False
        Me.txtTotalIliquido.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalIliquido.Location = New System.Drawing.Point(335, -2)
        Me.txtTotalIliquido.Name = "txtTotalIliquido"
        Me.txtTotalIliquido.ReadOnly = True
        Me.txtTotalIliquido.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalIliquido.TabIndex = 1
        Me.txtTotalIliquido.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Controls.Add(Me.DGDescricaoTipoDesconto)
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 309)
        Panel3.TabIndex = 0
        '
        'DGDescricaoTipoDesconto
        '
        Me.DGDescricaoTipoDesconto.AllowUserToAddRows = False
        Me.DGDescricaoTipoDesconto.AllowUserToResizeColumns = False
        Me.DGDescricaoTipoDesconto.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoTipoDesconto.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDescricaoTipoDesconto.BackgroundColor = System.Drawing.Color.White
        Me.DGDescricaoTipoDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGDescricaoTipoDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGDescricaoTipoDesconto.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescricaoTipoDesconto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGDescricaoTipoDesconto.ColumnHeadersHeight = 26
        Me.DGDescricaoTipoDesconto.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubrica, Me.dgtValor})
        Me.DGDescricaoTipoDesconto.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGDescricaoTipoDesconto.Location = New System.Drawing.Point(0, 0)
        Me.DGDescricaoTipoDesconto.Name = "DGDescricaoTipoDesconto"
        Me.DGDescricaoTipoDesconto.ReadOnly = True
        Me.DGDescricaoTipoDesconto.RowHeadersVisible = False
        Me.DGDescricaoTipoDesconto.RowHeadersWidth = 50
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDescricaoTipoDesconto.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DGDescricaoTipoDesconto.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoTipoDesconto.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDescricaoTipoDesconto.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGDescricaoTipoDesconto.Size = New System.Drawing.Size(300, 315)
        Me.DGDescricaoTipoDesconto.TabIndex = 0
        Me.DGDescricaoTipoDesconto.UseInternalPaging = False
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtRubrica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica.HeaderText = "Descrição"
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        Me.dgtRubrica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica.Width = 197
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor.Width = 105
        '
        'Panel4
        '
        Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel4.Controls.Add(Me.MaskedTextBox3)
        Panel4.Controls.Add(Label5)
        Panel4.Controls.Add(Label4)
        Panel4.Controls.Add(Me.txtTOTAL)
        Panel4.Location = New System.Drawing.Point(687, 350)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(294, 13)
        Panel4.TabIndex = 0
        '
        'MaskedTextBox3
        '
        Me.MaskedTextBox3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.MaskedTextBox3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.MaskedTextBox3.ForeColor = System.Drawing.Color.DimGray
        Me.MaskedTextBox3.Location = New System.Drawing.Point(313, -4)
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.MaskedTextBox3.Size = New System.Drawing.Size(81, 20)
        Me.MaskedTextBox3.TabIndex = 1
        Me.MaskedTextBox3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)))
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(150, -4)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(47, 23)
        Label5.TabIndex = 0
        Label5.Text = "TOTAL"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)))
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(402, -2)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(47, 23)
        Label4.TabIndex = 0
        Label4.Text = "TOTAL"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTOTAL
        '
        Me.txtTOTAL.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTOTAL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTOTAL.Enabled = False
        Me.txtTOTAL.ForeColor = System.Drawing.Color.DimGray
        Me.txtTOTAL.Location = New System.Drawing.Point(197, -3)
        Me.txtTOTAL.Name = "txtTOTAL"
        Me.txtTOTAL.ReadOnly = True
        Me.txtTOTAL.Size = New System.Drawing.Size(105, 20)
        Me.txtTOTAL.TabIndex = 1
        Me.txtTOTAL.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'MenuDescontos
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(992, 374)
        Panel2.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGFolhaVencimentos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDescricaoFolha As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumeroFolha As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorIliquido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalDescontos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalIliquido As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents DGDescricaoTipoDesconto As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtTOTAL As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgtValorLiquido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalDescontos As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalLiquido As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox3 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox

End Class
