<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrConfHorasExtra
    Inherits UserControlWithAnoLectivo

    'UserControl particularmente sobreposto elimina a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Form Designer (Designer de Windows Forms) é necessário para o seguinte procedimento
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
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
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lblDiurnas_L = New Gizmox.WebGUI.Forms.Label()
        Me.lblNoturnas_L = New Gizmox.WebGUI.Forms.Label()
        Me.lblNoturnas_L_AA = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiurnas_L_AA = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiurnas_NL_AA = New Gizmox.WebGUI.Forms.Label()
        Me.lblNoturnas_NL_AA = New Gizmox.WebGUI.Forms.Label()
        Me.lblNoturnas_NL = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiurnas_NL = New Gizmox.WebGUI.Forms.Label()
        Me.lblAnoL = New Gizmox.WebGUI.Forms.Label()
        Me.lblAnoAnteriorL = New Gizmox.WebGUI.Forms.Label()
        Me.DGLista = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH1D_L = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH2D_L = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH1N_L = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH2N_L = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH1D_LR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH2D_LR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH1N_LR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtH2N_LR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora1_D = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora2_D = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora1_N = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora2_N = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora1_D_AA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora2_D_AA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora1_N_AA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgthora2_N_AA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.lblAnoNL = New Gizmox.WebGUI.Forms.Label()
        Me.lblAnoAnteriorNL = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.chkApenasComHoras = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtProcurar = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGLista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDiurnas_L
        '
        Me.lblDiurnas_L.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiurnas_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblDiurnas_L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiurnas_L.ForeColor = System.Drawing.Color.White
        Me.lblDiurnas_L.Location = New System.Drawing.Point(242, 87)
        Me.lblDiurnas_L.Name = "lblDiurnas_L"
        Me.lblDiurnas_L.Size = New System.Drawing.Size(79, 23)
        Me.lblDiurnas_L.TabIndex = 0
        Me.lblDiurnas_L.Text = "DIURNAS"
        Me.lblDiurnas_L.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNoturnas_L
        '
        Me.lblNoturnas_L.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNoturnas_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblNoturnas_L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturnas_L.ForeColor = System.Drawing.Color.White
        Me.lblNoturnas_L.Location = New System.Drawing.Point(321, 87)
        Me.lblNoturnas_L.Name = "lblNoturnas_L"
        Me.lblNoturnas_L.Size = New System.Drawing.Size(79, 23)
        Me.lblNoturnas_L.TabIndex = 0
        Me.lblNoturnas_L.Text = "NOCTURNAS"
        Me.lblNoturnas_L.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNoturnas_L_AA
        '
        Me.lblNoturnas_L_AA.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNoturnas_L_AA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblNoturnas_L_AA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturnas_L_AA.ForeColor = System.Drawing.Color.White
        Me.lblNoturnas_L_AA.Location = New System.Drawing.Point(479, 87)
        Me.lblNoturnas_L_AA.Name = "lblNoturnas_L_AA"
        Me.lblNoturnas_L_AA.Size = New System.Drawing.Size(79, 23)
        Me.lblNoturnas_L_AA.TabIndex = 0
        Me.lblNoturnas_L_AA.Text = "NOCTURNAS"
        Me.lblNoturnas_L_AA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDiurnas_L_AA
        '
        Me.lblDiurnas_L_AA.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiurnas_L_AA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblDiurnas_L_AA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiurnas_L_AA.ForeColor = System.Drawing.Color.White
        Me.lblDiurnas_L_AA.Location = New System.Drawing.Point(400, 87)
        Me.lblDiurnas_L_AA.Name = "lblDiurnas_L_AA"
        Me.lblDiurnas_L_AA.Size = New System.Drawing.Size(79, 23)
        Me.lblDiurnas_L_AA.TabIndex = 0
        Me.lblDiurnas_L_AA.Text = "DIURNAS"
        Me.lblDiurnas_L_AA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(5, 8)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(75, 23)
        Label6.TabIndex = 0
        Label6.Text = "Procurar"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiurnas_NL_AA
        '
        Me.lblDiurnas_NL_AA.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiurnas_NL_AA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblDiurnas_NL_AA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiurnas_NL_AA.ForeColor = System.Drawing.Color.White
        Me.lblDiurnas_NL_AA.Location = New System.Drawing.Point(717, 87)
        Me.lblDiurnas_NL_AA.Name = "lblDiurnas_NL_AA"
        Me.lblDiurnas_NL_AA.Size = New System.Drawing.Size(79, 23)
        Me.lblDiurnas_NL_AA.TabIndex = 0
        Me.lblDiurnas_NL_AA.Text = "DIURNAS"
        Me.lblDiurnas_NL_AA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNoturnas_NL_AA
        '
        Me.lblNoturnas_NL_AA.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNoturnas_NL_AA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblNoturnas_NL_AA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturnas_NL_AA.ForeColor = System.Drawing.Color.White
        Me.lblNoturnas_NL_AA.Location = New System.Drawing.Point(796, 87)
        Me.lblNoturnas_NL_AA.Name = "lblNoturnas_NL_AA"
        Me.lblNoturnas_NL_AA.Size = New System.Drawing.Size(79, 23)
        Me.lblNoturnas_NL_AA.TabIndex = 0
        Me.lblNoturnas_NL_AA.Text = "NOCTURNAS"
        Me.lblNoturnas_NL_AA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNoturnas_NL
        '
        Me.lblNoturnas_NL.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNoturnas_NL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblNoturnas_NL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturnas_NL.ForeColor = System.Drawing.Color.White
        Me.lblNoturnas_NL.Location = New System.Drawing.Point(638, 87)
        Me.lblNoturnas_NL.Name = "lblNoturnas_NL"
        Me.lblNoturnas_NL.Size = New System.Drawing.Size(79, 23)
        Me.lblNoturnas_NL.TabIndex = 0
        Me.lblNoturnas_NL.Text = "NOCTURNAS"
        Me.lblNoturnas_NL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDiurnas_NL
        '
        Me.lblDiurnas_NL.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiurnas_NL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblDiurnas_NL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiurnas_NL.ForeColor = System.Drawing.Color.White
        Me.lblDiurnas_NL.Location = New System.Drawing.Point(559, 87)
        Me.lblDiurnas_NL.Name = "lblDiurnas_NL"
        Me.lblDiurnas_NL.Size = New System.Drawing.Size(79, 23)
        Me.lblDiurnas_NL.TabIndex = 0
        Me.lblDiurnas_NL.Text = "DIURNAS"
        Me.lblDiurnas_NL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnoL
        '
        Me.lblAnoL.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAnoL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAnoL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAnoL.ForeColor = System.Drawing.Color.White
        Me.lblAnoL.Location = New System.Drawing.Point(242, 65)
        Me.lblAnoL.Name = "lblAnoL"
        Me.lblAnoL.Size = New System.Drawing.Size(158, 23)
        Me.lblAnoL.TabIndex = 0
        Me.lblAnoL.Text = "ANO"
        Me.lblAnoL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnoAnteriorL
        '
        Me.lblAnoAnteriorL.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAnoAnteriorL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAnoAnteriorL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAnoAnteriorL.ForeColor = System.Drawing.Color.White
        Me.lblAnoAnteriorL.Location = New System.Drawing.Point(399, 65)
        Me.lblAnoAnteriorL.Name = "lblAnoAnteriorL"
        Me.lblAnoAnteriorL.Size = New System.Drawing.Size(159, 23)
        Me.lblAnoAnteriorL.TabIndex = 0
        Me.lblAnoAnteriorL.Text = "ANO ANTERIOR"
        Me.lblAnoAnteriorL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGLista
        '
        Me.DGLista.AllowDrag = False
        Me.DGLista.AllowUserToAddRows = False
        Me.DGLista.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLista.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGLista.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGLista.BackgroundColor = System.Drawing.Color.White
        Me.DGLista.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGLista.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGLista.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGLista.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGLista.ColumnHeadersHeight = 26
        Me.DGLista.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtH1D_L, Me.dgtH2D_L, Me.dgtH1N_L, Me.dgtH2N_L, Me.dgtH1D_LR, Me.dgtH2D_LR, Me.dgtH1N_LR, Me.dgtH2N_LR, Me.dgthora1_D, Me.dgthora2_D, Me.dgthora1_N, Me.dgthora2_N, Me.dgthora1_D_AA, Me.dgthora2_D_AA, Me.dgthora1_N_AA, Me.dgthora2_N_AA, Me.DataGridViewTextBoxColumn5})
        Me.DGLista.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGLista.Location = New System.Drawing.Point(0, 112)
        Me.DGLista.MultiSelect = False
        Me.DGLista.Name = "DGLista"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGLista.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGLista.RowHeadersVisible = False
        Me.DGLista.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGLista.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGLista.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLista.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGLista.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGLista.Size = New System.Drawing.Size(880, 271)
        Me.DGLista.TabIndex = 0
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
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.MinimumWidth = 60
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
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
        Me.dgtNome.MinimumWidth = 180
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 180
        '
        'dgtH1D_L
        '
        Me.dgtH1D_L.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH1D_L.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtH1D_L.HeaderText = "1ª"
        Me.dgtH1D_L.Name = "dgtH1D_L"
        Me.dgtH1D_L.Width = 40
        '
        'dgtH2D_L
        '
        Me.dgtH2D_L.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH2D_L.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtH2D_L.HeaderText = "2ª"
        Me.dgtH2D_L.Name = "dgtH2D_L"
        Me.dgtH2D_L.Width = 40
        '
        'dgtH1N_L
        '
        Me.dgtH1N_L.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH1N_L.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtH1N_L.HeaderText = "1ª"
        Me.dgtH1N_L.Name = "dgtH1N_L"
        Me.dgtH1N_L.Width = 40
        '
        'dgtH2N_L
        '
        Me.dgtH2N_L.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH2N_L.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtH2N_L.HeaderText = "2ª"
        Me.dgtH2N_L.Name = "dgtH2N_L"
        Me.dgtH2N_L.Width = 40
        '
        'dgtH1D_LR
        '
        Me.dgtH1D_LR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH1D_LR.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtH1D_LR.HeaderText = "1ª"
        Me.dgtH1D_LR.Name = "dgtH1D_LR"
        Me.dgtH1D_LR.Width = 40
        '
        'dgtH2D_LR
        '
        Me.dgtH2D_LR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH2D_LR.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtH2D_LR.HeaderText = "2ª"
        Me.dgtH2D_LR.Name = "dgtH2D_LR"
        Me.dgtH2D_LR.Width = 40
        '
        'dgtH1N_LR
        '
        Me.dgtH1N_LR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH1N_LR.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtH1N_LR.HeaderText = "1ª"
        Me.dgtH1N_LR.Name = "dgtH1N_LR"
        Me.dgtH1N_LR.Width = 40
        '
        'dgtH2N_LR
        '
        Me.dgtH2N_LR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtH2N_LR.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtH2N_LR.HeaderText = "2ª"
        Me.dgtH2N_LR.Name = "dgtH2N_LR"
        Me.dgtH2N_LR.Width = 40
        '
        'dgthora1_D
        '
        Me.dgthora1_D.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora1_D.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgthora1_D.HeaderText = "1ª"
        Me.dgthora1_D.MinimumWidth = 10
        Me.dgthora1_D.Name = "dgthora1_D"
        Me.dgthora1_D.Width = 40
        '
        'dgthora2_D
        '
        Me.dgthora2_D.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora2_D.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgthora2_D.HeaderText = "2ª"
        Me.dgthora2_D.MinimumWidth = 10
        Me.dgthora2_D.Name = "dgthora2_D"
        Me.dgthora2_D.Width = 40
        '
        'dgthora1_N
        '
        Me.dgthora1_N.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora1_N.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgthora1_N.HeaderText = "1ª"
        Me.dgthora1_N.MinimumWidth = 10
        Me.dgthora1_N.Name = "dgthora1_N"
        Me.dgthora1_N.Width = 40
        '
        'dgthora2_N
        '
        Me.dgthora2_N.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora2_N.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgthora2_N.HeaderText = "2ª"
        Me.dgthora2_N.MinimumWidth = 10
        Me.dgthora2_N.Name = "dgthora2_N"
        Me.dgthora2_N.Width = 40
        '
        'dgthora1_D_AA
        '
        Me.dgthora1_D_AA.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora1_D_AA.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgthora1_D_AA.HeaderText = "1ª"
        Me.dgthora1_D_AA.MinimumWidth = 10
        Me.dgthora1_D_AA.Name = "dgthora1_D_AA"
        Me.dgthora1_D_AA.Width = 40
        '
        'dgthora2_D_AA
        '
        Me.dgthora2_D_AA.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora2_D_AA.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgthora2_D_AA.HeaderText = "2ª"
        Me.dgthora2_D_AA.MinimumWidth = 10
        Me.dgthora2_D_AA.Name = "dgthora2_D_AA"
        Me.dgthora2_D_AA.Width = 40
        '
        'dgthora1_N_AA
        '
        Me.dgthora1_N_AA.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora1_N_AA.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgthora1_N_AA.HeaderText = "1ª"
        Me.dgthora1_N_AA.MinimumWidth = 10
        Me.dgthora1_N_AA.Name = "dgthora1_N_AA"
        Me.dgthora1_N_AA.Width = 40
        '
        'dgthora2_N_AA
        '
        Me.dgthora2_N_AA.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgthora2_N_AA.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgthora2_N_AA.HeaderText = "2ª"
        Me.dgthora2_N_AA.MinimumWidth = 10
        Me.dgthora2_N_AA.Name = "dgthora2_N_AA"
        Me.dgthora2_N_AA.Width = 40
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn5.HeaderText = " "
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblDiurnas_NL)
        Me.Panel2.Controls.Add(Me.lblNoturnas_NL)
        Me.Panel2.Controls.Add(Me.lblAnoNL)
        Me.Panel2.Controls.Add(Me.lblAnoAnteriorNL)
        Me.Panel2.Controls.Add(Me.lblNoturnas_NL_AA)
        Me.Panel2.Controls.Add(Me.lblDiurnas_NL_AA)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.chkApenasComHoras)
        Me.Panel2.Controls.Add(Label6)
        Me.Panel2.Controls.Add(Me.lblDiurnas_L_AA)
        Me.Panel2.Controls.Add(Me.lblNoturnas_L_AA)
        Me.Panel2.Controls.Add(Me.lblAnoAnteriorL)
        Me.Panel2.Controls.Add(Me.lblAnoL)
        Me.Panel2.Controls.Add(Me.lblNoturnas_L)
        Me.Panel2.Controls.Add(Me.lblDiurnas_L)
        Me.Panel2.Controls.Add(Me.txtProcurar)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(880, 112)
        Me.Panel2.TabIndex = 3
        '
        'lblAnoNL
        '
        Me.lblAnoNL.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAnoNL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAnoNL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAnoNL.ForeColor = System.Drawing.Color.White
        Me.lblAnoNL.Location = New System.Drawing.Point(559, 65)
        Me.lblAnoNL.Name = "lblAnoNL"
        Me.lblAnoNL.Size = New System.Drawing.Size(158, 23)
        Me.lblAnoNL.TabIndex = 0
        Me.lblAnoNL.Text = "ANO"
        Me.lblAnoNL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnoAnteriorNL
        '
        Me.lblAnoAnteriorNL.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAnoAnteriorNL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAnoAnteriorNL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAnoAnteriorNL.ForeColor = System.Drawing.Color.White
        Me.lblAnoAnteriorNL.Location = New System.Drawing.Point(716, 65)
        Me.lblAnoAnteriorNL.Name = "lblAnoAnteriorNL"
        Me.lblAnoAnteriorNL.Size = New System.Drawing.Size(159, 23)
        Me.lblAnoAnteriorNL.TabIndex = 0
        Me.lblAnoAnteriorNL.Text = "ANO ANTERIOR"
        Me.lblAnoAnteriorNL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(559, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(316, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "HORAS NÃO LETIVAS"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(242, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(316, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "HORAS LETIVAS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkApenasComHoras
        '
        Me.chkApenasComHoras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApenasComHoras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkApenasComHoras.Location = New System.Drawing.Point(8, 86)
        Me.chkApenasComHoras.Name = "chkApenasComHoras"
        Me.chkApenasComHoras.Size = New System.Drawing.Size(232, 24)
        Me.chkApenasComHoras.TabIndex = 0
        Me.chkApenasComHoras.Text = "Apenas com horas extraordinárias"
        '
        'txtProcurar
        '
        Me.txtProcurar.AllowDrag = False
        Me.txtProcurar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtProcurar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcurar.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcurar.Location = New System.Drawing.Point(80, 8)
        Me.txtProcurar.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(270, 21)
        Me.txtProcurar.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtProcurar, "Procurar por nome ou número de processo")
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(856, 7)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 0
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'CmdExcel
        '
        Me.CmdExcel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdExcel.BackColor = System.Drawing.Color.White
        Me.CmdExcel.CustomStyle = "btnExcel_Style"
        Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdExcel.Location = New System.Drawing.Point(2, 5)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(23, 25)
        Me.CmdExcel.TabIndex = 0
        Me.CmdExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.CmdExcel, "Exportar para Excel")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmdExcel)
        Me.Panel1.Controls.Add(Me.btnGravar)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 383)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(880, 36)
        Me.Panel1.TabIndex = 4
        '
        'CtrConfHorasExtra
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.Controls.Add(Me.DGLista)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(880, 419)
        CType(Me.DGLista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGLista As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgthora1_D As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgthora2_D As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgthora1_N As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgthora2_N As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtProcurar As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgthora1_D_AA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgthora2_D_AA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgthora1_N_AA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgthora2_N_AA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblAnoL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAnoAnteriorL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkApenasComHoras As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents CmdExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtH1D_L As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtH2D_L As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtH1N_L As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtH2N_L As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtH1D_LR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtH2D_LR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtH1N_LR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtH2N_LR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblAnoNL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAnoAnteriorNL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDiurnas_L As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblNoturnas_L As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblNoturnas_L_AA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDiurnas_L_AA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDiurnas_NL_AA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblNoturnas_NL_AA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblNoturnas_NL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDiurnas_NL As Gizmox.WebGUI.Forms.Label
End Class
