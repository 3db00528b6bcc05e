<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRecalculaVencCGA_Cod58
    Inherits InovarMais.Core.Web.FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing AndAlso components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lbTitulo = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemunAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtQuotaAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEntidadeAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDias01Recalc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemunRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtQuotaRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEntidadeRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkProcessar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.lbDifEntidade = New Gizmox.WebGUI.Forms.Label()
        Me.lbDifQuota = New Gizmox.WebGUI.Forms.Label()
        Me.lbDifRemun = New Gizmox.WebGUI.Forms.Label()
        Me.chkOpcaoRecalcular = New Gizmox.WebGUI.Forms.CheckBox()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(584, 36)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(232, 23)
        Label2.TabIndex = 0
        Label2.Text = "RECALCULADO"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(356, 36)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(230, 23)
        Label1.TabIndex = 0
        Label1.Text = "ATUAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(531, 380)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(76, 23)
        Label3.TabIndex = 0
        Label3.Text = "DIFERENÇA"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTitulo
        '
        Me.lbTitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitulo.ForeColor = System.Drawing.Color.White
        Me.lbTitulo.Location = New System.Drawing.Point(10, 2)
        Me.lbTitulo.Name = "lbTitulo"
        Me.lbTitulo.Size = New System.Drawing.Size(412, 21)
        Me.lbTitulo.TabIndex = 0
        Me.lbTitulo.Text = "RECALCULAR CGA - Codigo 58"
        Me.lbTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel1.Controls.Add(Me.lbTitulo)
        Me.Panel1.CustomTemplate = "PanelPopUp"
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(857, 26)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel2.Controls.Add(Me.CmdExcel)
        Me.Panel2.Controls.Add(Me.btnGravar)
        Me.Panel2.CustomTemplate = "PanelPopUp"
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 435)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(857, 26)
        Me.Panel2.TabIndex = 2
        '
        'CmdExcel
        '
        Me.CmdExcel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdExcel.BackColor = System.Drawing.Color.White
        Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdExcel.Location = New System.Drawing.Point(1, 1)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(23, 25)
        Me.CmdExcel.TabIndex = 0
        Me.CmdExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.CmdExcel, "Gerar Ficheiro Excel")
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(833, 0)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Processar vencimentos Assinalados")
        '
        'chkTodos
        '
        Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(825, 39)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(16, 18)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar todos os registos")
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
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtFF, Me.dgtDias, Me.dgtRemunAtual, Me.dgtQuotaAtual, Me.dgtEntidadeAtual, Me.dgtDias01Recalc, Me.dgtRemunRecalculado, Me.dgtQuotaRecalculado, Me.dgtEntidadeRecalculado, Me.dgtchkProcessar})
        Me.DGAbonos.DisableNavigation = True
        Me.DGAbonos.ItemsPerPage = 17
        Me.DGAbonos.Location = New System.Drawing.Point(3, 58)
        Me.DGAbonos.MultiSelect = False
        Me.DGAbonos.Name = "DGAbonos"
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.Size = New System.Drawing.Size(850, 319)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 60
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 250
        '
        'dgtFF
        '
        Me.dgtFF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFF.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtFF.HeaderText = "FF"
        Me.dgtFF.Name = "dgtFF"
        Me.dgtFF.ReadOnly = True
        Me.dgtFF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFF.Width = 50
        '
        'dgtDias
        '
        Me.dgtDias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDias.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDias.HeaderText = "Dias (58)"
        Me.dgtDias.Name = "dgtDias"
        Me.dgtDias.ReadOnly = True
        Me.dgtDias.Width = 40
        '
        'dgtRemunAtual
        '
        Me.dgtRemunAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtRemunAtual.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtRemunAtual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemunAtual.HeaderText = "Remun. (01)"
        Me.dgtRemunAtual.Name = "dgtRemunAtual"
        Me.dgtRemunAtual.ReadOnly = True
        Me.dgtRemunAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemunAtual.Width = 70
        '
        'dgtQuotaAtual
        '
        Me.dgtQuotaAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtQuotaAtual.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtQuotaAtual.HeaderText = "Quota (01)"
        Me.dgtQuotaAtual.Name = "dgtQuotaAtual"
        Me.dgtQuotaAtual.ReadOnly = True
        Me.dgtQuotaAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtQuotaAtual.Width = 50
        '
        'dgtEntidadeAtual
        '
        Me.dgtEntidadeAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtEntidadeAtual.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtEntidadeAtual.HeaderText = "Entidade (01)"
        Me.dgtEntidadeAtual.Name = "dgtEntidadeAtual"
        Me.dgtEntidadeAtual.ReadOnly = True
        Me.dgtEntidadeAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEntidadeAtual.Width = 70
        '
        'dgtDias01Recalc
        '
        Me.dgtDias01Recalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDias01Recalc.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtDias01Recalc.HeaderText = "Dias (01)"
        Me.dgtDias01Recalc.Name = "dgtDias01Recalc"
        Me.dgtDias01Recalc.ReadOnly = True
        Me.dgtDias01Recalc.Width = 40
        '
        'dgtRemunRecalculado
        '
        Me.dgtRemunRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRemunRecalculado.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtRemunRecalculado.HeaderText = "Remun. (01)"
        Me.dgtRemunRecalculado.Name = "dgtRemunRecalculado"
        Me.dgtRemunRecalculado.ReadOnly = True
        Me.dgtRemunRecalculado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemunRecalculado.Width = 70
        '
        'dgtQuotaRecalculado
        '
        Me.dgtQuotaRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtQuotaRecalculado.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtQuotaRecalculado.HeaderText = "Quota (01)"
        Me.dgtQuotaRecalculado.Name = "dgtQuotaRecalculado"
        Me.dgtQuotaRecalculado.ReadOnly = True
        Me.dgtQuotaRecalculado.Width = 50
        '
        'dgtEntidadeRecalculado
        '
        Me.dgtEntidadeRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtEntidadeRecalculado.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtEntidadeRecalculado.HeaderText = "Entidade (01)"
        Me.dgtEntidadeRecalculado.Name = "dgtEntidadeRecalculado"
        Me.dgtEntidadeRecalculado.Width = 70
        '
        'dgtchkProcessar
        '
        Me.dgtchkProcessar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkProcessar.HeaderText = "P"
        Me.dgtchkProcessar.Name = "dgtchkProcessar"
        Me.dgtchkProcessar.ToolTipText = "Processar"
        Me.dgtchkProcessar.Width = 20
        '
        'lbDifEntidade
        '
        Me.lbDifEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbDifEntidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbDifEntidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbDifEntidade.Location = New System.Drawing.Point(728, 380)
        Me.lbDifEntidade.Name = "lbDifEntidade"
        Me.lbDifEntidade.Size = New System.Drawing.Size(71, 23)
        Me.lbDifEntidade.TabIndex = 0
        Me.lbDifEntidade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbDifQuota
        '
        Me.lbDifQuota.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbDifQuota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbDifQuota.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbDifQuota.Location = New System.Drawing.Point(677, 380)
        Me.lbDifQuota.Name = "lbDifQuota"
        Me.lbDifQuota.Size = New System.Drawing.Size(52, 23)
        Me.lbDifQuota.TabIndex = 0
        Me.lbDifQuota.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbDifRemun
        '
        Me.lbDifRemun.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbDifRemun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbDifRemun.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbDifRemun.Location = New System.Drawing.Point(608, 380)
        Me.lbDifRemun.Name = "lbDifRemun"
        Me.lbDifRemun.Size = New System.Drawing.Size(70, 23)
        Me.lbDifRemun.TabIndex = 0
        Me.lbDifRemun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkOpcaoRecalcular
        '
        Me.chkOpcaoRecalcular.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOpcaoRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkOpcaoRecalcular.Location = New System.Drawing.Point(300, 411)
        Me.chkOpcaoRecalcular.Name = "chkOpcaoRecalcular"
        Me.chkOpcaoRecalcular.Size = New System.Drawing.Size(549, 18)
        Me.chkOpcaoRecalcular.TabIndex = 3
        Me.chkOpcaoRecalcular.Text = "Recalcular Folhas de Vencimentos / Guias / Requisções de Fundos / Ficheiro CGA (a" & _
            "o gravar)"
        '
        'JRecalculaVencCGA_Cod58
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkOpcaoRecalcular)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.lbDifRemun)
        Me.Controls.Add(Me.lbDifQuota)
        Me.Controls.Add(Me.lbDifEntidade)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.DGAbonos)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(857, 461)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGAbonos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemunAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbTitulo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtEntidadeAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemunRecalculado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtQuotaAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkProcessar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents CmdExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtQuotaRecalculado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEntidadeRecalculado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbDifEntidade As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbDifQuota As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbDifRemun As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtDias01Recalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkOpcaoRecalcular As Gizmox.WebGUI.Forms.CheckBox
End Class
