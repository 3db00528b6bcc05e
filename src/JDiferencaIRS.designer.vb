<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDiferencaIRS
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
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.DGIRS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSDescontado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSDescontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiferencaIRS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontadoPensoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontarPensoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifPensoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lbTotalIRS = New Gizmox.WebGUI.Forms.Label()
        Me.lbTotalIRSPensoes = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGIRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(93, 4)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(225, 23)
        Label2.TabIndex = 0
        Label2.Text = "IRS"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(317, 4)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(225, 23)
        Label1.TabIndex = 0
        Label1.Text = "PENSÕES"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(552, 324)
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
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(552, 3)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 0
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular")
        '
        'DGIRS
        '
        Me.DGIRS.AllowDrag = False
        Me.DGIRS.AllowUserToAddRows = False
        Me.DGIRS.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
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
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGIRS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGIRS.ColumnHeadersHeight = 26
        Me.DGIRS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtMes, Me.dgtIRSDescontado, Me.dgtIRSDescontar, Me.dgtDiferencaIRS, Me.dgtDescontadoPensoes, Me.dgtDescontarPensoes, Me.dgtDifPensoes})
        Me.DGIRS.DisableNavigation = True
        Me.DGIRS.ItemsPerPage = 17
        Me.DGIRS.Location = New System.Drawing.Point(0, 27)
        Me.DGIRS.MultiSelect = False
        Me.DGIRS.Name = "DGIRS"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGIRS.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGIRS.RowHeadersVisible = False
        Me.DGIRS.RowHeadersWidth = 50
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGIRS.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGIRS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGIRS.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGIRS.Size = New System.Drawing.Size(574, 260)
        Me.DGIRS.TabIndex = 0
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle4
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
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtIRSDescontado.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtIRSDescontado.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIRSDescontado.HeaderText = "Descontado"
        Me.dgtIRSDescontado.Name = "dgtIRSDescontado"
        Me.dgtIRSDescontado.ReadOnly = True
        Me.dgtIRSDescontado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtIRSDescontado.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtIRSDescontado.Width = 80
        '
        'dgtIRSDescontar
        '
        Me.dgtIRSDescontar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtIRSDescontar.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtIRSDescontar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIRSDescontar.HeaderText = "A Descontar"
        Me.dgtIRSDescontar.Name = "dgtIRSDescontar"
        Me.dgtIRSDescontar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtIRSDescontar.Width = 85
        '
        'dgtDiferencaIRS
        '
        Me.dgtDiferencaIRS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.dgtDiferencaIRS.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDiferencaIRS.HeaderText = "Dif."
        Me.dgtDiferencaIRS.Name = "dgtDiferencaIRS"
        Me.dgtDiferencaIRS.ReadOnly = True
        Me.dgtDiferencaIRS.Width = 70
        '
        'dgtDescontadoPensoes
        '
        Me.dgtDescontadoPensoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDescontadoPensoes.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDescontadoPensoes.HeaderText = "Descontado"
        Me.dgtDescontadoPensoes.Name = "dgtDescontadoPensoes"
        Me.dgtDescontadoPensoes.ReadOnly = True
        Me.dgtDescontadoPensoes.Width = 80
        '
        'dgtDescontarPensoes
        '
        Me.dgtDescontarPensoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDescontarPensoes.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDescontarPensoes.HeaderText = "A Descontar"
        Me.dgtDescontarPensoes.Name = "dgtDescontarPensoes"
        Me.dgtDescontarPensoes.Width = 85
        '
        'dgtDifPensoes
        '
        Me.dgtDifPensoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDifPensoes.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDifPensoes.HeaderText = "Dif."
        Me.dgtDifPensoes.Name = "dgtDifPensoes"
        Me.dgtDifPensoes.ReadOnly = True
        Me.dgtDifPensoes.Width = 70
        '
        'lbTotalIRS
        '
        Me.lbTotalIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalIRS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalIRS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalIRS.Location = New System.Drawing.Point(213, 288)
        Me.lbTotalIRS.Name = "lbTotalIRS"
        Me.lbTotalIRS.Size = New System.Drawing.Size(105, 23)
        Me.lbTotalIRS.TabIndex = 0
        Me.lbTotalIRS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTotalIRSPensoes
        '
        Me.lbTotalIRSPensoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalIRSPensoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalIRSPensoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalIRSPensoes.Location = New System.Drawing.Point(437, 288)
        Me.lbTotalIRSPensoes.Name = "lbTotalIRSPensoes"
        Me.lbTotalIRSPensoes.Size = New System.Drawing.Size(105, 23)
        Me.lbTotalIRSPensoes.TabIndex = 0
        Me.lbTotalIRSPensoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JDiferencaIRS
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.btRecalcular)
        Me.Controls.Add(Me.lbTotalIRSPensoes)
        Me.Controls.Add(Me.lbTotalIRS)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.DGIRS)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(583, 352)
        Me.Text = "DIFERENÇAS IRS"
        CType(Me.DGIRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGIRS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSDescontado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSDescontar As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescontadoPensoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescontarPensoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDifPensoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbTotalIRS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTotalIRSPensoes As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtDiferencaIRS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
End Class
