<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class JParentalidade
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lbTotal180 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim AutoFaltas_AfastamentoGravidezRisco11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim AutoFaltas_AfastamentoGravidezRisco12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim AutoFaltas_AfastamentoGravidezRisco13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim AutoFaltas_AfastamentoGravidezRisco14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim AutoFaltas_AfastamentoGravidezRisco15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim AutoFaltas_AfastamentoGravidezRisco16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValorLiquido_Style As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtMes_Style1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValorPorMes_Style As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGValorPorMes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorPorMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtValorProcessar = New TextBoxComVirgula()
        Me.DGValorPorDia = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorPorDia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTaxa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorLiquido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtTotalDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalRetroactivosAnosAnteriores = New TextBoxComVirgula()
        Me.cmbMesInicioCalculo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtValorTotalMes = New TextBoxComVirgula()
        Me.txtTotalValorLiquido = New TextBoxComVirgula()
        Me.txtRetroactivosCorrenteAno = New TextBoxComVirgula()
        lbTotal180 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGValorPorMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGValorPorDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbTotal180
        '
        lbTotal180.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lbTotal180.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lbTotal180.Location = New System.Drawing.Point(27, 325)
        lbTotal180.Name = "lbTotal180"
        lbTotal180.Size = New System.Drawing.Size(85, 23)
        lbTotal180.TabIndex = 0
        lbTotal180.Text = "1/180"
        lbTotal180.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(19, 6)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(110, 23)
        Label11.TabIndex = 0
        Label11.Text = "Mês Fim Cálculo"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(236, 366)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(179, 23)
        Label12.TabIndex = 0
        Label12.Text = "Retroactivos Anos Anteriores"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(23, 53)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(107, 23)
        Label13.TabIndex = 0
        Label13.Text = "Mês Início Cálculo"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(41, 299)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(71, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(251, 325)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(160, 23)
        Label2.TabIndex = 0
        Label2.Text = "Retroactivos Corrente Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(501, 396)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'DGValorPorMes
        '
        Me.DGValorPorMes.AllowDrag = False
        Me.DGValorPorMes.AllowUserToAddRows = False
        Me.DGValorPorMes.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGValorPorMes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGValorPorMes.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGValorPorMes.BackgroundColor = System.Drawing.Color.White
        Me.DGValorPorMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGValorPorMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGValorPorMes.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGValorPorMes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGValorPorMes.ColumnHeadersHeight = 26
        Me.DGValorPorMes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtMes, Me.dgtValorPorMes})
        Me.DGValorPorMes.ItemsPerPage = 30
        Me.DGValorPorMes.Location = New System.Drawing.Point(20, 41)
        Me.DGValorPorMes.Name = "DGValorPorMes"
        Me.DGValorPorMes.ReadOnly = True
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGValorPorMes.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGValorPorMes.RowHeadersVisible = False
        Me.DGValorPorMes.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGValorPorMes.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGValorPorMes.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGValorPorMes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGValorPorMes.Size = New System.Drawing.Size(198, 253)
        Me.DGValorPorMes.TabIndex = 0
        Me.DGValorPorMes.UseInternalPaging = False
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtMes_Style1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dgtMes_Style1.ForeColor = System.Drawing.Color.Gray
        dgtMes_Style1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtMes_Style1.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        dgtMes_Style1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtMes.DefaultCellStyle = dgtMes_Style1
        Me.dgtMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.MinimumWidth = 10
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMes.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtMes.Width = 110
        '
        'dgtValorPorMes
        '
        Me.dgtValorPorMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValorPorMes_Style.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValorPorMes_Style.Format = "N2"
        dgtValorPorMes_Style.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtValorPorMes_Style.NullValue = Nothing
        dgtValorPorMes_Style.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtValorPorMes.DefaultCellStyle = dgtValorPorMes_Style
        Me.dgtValorPorMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorPorMes.HeaderText = "Valor"
        Me.dgtValorPorMes.Name = "dgtValorPorMes"
        Me.dgtValorPorMes.ReadOnly = True
        Me.dgtValorPorMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorPorMes.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtValorPorMes.Width = 80
        '
        'txtValorProcessar
        '
        Me.txtValorProcessar.AllowDrag = False
        Me.txtValorProcessar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorProcessar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorProcessar.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorProcessar.Location = New System.Drawing.Point(118, 327)
        Me.txtValorProcessar.Name = "txtValorProcessar"
        Me.txtValorProcessar.ReadOnly = True
        Me.txtValorProcessar.Size = New System.Drawing.Size(100, 20)
        Me.txtValorProcessar.TabIndex = 6
        Me.txtValorProcessar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DGValorPorDia
        '
        Me.DGValorPorDia.AllowDrag = False
        Me.DGValorPorDia.AllowUserToAddRows = False
        Me.DGValorPorDia.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGValorPorDia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGValorPorDia.BackgroundColor = System.Drawing.Color.White
        Me.DGValorPorDia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGValorPorDia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGValorPorDia.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGValorPorDia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGValorPorDia.ColumnHeadersHeight = 26
        Me.DGValorPorDia.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDias, Me.dgtValorPorDia, Me.dgtTaxa, Me.dgtValorLiquido})
        Me.DGValorPorDia.ItemsPerPage = 30
        Me.DGValorPorDia.Location = New System.Drawing.Point(234, 41)
        Me.DGValorPorDia.Name = "DGValorPorDia"
        Me.DGValorPorDia.ReadOnly = True
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGValorPorDia.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGValorPorDia.RowHeadersVisible = False
        Me.DGValorPorDia.RowHeadersWidth = 50
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGValorPorDia.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGValorPorDia.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGValorPorDia.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGValorPorDia.Size = New System.Drawing.Size(289, 253)
        Me.DGValorPorDia.TabIndex = 0
        Me.DGValorPorDia.UseInternalPaging = False
        '
        'dgtDias
        '
        Me.dgtDias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        AutoFaltas_AfastamentoGravidezRisco11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        AutoFaltas_AfastamentoGravidezRisco11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDias.DefaultCellStyle = AutoFaltas_AfastamentoGravidezRisco11
        Me.dgtDias.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDias.HeaderText = "Dias"
        Me.dgtDias.Name = "dgtDias"
        Me.dgtDias.ReadOnly = True
        Me.dgtDias.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDias.Width = 45
        '
        'dgtValorPorDia
        '
        Me.dgtValorPorDia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        AutoFaltas_AfastamentoGravidezRisco12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        AutoFaltas_AfastamentoGravidezRisco12.Format = "N2"
        AutoFaltas_AfastamentoGravidezRisco12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        AutoFaltas_AfastamentoGravidezRisco12.NullValue = Nothing
        Me.dgtValorPorDia.DefaultCellStyle = AutoFaltas_AfastamentoGravidezRisco12
        Me.dgtValorPorDia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorPorDia.HeaderText = "Valor"
        Me.dgtValorPorDia.Name = "dgtValorPorDia"
        Me.dgtValorPorDia.ReadOnly = True
        Me.dgtValorPorDia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValorPorDia.Width = 99
        '
        'dgtTaxa
        '
        Me.dgtTaxa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        AutoFaltas_AfastamentoGravidezRisco13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        AutoFaltas_AfastamentoGravidezRisco13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTaxa.DefaultCellStyle = AutoFaltas_AfastamentoGravidezRisco13
        Me.dgtTaxa.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTaxa.HeaderText = "Tx"
        Me.dgtTaxa.Name = "dgtTaxa"
        Me.dgtTaxa.ReadOnly = True
        Me.dgtTaxa.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTaxa.Width = 45
        '
        'dgtValorLiquido
        '
        Me.dgtValorLiquido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValorLiquido_Style.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValorLiquido_Style.Format = "N2"
        dgtValorLiquido_Style.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtValorLiquido_Style.NullValue = Nothing
        dgtValorLiquido_Style.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtValorLiquido.DefaultCellStyle = dgtValorLiquido_Style
        Me.dgtValorLiquido.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorLiquido.HeaderText = "V. Líquido"
        Me.dgtValorLiquido.Name = "dgtValorLiquido"
        Me.dgtValorLiquido.ReadOnly = True
        Me.dgtValorLiquido.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValorLiquido.Width = 90
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        AutoFaltas_AfastamentoGravidezRisco14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        AutoFaltas_AfastamentoGravidezRisco14.ForeColor = System.Drawing.Color.Gray
        AutoFaltas_AfastamentoGravidezRisco14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        AutoFaltas_AfastamentoGravidezRisco14.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        AutoFaltas_AfastamentoGravidezRisco14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = AutoFaltas_AfastamentoGravidezRisco14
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
        AutoFaltas_AfastamentoGravidezRisco15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        AutoFaltas_AfastamentoGravidezRisco15.ForeColor = System.Drawing.Color.Gray
        AutoFaltas_AfastamentoGravidezRisco15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        AutoFaltas_AfastamentoGravidezRisco15.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        AutoFaltas_AfastamentoGravidezRisco15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = AutoFaltas_AfastamentoGravidezRisco15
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
        AutoFaltas_AfastamentoGravidezRisco16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        AutoFaltas_AfastamentoGravidezRisco16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        AutoFaltas_AfastamentoGravidezRisco16.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = AutoFaltas_AfastamentoGravidezRisco16
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtTotalDias
        '
        Me.txtTotalDias.AllowDrag = False
        Me.txtTotalDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDias.Location = New System.Drawing.Point(234, 300)
        Me.txtTotalDias.Name = "txtTotalDias"
        Me.txtTotalDias.ReadOnly = True
        Me.txtTotalDias.Size = New System.Drawing.Size(40, 20)
        Me.txtTotalDias.TabIndex = 6
        Me.txtTotalDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalRetroactivosAnosAnteriores
        '
        Me.txtTotalRetroactivosAnosAnteriores.AllowDrag = False
        Me.txtTotalRetroactivosAnosAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRetroactivosAnosAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRetroactivosAnosAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRetroactivosAnosAnteriores.Location = New System.Drawing.Point(422, 369)
        Me.txtTotalRetroactivosAnosAnteriores.Name = "txtTotalRetroactivosAnosAnteriores"
        Me.txtTotalRetroactivosAnosAnteriores.Size = New System.Drawing.Size(101, 20)
        Me.txtTotalRetroactivosAnosAnteriores.TabIndex = 6
        Me.txtTotalRetroactivosAnosAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'cmbMesInicioCalculo
        '
        Me.cmbMesInicioCalculo.BackColor = System.Drawing.Color.White
        Me.cmbMesInicioCalculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbMesInicioCalculo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbMesInicioCalculo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMesInicioCalculo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbMesInicioCalculo.Location = New System.Drawing.Point(131, 8)
        Me.cmbMesInicioCalculo.MaxDropDownItems = 13
        Me.cmbMesInicioCalculo.Name = "cmbMesInicioCalculo"
        Me.cmbMesInicioCalculo.Size = New System.Drawing.Size(89, 21)
        Me.cmbMesInicioCalculo.TabIndex = 7
        '
        'txtValorTotalMes
        '
        Me.txtValorTotalMes.AllowDrag = False
        Me.txtValorTotalMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotalMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotalMes.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotalMes.Location = New System.Drawing.Point(118, 301)
        Me.txtValorTotalMes.Name = "txtValorTotalMes"
        Me.txtValorTotalMes.ReadOnly = True
        Me.txtValorTotalMes.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalMes.TabIndex = 6
        Me.txtValorTotalMes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalValorLiquido
        '
        Me.txtTotalValorLiquido.AllowDrag = False
        Me.txtTotalValorLiquido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalValorLiquido.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalValorLiquido.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalValorLiquido.Location = New System.Drawing.Point(422, 300)
        Me.txtTotalValorLiquido.Name = "txtTotalValorLiquido"
        Me.txtTotalValorLiquido.Size = New System.Drawing.Size(101, 20)
        Me.txtTotalValorLiquido.TabIndex = 6
        Me.txtTotalValorLiquido.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRetroactivosCorrenteAno
        '
        Me.txtRetroactivosCorrenteAno.AllowDrag = False
        Me.txtRetroactivosCorrenteAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivosCorrenteAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivosCorrenteAno.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivosCorrenteAno.Location = New System.Drawing.Point(423, 327)
        Me.txtRetroactivosCorrenteAno.Name = "txtRetroactivosCorrenteAno"
        Me.txtRetroactivosCorrenteAno.Size = New System.Drawing.Size(100, 20)
        Me.txtRetroactivosCorrenteAno.TabIndex = 6
        Me.txtRetroactivosCorrenteAno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JParentalidade
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtRetroactivosCorrenteAno)
        Me.Controls.Add(Me.txtTotalValorLiquido)
        Me.Controls.Add(Me.txtValorTotalMes)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.cmbMesInicioCalculo)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.txtTotalRetroactivosAnosAnteriores)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Me.txtTotalDias)
        Me.Controls.Add(Me.DGValorPorDia)
        Me.Controls.Add(Me.txtValorProcessar)
        Me.Controls.Add(lbTotal180)
        Me.Controls.Add(Me.DGValorPorMes)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(550, 428)
        Me.Text = "PARENTALIDADE"
        CType(Me.DGValorPorMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGValorPorDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGValorPorMes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorPorMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtValorProcessar As TextBoxComVirgula
    Friend WithEvents DGValorPorDia As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorPorDia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTaxa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorLiquido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTotalRetroactivosAnosAnteriores As TextBoxComVirgula
    Friend WithEvents cmbMesInicioCalculo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtDias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtValorTotalMes As TextBoxComVirgula
    Friend WithEvents txtTotalValorLiquido As TextBoxComVirgula
    Friend WithEvents txtRetroactivosCorrenteAno As TextBoxComVirgula
End Class
