<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JPrimaveraAngola
    Inherits InovarMais.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.btPrimavera = New Gizmox.WebGUI.Forms.Button()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGVencimentos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAbonos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescMT = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtReceber = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSiglaMoeda = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblTotalAbonosMT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalFuncionarios = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalDescontosMT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalReceberMT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalReceberEuro = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalDescontosEuro = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalAbonosEuro = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalMT = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btPrimavera
        '
        Me.btPrimavera.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btPrimavera.BackColor = System.Drawing.Color.White
        Me.btPrimavera.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrimavera.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btPrimavera.Location = New System.Drawing.Point(61, 398)
        Me.btPrimavera.Name = "btPrimavera"
        Me.btPrimavera.Size = New System.Drawing.Size(87, 25)
        Me.btPrimavera.TabIndex = 0
        Me.btPrimavera.Text = "CEGID"
        Me.ToolTip1.SetToolTip(Me.btPrimavera, "Exportar para Excel os dados enviados para o CEGID")
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(3, 398)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(45, 25)
        Me.btExcel.TabIndex = 0
        Me.btExcel.Text = "Excel"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar para Excel")
        '
        'DGVencimentos
        '
        Me.DGVencimentos.AllowDrag = False
        Me.DGVencimentos.AllowUserToAddRows = False
        Me.DGVencimentos.AllowUserToDeleteRows = False
        Me.DGVencimentos.AllowUserToResizeColumns = False
        Me.DGVencimentos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGVencimentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.DGVencimentos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGVencimentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVencimentos.ColumnHeadersHeight = 26
        Me.DGVencimentos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocente, Me.dgtAbonos, Me.dgtDescMT, Me.dgtReceber, Me.dgtSiglaMoeda})
        Me.DGVencimentos.ItemsPerPage = 100
        Me.DGVencimentos.Location = New System.Drawing.Point(4, 9)
        Me.DGVencimentos.MultiSelect = False
        Me.DGVencimentos.Name = "DGVencimentos"
        Me.DGVencimentos.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGVencimentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVencimentos.RowHeadersVisible = False
        Me.DGVencimentos.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGVencimentos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVencimentos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGVencimentos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGVencimentos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVencimentos.Size = New System.Drawing.Size(973, 341)
        Me.DGVencimentos.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 60
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 350
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDocente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocente.HeaderText = "Doc"
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDocente.Width = 35
        '
        'dgtAbonos
        '
        Me.dgtAbonos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAbonos.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtAbonos.HeaderText = "Abonos"
        Me.dgtAbonos.Name = "dgtAbonos"
        Me.dgtAbonos.ReadOnly = True
        Me.dgtAbonos.Width = 150
        '
        'dgtDescMT
        '
        Me.dgtDescMT.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescMT.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDescMT.HeaderText = "Desccontos"
        Me.dgtDescMT.Name = "dgtDescMT"
        Me.dgtDescMT.ReadOnly = True
        Me.dgtDescMT.Width = 150
        '
        'dgtReceber
        '
        Me.dgtReceber.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        Me.dgtReceber.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtReceber.HeaderText = "Receber"
        Me.dgtReceber.Name = "dgtReceber"
        Me.dgtReceber.ReadOnly = True
        Me.dgtReceber.Width = 150
        '
        'dgtSiglaMoeda
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSiglaMoeda.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtSiglaMoeda.HeaderText = "Moeda"
        Me.dgtSiglaMoeda.Name = "dgtSiglaMoeda"
        Me.dgtSiglaMoeda.ReadOnly = True
        Me.dgtSiglaMoeda.Width = 60
        '
        'lblTotalAbonosMT
        '
        Me.lblTotalAbonosMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalAbonosMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAbonosMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalAbonosMT.Location = New System.Drawing.Point(443, 351)
        Me.lblTotalAbonosMT.Name = "lblTotalAbonosMT"
        Me.lblTotalAbonosMT.Size = New System.Drawing.Size(152, 20)
        Me.lblTotalAbonosMT.TabIndex = 0
        Me.lblTotalAbonosMT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalFuncionarios
        '
        Me.lblTotalFuncionarios.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuncionarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalFuncionarios.Location = New System.Drawing.Point(10, 354)
        Me.lblTotalFuncionarios.Name = "lblTotalFuncionarios"
        Me.lblTotalFuncionarios.Size = New System.Drawing.Size(275, 34)
        Me.lblTotalFuncionarios.TabIndex = 0
        Me.lblTotalFuncionarios.Text = "()"
        Me.lblTotalFuncionarios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalDescontosMT
        '
        Me.lblTotalDescontosMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalDescontosMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDescontosMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalDescontosMT.Location = New System.Drawing.Point(596, 351)
        Me.lblTotalDescontosMT.Name = "lblTotalDescontosMT"
        Me.lblTotalDescontosMT.Size = New System.Drawing.Size(147, 20)
        Me.lblTotalDescontosMT.TabIndex = 0
        Me.lblTotalDescontosMT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalReceberMT
        '
        Me.lblTotalReceberMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalReceberMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalReceberMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalReceberMT.Location = New System.Drawing.Point(744, 351)
        Me.lblTotalReceberMT.Name = "lblTotalReceberMT"
        Me.lblTotalReceberMT.Size = New System.Drawing.Size(151, 20)
        Me.lblTotalReceberMT.TabIndex = 0
        Me.lblTotalReceberMT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalReceberEuro
        '
        Me.lblTotalReceberEuro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalReceberEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalReceberEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalReceberEuro.Location = New System.Drawing.Point(744, 372)
        Me.lblTotalReceberEuro.Name = "lblTotalReceberEuro"
        Me.lblTotalReceberEuro.Size = New System.Drawing.Size(151, 20)
        Me.lblTotalReceberEuro.TabIndex = 0
        Me.lblTotalReceberEuro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDescontosEuro
        '
        Me.lblTotalDescontosEuro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalDescontosEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDescontosEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalDescontosEuro.Location = New System.Drawing.Point(596, 372)
        Me.lblTotalDescontosEuro.Name = "lblTotalDescontosEuro"
        Me.lblTotalDescontosEuro.Size = New System.Drawing.Size(147, 20)
        Me.lblTotalDescontosEuro.TabIndex = 0
        Me.lblTotalDescontosEuro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalAbonosEuro
        '
        Me.lblTotalAbonosEuro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalAbonosEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAbonosEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalAbonosEuro.Location = New System.Drawing.Point(443, 372)
        Me.lblTotalAbonosEuro.Name = "lblTotalAbonosEuro"
        Me.lblTotalAbonosEuro.Size = New System.Drawing.Size(152, 20)
        Me.lblTotalAbonosEuro.TabIndex = 0
        Me.lblTotalAbonosEuro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMT
        '
        Me.lblTotalMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalMT.Location = New System.Drawing.Point(367, 353)
        Me.lblTotalMT.Name = "lblTotalMT"
        Me.lblTotalMT.Size = New System.Drawing.Size(72, 18)
        Me.lblTotalMT.TabIndex = 0
        Me.lblTotalMT.Text = "Total X"
        Me.lblTotalMT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(367, 374)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 18)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Total EUR"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JPrimaveraAngola
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTotalMT)
        Me.Controls.Add(Me.lblTotalAbonosEuro)
        Me.Controls.Add(Me.lblTotalDescontosEuro)
        Me.Controls.Add(Me.lblTotalReceberEuro)
        Me.Controls.Add(Me.btPrimavera)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.lblTotalReceberMT)
        Me.Controls.Add(Me.lblTotalDescontosMT)
        Me.Controls.Add(Me.lblTotalFuncionarios)
        Me.Controls.Add(Me.lblTotalAbonosMT)
        Me.Controls.Add(Me.DGVencimentos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(981, 427)
        Me.Text = "VENCIMENTOS ..."
        CType(Me.DGVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGVencimentos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalAbonosMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtReceber As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalFuncionarios As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtAbonos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescMT As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalDescontosMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalReceberMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btPrimavera As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblTotalReceberEuro As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalDescontosEuro As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalAbonosEuro As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtSiglaMoeda As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
