Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabTabelas
    Inherits UserControlWithAnoLectivo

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
        Dim CbxTipoDeAbono As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btAlternarEntreDescontos = New Gizmox.WebGUI.Forms.Button()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btApagarTipoDeFalta = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoTipoDeFalta = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaDeFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCodigoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckb_DTS_Mais30Antiguidade = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_DTS_TotalAntiguidade = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_DTS_Mais30Progressao = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_DST_TotalProgressao = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_DTS_Mais30Concurso = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_DST_TotalConcurso = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_DTS_TotalAposentacao = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CbxTipoDeAbono = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGListaDeFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CbxTipoDeAbono
        '
        CbxTipoDeAbono.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        CbxTipoDeAbono.DefaultCellStyle = DataGridViewCellStyle16
        CbxTipoDeAbono.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CbxTipoDeAbono.HeaderText = " "
        CbxTipoDeAbono.Name = "DataGridViewTextBoxColumn1"
        CbxTipoDeAbono.ReadOnly = True
        CbxTipoDeAbono.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        CbxTipoDeAbono.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        CbxTipoDeAbono.Width = 52
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel2.Controls.Add(Label5)
        Panel2.Controls.Add(Me.btAlternarEntreDescontos)
        Panel2.Controls.Add(Label4)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Controls.Add(Label1)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(915, 34)
        Panel2.TabIndex = 0
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.White
        Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(813, 25)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(79, 16)
        Label5.TabIndex = 1
        Label5.Text = "Concurso"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btAlternarEntreDescontos
        '
        Me.btAlternarEntreDescontos.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btAlternarEntreDescontos.BackColor = System.Drawing.Color.White
        Me.btAlternarEntreDescontos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAlternarEntreDescontos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAlternarEntreDescontos.Location = New System.Drawing.Point(924, 9)
        Me.btAlternarEntreDescontos.Name = "btAlternarEntreDescontos"
        Me.btAlternarEntreDescontos.Size = New System.Drawing.Size(23, 25)
        Me.btAlternarEntreDescontos.TabIndex = 4
        Me.btAlternarEntreDescontos.Visible = False
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(657, 3)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(277, 22)
        Label4.TabIndex = 3
        Label4.Text = "Desconto de Tempo de Serviço"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.White
        Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(891, 25)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(43, 16)
        Label3.TabIndex = 2
        Label3.Text = "Apos."
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.White
        Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(735, 25)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(79, 16)
        Label2.TabIndex = 1
        Label2.Text = "Progr."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.White
        Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(657, 25)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(79, 16)
        Label1.TabIndex = 0
        Label1.Text = "Ant."
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 946.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(956, 324)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btApagarTipoDeFalta)
        Me.Panel1.Controls.Add(Me.btNovoTipoDeFalta)
        Me.Panel1.Controls.Add(Me.DGListaDeFaltas)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(8, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 268)
        Me.Panel1.TabIndex = 0
        '
        'btApagarTipoDeFalta
        '
        Me.btApagarTipoDeFalta.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagarTipoDeFalta.BackColor = System.Drawing.Color.White
        Me.btApagarTipoDeFalta.CustomTemplate = "BtApagar_Style"
        Me.btApagarTipoDeFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarTipoDeFalta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarTipoDeFalta.Location = New System.Drawing.Point(897, 1)
        Me.btApagarTipoDeFalta.Name = "btApagarTipoDeFalta"
        Me.btApagarTipoDeFalta.Size = New System.Drawing.Size(23, 25)
        Me.btApagarTipoDeFalta.TabIndex = 2
        Me.btApagarTipoDeFalta.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarTipoDeFalta, "Apagar Falta")
        '
        'btNovoTipoDeFalta
        '
        Me.btNovoTipoDeFalta.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovoTipoDeFalta.BackColor = System.Drawing.Color.White
        Me.btNovoTipoDeFalta.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoTipoDeFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoTipoDeFalta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoTipoDeFalta.Location = New System.Drawing.Point(875, 1)
        Me.btNovoTipoDeFalta.Name = "btNovoTipoDeFalta"
        Me.btNovoTipoDeFalta.Size = New System.Drawing.Size(23, 25)
        Me.btNovoTipoDeFalta.TabIndex = 1
        Me.btNovoTipoDeFalta.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoTipoDeFalta, " Nova Falta")
        '
        'DGListaDeFaltas
        '
        Me.DGListaDeFaltas.AllowDrag = False
        Me.DGListaDeFaltas.AllowUserToAddRows = False
        Me.DGListaDeFaltas.AllowUserToResizeColumns = False
        Me.DGListaDeFaltas.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaDeFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGListaDeFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGListaDeFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaDeFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[None]
        Me.DGListaDeFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.[None]
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaDeFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGListaDeFaltas.ColumnHeadersHeight = 26
        Me.DGListaDeFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCodigoFalta, Me.dgtTipoFalta, Me.dgckb_DTS_Mais30Antiguidade, Me.dgckb_DTS_TotalAntiguidade, Me.dgckb_DTS_Mais30Progressao, Me.dgckb_DST_TotalProgressao, Me.dgckb_DTS_Mais30Concurso, Me.dgckb_DST_TotalConcurso, Me.dgckb_DTS_TotalAposentacao, CbxTipoDeAbono})
        Me.DGListaDeFaltas.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGListaDeFaltas.ItemsPerPage = 30
        Me.DGListaDeFaltas.Location = New System.Drawing.Point(0, 0)
        Me.DGListaDeFaltas.Name = "DGListaDeFaltas"
        Me.DGListaDeFaltas.ReadOnly = True
        Me.DGListaDeFaltas.RowHeadersVisible = False
        Me.DGListaDeFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaDeFaltas.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGListaDeFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaDeFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaDeFaltas.Size = New System.Drawing.Size(915, 268)
        Me.DGListaDeFaltas.TabIndex = 0
        Me.DGListaDeFaltas.UseInternalPaging = False
        '
        'dgtCodigoFalta
        '
        Me.dgtCodigoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCodigoFalta.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtCodigoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodigoFalta.HeaderText = "Cód."
        Me.dgtCodigoFalta.Name = "dgtCodigoFalta"
        Me.dgtCodigoFalta.ReadOnly = True
        Me.dgtCodigoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCodigoFalta.Width = 45
        '
        'dgtTipoFalta
        '
        Me.dgtTipoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtTipoFalta.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtTipoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoFalta.HeaderText = "Tipo de Falta"
        Me.dgtTipoFalta.Name = "dgtTipoFalta"
        Me.dgtTipoFalta.ReadOnly = True
        Me.dgtTipoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipoFalta.Width = 612
        '
        'dgckb_DTS_Mais30Antiguidade
        '
        Me.dgckb_DTS_Mais30Antiguidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.NullValue = False
        Me.dgckb_DTS_Mais30Antiguidade.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgckb_DTS_Mais30Antiguidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_DTS_Mais30Antiguidade.HeaderText = "+30"
        Me.dgckb_DTS_Mais30Antiguidade.Name = "dgckb_DTS_Mais30Antiguidade"
        Me.dgckb_DTS_Mais30Antiguidade.ReadOnly = True
        Me.dgckb_DTS_Mais30Antiguidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_DTS_Mais30Antiguidade.Width = 36
        '
        'dgckb_DTS_TotalAntiguidade
        '
        Me.dgckb_DTS_TotalAntiguidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = False
        Me.dgckb_DTS_TotalAntiguidade.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgckb_DTS_TotalAntiguidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_DTS_TotalAntiguidade.HeaderText = "Total"
        Me.dgckb_DTS_TotalAntiguidade.Name = "dgckb_DTS_TotalAntiguidade"
        Me.dgckb_DTS_TotalAntiguidade.ReadOnly = True
        Me.dgckb_DTS_TotalAntiguidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_DTS_TotalAntiguidade.Width = 42
        '
        'dgckb_DTS_Mais30Progressao
        '
        Me.dgckb_DTS_Mais30Progressao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = False
        Me.dgckb_DTS_Mais30Progressao.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgckb_DTS_Mais30Progressao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_DTS_Mais30Progressao.HeaderText = "+30"
        Me.dgckb_DTS_Mais30Progressao.Name = "dgckb_DTS_Mais30Progressao"
        Me.dgckb_DTS_Mais30Progressao.ReadOnly = True
        Me.dgckb_DTS_Mais30Progressao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_DTS_Mais30Progressao.Width = 36
        '
        'dgckb_DST_TotalProgressao
        '
        Me.dgckb_DST_TotalProgressao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = False
        Me.dgckb_DST_TotalProgressao.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgckb_DST_TotalProgressao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_DST_TotalProgressao.HeaderText = "Total"
        Me.dgckb_DST_TotalProgressao.Name = "dgckb_DST_TotalProgressao"
        Me.dgckb_DST_TotalProgressao.ReadOnly = True
        Me.dgckb_DST_TotalProgressao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_DST_TotalProgressao.Width = 42
        '
        'dgckb_DTS_Mais30Concurso
        '
        Me.dgckb_DTS_Mais30Concurso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = False
        Me.dgckb_DTS_Mais30Concurso.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgckb_DTS_Mais30Concurso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_DTS_Mais30Concurso.HeaderText = "+30"
        Me.dgckb_DTS_Mais30Concurso.Name = "dgckb_DTS_Mais30Concurso"
        Me.dgckb_DTS_Mais30Concurso.ReadOnly = True
        Me.dgckb_DTS_Mais30Concurso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_DTS_Mais30Concurso.Width = 36
        '
        'dgckb_DST_TotalConcurso
        '
        Me.dgckb_DST_TotalConcurso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = False
        Me.dgckb_DST_TotalConcurso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgckb_DST_TotalConcurso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_DST_TotalConcurso.HeaderText = "Total"
        Me.dgckb_DST_TotalConcurso.Name = "dgckb_DST_TotalConcurso"
        Me.dgckb_DST_TotalConcurso.ReadOnly = True
        Me.dgckb_DST_TotalConcurso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_DST_TotalConcurso.Width = 42
        '
        'dgckb_DTS_TotalAposentacao
        '
        Me.dgckb_DTS_TotalAposentacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = False
        Me.dgckb_DTS_TotalAposentacao.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgckb_DTS_TotalAposentacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_DTS_TotalAposentacao.HeaderText = "Total"
        Me.dgckb_DTS_TotalAposentacao.Name = "dgckb_DTS_TotalAposentacao"
        Me.dgckb_DTS_TotalAposentacao.ReadOnly = True
        Me.dgckb_DTS_TotalAposentacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_DTS_TotalAposentacao.Width = 42
        '
        'TabTabelas
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(931, 324)
        Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGListaDeFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGListaDeFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents btApagarTipoDeFalta As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoTipoDeFalta As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtCodigoFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipoFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgckb_DTS_Mais30Antiguidade As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_DTS_TotalAntiguidade As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_DTS_Mais30Progressao As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_DST_TotalProgressao As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_DTS_TotalAposentacao As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btAlternarEntreDescontos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgckb_DTS_Mais30Concurso As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_DST_TotalConcurso As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
