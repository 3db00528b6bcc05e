<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDiferencaIRSSupl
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.DGIRS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSDescontado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSDescontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiferencaIRS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontadoFerias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontarFerias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifFerias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescNatal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtADescontarNatal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifNatal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescPensoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontarPensoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifPensoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lbTotalIRS = New Gizmox.WebGUI.Forms.Label()
        Me.lbTotalIRSfERIAS = New Gizmox.WebGUI.Forms.Label()
        Me.lbIRSNatal = New Gizmox.WebGUI.Forms.Label()
        Me.lbIRSPensoes = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGIRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label2.Location = New System.Drawing.Point(83, 5)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(162, 23)
        Label2.TabIndex = 0
        Label2.Text = "IRS"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label3.Location = New System.Drawing.Point(245, 5)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(162, 23)
        Label3.TabIndex = 0
        Label3.Text = "FÉRIAS"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label1.Location = New System.Drawing.Point(407, 5)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(162, 23)
        Label1.TabIndex = 0
        Label1.Text = "NATAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label4.Location = New System.Drawing.Point(569, 5)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(162, 23)
        Label4.TabIndex = 0
        Label4.Text = "PENSÕES"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.CmdGravar.Location = New System.Drawing.Point(726, 344)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.btRecalcular.Location = New System.Drawing.Point(732, 4)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 23)
        Me.btRecalcular.TabIndex = 0
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular")
        '
        'DGIRS
        '
        Me.DGIRS.AllowDrag = False
        Me.DGIRS.AllowUserToAddRows = False
        Me.DGIRS.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGIRS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGIRS.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGIRS.BackgroundColor = System.Drawing.Color.White
        Me.DGIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGIRS.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGIRS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGIRS.ColumnHeadersHeight = 26
        Me.DGIRS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtMes, Me.dgtIRSDescontado, Me.dgtIRSDescontar, Me.dgtDiferencaIRS, Me.dgtDescontadoFerias, Me.dgtDescontarFerias, Me.dgtDifFerias, Me.dgtDescNatal, Me.dgtADescontarNatal, Me.dgtDifNatal, Me.dgtDescPensoes, Me.dgtDescontarPensoes, Me.dgtDifPensoes})
        Me.DGIRS.DisableNavigation = True
        Me.DGIRS.ItemsPerPage = 17
        Me.DGIRS.Location = New System.Drawing.Point(0, 28)
        Me.DGIRS.MultiSelect = False
        Me.DGIRS.Name = "DGIRS"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGIRS.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGIRS.RowHeadersVisible = False
        Me.DGIRS.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGIRS.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGIRS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGIRS.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGIRS.Size = New System.Drawing.Size(748, 276)
        Me.DGIRS.TabIndex = 0
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtMes.Width = 90
        '
        'dgtIRSDescontado
        '
        Me.dgtIRSDescontado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtIRSDescontado.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtIRSDescontado.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIRSDescontado.HeaderText = "Desc."
        Me.dgtIRSDescontado.Name = "dgtIRSDescontado"
        Me.dgtIRSDescontado.ReadOnly = True
        Me.dgtIRSDescontado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtIRSDescontado.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtIRSDescontado.Width = 50
        '
        'dgtIRSDescontar
        '
        Me.dgtIRSDescontar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtIRSDescontar.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtIRSDescontar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIRSDescontar.HeaderText = "A Desc."
        Me.dgtIRSDescontar.Name = "dgtIRSDescontar"
        Me.dgtIRSDescontar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSDescontar.Width = 60
        '
        'dgtDiferencaIRS
        '
        Me.dgtDiferencaIRS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDiferencaIRS.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDiferencaIRS.HeaderText = "Dif."
        Me.dgtDiferencaIRS.Name = "dgtDiferencaIRS"
        Me.dgtDiferencaIRS.ReadOnly = True
        Me.dgtDiferencaIRS.Width = 50
        '
        'dgtDescontadoFerias
        '
        Me.dgtDescontadoFerias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDescontadoFerias.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDescontadoFerias.HeaderText = "Desc."
        Me.dgtDescontadoFerias.Name = "dgtDescontadoFerias"
        Me.dgtDescontadoFerias.ReadOnly = True
        Me.dgtDescontadoFerias.Width = 50
        '
        'dgtDescontarFerias
        '
        Me.dgtDescontarFerias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDescontarFerias.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDescontarFerias.HeaderText = "A Desc."
        Me.dgtDescontarFerias.Name = "dgtDescontarFerias"
        Me.dgtDescontarFerias.Width = 60
        '
        'dgtDifFerias
        '
        Me.dgtDifFerias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDifFerias.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDifFerias.HeaderText = "Dif."
        Me.dgtDifFerias.Name = "dgtDifFerias"
        Me.dgtDifFerias.ReadOnly = True
        Me.dgtDifFerias.Width = 50
        '
        'dgtDescNatal
        '
        Me.dgtDescNatal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDescNatal.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtDescNatal.HeaderText = "Desc."
        Me.dgtDescNatal.Name = "dgtDescNatal"
        Me.dgtDescNatal.ReadOnly = True
        Me.dgtDescNatal.Width = 50
        '
        'dgtADescontarNatal
        '
        Me.dgtADescontarNatal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtADescontarNatal.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtADescontarNatal.HeaderText = "A Desc."
        Me.dgtADescontarNatal.Name = "dgtADescontarNatal"
        Me.dgtADescontarNatal.Width = 60
        '
        'dgtDifNatal
        '
        Me.dgtDifNatal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.dgtDifNatal.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtDifNatal.HeaderText = "Dif."
        Me.dgtDifNatal.Name = "dgtDifNatal"
        Me.dgtDifNatal.ReadOnly = True
        Me.dgtDifNatal.Width = 50
        '
        'dgtDescPensoes
        '
        Me.dgtDescPensoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDescPensoes.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtDescPensoes.HeaderText = "Desc."
        Me.dgtDescPensoes.Name = "dgtDescPensoes"
        Me.dgtDescPensoes.ReadOnly = True
        Me.dgtDescPensoes.Width = 50
        '
        'dgtDescontarPensoes
        '
        Me.dgtDescontarPensoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDescontarPensoes.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtDescontarPensoes.HeaderText = "A Desc."
        Me.dgtDescontarPensoes.Name = "dgtDescontarPensoes"
        Me.dgtDescontarPensoes.Width = 60
        '
        'dgtDifPensoes
        '
        Me.dgtDifPensoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDifPensoes.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtDifPensoes.HeaderText = "Dif."
        Me.dgtDifPensoes.Name = "dgtDifPensoes"
        Me.dgtDifPensoes.ReadOnly = True
        Me.dgtDifPensoes.Width = 50
        '
        'lbTotalIRS
        '
        Me.lbTotalIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalIRS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalIRS.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lbTotalIRS.Location = New System.Drawing.Point(183, 305)
        Me.lbTotalIRS.Name = "lbTotalIRS"
        Me.lbTotalIRS.Size = New System.Drawing.Size(62, 23)
        Me.lbTotalIRS.TabIndex = 0
        Me.lbTotalIRS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTotalIRSfERIAS
        '
        Me.lbTotalIRSfERIAS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalIRSfERIAS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalIRSfERIAS.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lbTotalIRSfERIAS.Location = New System.Drawing.Point(337, 305)
        Me.lbTotalIRSfERIAS.Name = "lbTotalIRSfERIAS"
        Me.lbTotalIRSfERIAS.Size = New System.Drawing.Size(68, 23)
        Me.lbTotalIRSfERIAS.TabIndex = 0
        Me.lbTotalIRSfERIAS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbIRSNatal
        '
        Me.lbIRSNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbIRSNatal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbIRSNatal.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lbIRSNatal.Location = New System.Drawing.Point(501, 305)
        Me.lbIRSNatal.Name = "lbIRSNatal"
        Me.lbIRSNatal.Size = New System.Drawing.Size(68, 23)
        Me.lbIRSNatal.TabIndex = 0
        Me.lbIRSNatal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbIRSPensoes
        '
        Me.lbIRSPensoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbIRSPensoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbIRSPensoes.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lbIRSPensoes.Location = New System.Drawing.Point(660, 305)
        Me.lbIRSPensoes.Name = "lbIRSPensoes"
        Me.lbIRSPensoes.Size = New System.Drawing.Size(68, 23)
        Me.lbIRSPensoes.TabIndex = 0
        Me.lbIRSPensoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JDiferencaIRSSupl
        '
        Me.BackColor = System.Drawing.Color.FromArgb(233, 246, 221)
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(63, 134, 4))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.btRecalcular)
        Me.Controls.Add(Me.lbIRSPensoes)
        Me.Controls.Add(Me.lbIRSNatal)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.lbTotalIRSfERIAS)
        Me.Controls.Add(Me.lbTotalIRS)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.DGIRS)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(758, 374)
        Me.Text = "DIFERENÇAS IRSS "
        CType(Me.DGIRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGIRS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSDescontado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSDescontar As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescontadoFerias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescontarFerias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDifFerias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbTotalIRS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTotalIRSfERIAS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtDescNatal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtADescontarNatal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDifNatal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescPensoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescontarPensoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDifPensoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbIRSNatal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbIRSPensoes As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtDiferencaIRS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
End Class
