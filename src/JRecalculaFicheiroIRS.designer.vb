<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRecalculaFicheiroIRS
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
    Friend WithEvents ToolTip1 As Global.Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGAbonos As Global.Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Global.Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Global.Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSAtual As Global.Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSRecalculado As Global.Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkProcessar As Global.Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnGravar As Global.Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Global.Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents CmdExcel As Global.Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbMes As Global.Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btRecalcular As Global.Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtADSEAtual As Global.Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtADSERecalculada As Global.Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbTotalADSEAtual As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTotalFacultAtual As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTotalADSERecalc As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTotalFacultRecalc As Global.Gizmox.WebGUI.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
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
        Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtADSEAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtADSERecalculada = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkProcessar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.lbTotalADSEAtual = New Gizmox.WebGUI.Forms.Label()
        Me.lbTotalFacultAtual = New Gizmox.WebGUI.Forms.Label()
        Me.lbTotalADSERecalc = New Gizmox.WebGUI.Forms.Label()
        Me.lbTotalFacultRecalc = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(7, 5)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(38, 23)
        Label2.TabIndex = 0
        Label2.Text = "Mês"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(334, 11)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(161, 23)
        Label1.TabIndex = 0
        Label1.Text = "ATUAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(494, 11)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(160, 23)
        Label3.TabIndex = 0
        Label3.Text = "RECALCULADO"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdExcel
        '
        Me.CmdExcel.BackColor = System.Drawing.Color.White
        Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdExcel.Location = New System.Drawing.Point(5, 355)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(23, 25)
        Me.CmdExcel.TabIndex = 0
        Me.CmdExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.CmdExcel, "Gerar Ficheiro Excel")
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(702, 355)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(26, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Processar vencimentos Assinalados")
        '
        'chkTodos
        '
        Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(705, 15)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(16, 18)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar todos os registos")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(48, 7)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(120, 21)
        Me.cmbMes.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbMes, "Mês do Vencimento")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(187, 4)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 24)
        Me.btRecalcular.TabIndex = 0
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular Ficheiro IRS Mensal")
        '
        'DGAbonos
        '
        Me.DGAbonos.AllowDrag = False
        Me.DGAbonos.AllowUserToAddRows = False
        Me.DGAbonos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAbonos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAbonos.BackgroundColor = System.Drawing.Color.White
        Me.DGAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGAbonos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAbonos.ColumnHeadersHeight = 30
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtADSEAtual, Me.dgtIRSAtual, Me.dgtADSERecalculada, Me.dgtIRSRecalculado, Me.dgtchkProcessar})
        Me.DGAbonos.DisableNavigation = True
        Me.DGAbonos.ItemsPerPage = 17
        Me.DGAbonos.Location = New System.Drawing.Point(5, 33)
        Me.DGAbonos.MultiSelect = False
        Me.DGAbonos.Name = "DGAbonos"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.Size = New System.Drawing.Size(723, 320)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 260
        '
        'dgtADSEAtual
        '
        Me.dgtADSEAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        Me.dgtADSEAtual.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtADSEAtual.HeaderText = "ADSE"
        Me.dgtADSEAtual.Name = "dgtADSEAtual"
        Me.dgtADSEAtual.ReadOnly = True
        Me.dgtADSEAtual.Width = 80
        '
        'dgtIRSAtual
        '
        Me.dgtIRSAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtIRSAtual.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtIRSAtual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIRSAtual.HeaderText = "Contrib. Facultativa"
        Me.dgtIRSAtual.Name = "dgtIRSAtual"
        Me.dgtIRSAtual.ReadOnly = True
        Me.dgtIRSAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSAtual.Width = 80
        '
        'dgtADSERecalculada
        '
        Me.dgtADSERecalculada.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgtADSERecalculada.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtADSERecalculada.HeaderText = "ADSE"
        Me.dgtADSERecalculada.Name = "dgtADSERecalculada"
        Me.dgtADSERecalculada.ReadOnly = True
        Me.dgtADSERecalculada.Width = 80
        '
        'dgtIRSRecalculado
        '
        Me.dgtIRSRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtIRSRecalculado.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtIRSRecalculado.HeaderText = "Contrib. Facultativa"
        Me.dgtIRSRecalculado.Name = "dgtIRSRecalculado"
        Me.dgtIRSRecalculado.ReadOnly = True
        Me.dgtIRSRecalculado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSRecalculado.Width = 80
        '
        'dgtchkProcessar
        '
        Me.dgtchkProcessar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkProcessar.HeaderText = "Retificar"
        Me.dgtchkProcessar.Name = "dgtchkProcessar"
        Me.dgtchkProcessar.Width = 60
        '
        'lbTotalADSEAtual
        '
        Me.lbTotalADSEAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalADSEAtual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalADSEAtual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalADSEAtual.Location = New System.Drawing.Point(326, 353)
        Me.lbTotalADSEAtual.Name = "lbTotalADSEAtual"
        Me.lbTotalADSEAtual.Size = New System.Drawing.Size(84, 23)
        Me.lbTotalADSEAtual.TabIndex = 0
        Me.lbTotalADSEAtual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTotalFacultAtual
        '
        Me.lbTotalFacultAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalFacultAtual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalFacultAtual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalFacultAtual.Location = New System.Drawing.Point(409, 353)
        Me.lbTotalFacultAtual.Name = "lbTotalFacultAtual"
        Me.lbTotalFacultAtual.Size = New System.Drawing.Size(84, 23)
        Me.lbTotalFacultAtual.TabIndex = 0
        Me.lbTotalFacultAtual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTotalADSERecalc
        '
        Me.lbTotalADSERecalc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalADSERecalc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalADSERecalc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalADSERecalc.Location = New System.Drawing.Point(492, 353)
        Me.lbTotalADSERecalc.Name = "lbTotalADSERecalc"
        Me.lbTotalADSERecalc.Size = New System.Drawing.Size(84, 23)
        Me.lbTotalADSERecalc.TabIndex = 0
        Me.lbTotalADSERecalc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTotalFacultRecalc
        '
        Me.lbTotalFacultRecalc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalFacultRecalc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalFacultRecalc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalFacultRecalc.Location = New System.Drawing.Point(575, 353)
        Me.lbTotalFacultRecalc.Name = "lbTotalFacultRecalc"
        Me.lbTotalFacultRecalc.Size = New System.Drawing.Size(84, 23)
        Me.lbTotalFacultRecalc.TabIndex = 0
        Me.lbTotalFacultRecalc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JRecalculaFicheiroIRS
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.CmdExcel)
        Me.Controls.Add(Me.lbTotalFacultRecalc)
        Me.Controls.Add(Me.lbTotalADSERecalc)
        Me.Controls.Add(Me.lbTotalFacultAtual)
        Me.Controls.Add(Me.lbTotalADSEAtual)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.btRecalcular)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.cmbMes)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.DGAbonos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(734, 390)
        Me.Text = "RECALCULAR FICHEIRO IRS - MENSAL (Contribuições Facultativas)"
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
