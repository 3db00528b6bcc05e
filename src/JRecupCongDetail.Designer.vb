<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRecupCongDetail
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGP1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAnoP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscolaP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtInicioP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTermoP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAntiguidadeP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDecorridoAtualP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDecorridoRecalcP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtProgressaoP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtARecuperarP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGP2 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAnoP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscolaP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DgtInicioP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTermoP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DgtAntiguidadeP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DgtDecorridoAtualP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDecorridoRecalP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtProgressaoP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRecuperarP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.dgtHorarioSemanalP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorarioCompletoP1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorarioSemanalP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorarioCompletoP2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox6.SuspendLayout()
        CType(Me.DGP1, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        CType(Me.DGP2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(Me.DGP1)
        GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox6.Location = New System.Drawing.Point(8, 3)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(892, 181)
        GroupBox6.TabIndex = 0
        GroupBox6.TabStop = False
        GroupBox6.Text = "Registos para o 1º congelamento"
        '
        'DGP1
        '
        Me.DGP1.AllowDrag = False
        Me.DGP1.AllowUserToAddRows = False
        Me.DGP1.AllowUserToDeleteRows = False
        Me.DGP1.AllowUserToResizeColumns = False
        Me.DGP1.AllowUserToResizeRows = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGP1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.DGP1.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGP1.BackgroundColor = System.Drawing.Color.White
        Me.DGP1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGP1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGP1.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGP1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.DGP1.ColumnHeadersHeight = 32
        Me.DGP1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoP1, Me.dgtEscolaP1, Me.dgtInicioP1, Me.dgtTermoP1, Me.dgtHorarioSemanalP1, Me.dgtHorarioCompletoP1, Me.dgtAntiguidadeP1, Me.dgtDecorridoAtualP1, Me.dgtDecorridoRecalcP1, Me.dgtProgressaoP1, Me.dgtARecuperarP1})
        Me.DGP1.Location = New System.Drawing.Point(7, 20)
        Me.DGP1.MultiSelect = False
        Me.DGP1.Name = "DGP1"
        Me.DGP1.ReadOnly = True
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGP1.RowHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.DGP1.RowHeadersVisible = False
        Me.DGP1.RowHeadersWidth = 50
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGP1.RowsDefaultCellStyle = DataGridViewCellStyle39
        Me.DGP1.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGP1.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGP1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGP1.Size = New System.Drawing.Size(879, 156)
        Me.DGP1.TabIndex = 0
        Me.DGP1.UseInternalPaging = False
        '
        'dgtAnoP1
        '
        Me.dgtAnoP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnoP1.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgtAnoP1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoP1.HeaderText = "Ano"
        Me.dgtAnoP1.Name = "dgtAnoP1"
        Me.dgtAnoP1.ReadOnly = True
        Me.dgtAnoP1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoP1.Width = 70
        '
        'dgtEscolaP1
        '
        Me.dgtEscolaP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEscolaP1.DefaultCellStyle = DataGridViewCellStyle41
        Me.dgtEscolaP1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscolaP1.HeaderText = "Escola"
        Me.dgtEscolaP1.Name = "dgtEscolaP1"
        Me.dgtEscolaP1.ReadOnly = True
        Me.dgtEscolaP1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEscolaP1.Width = 200
        '
        'dgtInicioP1
        '
        Me.dgtInicioP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtInicioP1.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgtInicioP1.HeaderText = "Início"
        Me.dgtInicioP1.Name = "dgtInicioP1"
        Me.dgtInicioP1.ReadOnly = True
        Me.dgtInicioP1.Width = 70
        '
        'dgtTermoP1
        '
        Me.dgtTermoP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle43.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTermoP1.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgtTermoP1.HeaderText = "Termo"
        Me.dgtTermoP1.Name = "dgtTermoP1"
        Me.dgtTermoP1.ReadOnly = True
        Me.dgtTermoP1.Width = 70
        '
        'dgtAntiguidadeP1
        '
        Me.dgtAntiguidadeP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle44.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAntiguidadeP1.DefaultCellStyle = DataGridViewCellStyle44
        Me.dgtAntiguidadeP1.HeaderText = "Antiguidade"
        Me.dgtAntiguidadeP1.Name = "dgtAntiguidadeP1"
        Me.dgtAntiguidadeP1.ReadOnly = True
        Me.dgtAntiguidadeP1.Width = 80
        '
        'dgtDecorridoAtualP1
        '
        Me.dgtDecorridoAtualP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDecorridoAtualP1.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgtDecorridoAtualP1.HeaderText = "Decorrido Atual"
        Me.dgtDecorridoAtualP1.Name = "dgtDecorridoAtualP1"
        Me.dgtDecorridoAtualP1.ReadOnly = True
        Me.dgtDecorridoAtualP1.Width = 80
        '
        'dgtDecorridoRecalcP1
        '
        Me.dgtDecorridoRecalcP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDecorridoRecalcP1.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgtDecorridoRecalcP1.HeaderText = "Decorrido Recalc."
        Me.dgtDecorridoRecalcP1.Name = "dgtDecorridoRecalcP1"
        Me.dgtDecorridoRecalcP1.ReadOnly = True
        Me.dgtDecorridoRecalcP1.Width = 80
        '
        'dgtProgressaoP1
        '
        Me.dgtProgressaoP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProgressaoP1.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtProgressaoP1.HeaderText = "Progressao"
        Me.dgtProgressaoP1.Name = "dgtProgressaoP1"
        Me.dgtProgressaoP1.ReadOnly = True
        Me.dgtProgressaoP1.Width = 80
        '
        'dgtARecuperarP1
        '
        Me.dgtARecuperarP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtARecuperarP1.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtARecuperarP1.HeaderText = "Recuperar"
        Me.dgtARecuperarP1.Name = "dgtARecuperarP1"
        Me.dgtARecuperarP1.ReadOnly = True
        Me.dgtARecuperarP1.Width = 70
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.DGP2)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(7, 188)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(892, 266)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        GroupBox1.Text = "Registos para o 2º congelamento"
        '
        'DGP2
        '
        Me.DGP2.AllowDrag = False
        Me.DGP2.AllowUserToAddRows = False
        Me.DGP2.AllowUserToDeleteRows = False
        Me.DGP2.AllowUserToResizeColumns = False
        Me.DGP2.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGP2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.DGP2.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGP2.BackgroundColor = System.Drawing.Color.White
        Me.DGP2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGP2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGP2.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGP2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DGP2.ColumnHeadersHeight = 32
        Me.DGP2.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoP2, Me.dgtEscolaP2, Me.DgtInicioP2, Me.dgtTermoP2, Me.dgtHorarioSemanalP2, Me.dgtHorarioCompletoP2, Me.DgtAntiguidadeP2, Me.DgtDecorridoAtualP2, Me.dgtDecorridoRecalP2, Me.dgtProgressaoP2, Me.dgtRecuperarP2})
        Me.DGP2.Location = New System.Drawing.Point(7, 18)
        Me.DGP2.MultiSelect = False
        Me.DGP2.Name = "DGP2"
        Me.DGP2.ReadOnly = True
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGP2.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DGP2.RowHeadersVisible = False
        Me.DGP2.RowHeadersWidth = 50
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGP2.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DGP2.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGP2.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGP2.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGP2.Size = New System.Drawing.Size(879, 242)
        Me.DGP2.TabIndex = 0
        Me.DGP2.UseInternalPaging = False
        '
        'dgtAnoP2
        '
        Me.dgtAnoP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnoP2.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtAnoP2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoP2.HeaderText = "Ano"
        Me.dgtAnoP2.Name = "dgtAnoP2"
        Me.dgtAnoP2.ReadOnly = True
        Me.dgtAnoP2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoP2.Width = 70
        '
        'dgtEscolaP2
        '
        Me.dgtEscolaP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEscolaP2.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtEscolaP2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscolaP2.HeaderText = "Escola"
        Me.dgtEscolaP2.Name = "dgtEscolaP2"
        Me.dgtEscolaP2.ReadOnly = True
        Me.dgtEscolaP2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEscolaP2.Width = 200
        '
        'DgtInicioP2
        '
        Me.DgtInicioP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DgtInicioP2.DefaultCellStyle = DataGridViewCellStyle26
        Me.DgtInicioP2.HeaderText = "Início"
        Me.DgtInicioP2.Name = "DgtInicioP2"
        Me.DgtInicioP2.ReadOnly = True
        Me.DgtInicioP2.Width = 70
        '
        'dgtTermoP2
        '
        Me.dgtTermoP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTermoP2.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtTermoP2.HeaderText = "Termo"
        Me.dgtTermoP2.Name = "dgtTermoP2"
        Me.dgtTermoP2.ReadOnly = True
        Me.dgtTermoP2.Width = 70
        '
        'DgtAntiguidadeP2
        '
        Me.DgtAntiguidadeP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DgtAntiguidadeP2.DefaultCellStyle = DataGridViewCellStyle28
        Me.DgtAntiguidadeP2.HeaderText = "Antiguidade"
        Me.DgtAntiguidadeP2.Name = "DgtAntiguidadeP2"
        Me.DgtAntiguidadeP2.ReadOnly = True
        Me.DgtAntiguidadeP2.Width = 80
        '
        'DgtDecorridoAtualP2
        '
        Me.DgtDecorridoAtualP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DgtDecorridoAtualP2.DefaultCellStyle = DataGridViewCellStyle29
        Me.DgtDecorridoAtualP2.HeaderText = "Decorrido Atual"
        Me.DgtDecorridoAtualP2.Name = "DgtDecorridoAtualP2"
        Me.DgtDecorridoAtualP2.ReadOnly = True
        Me.DgtDecorridoAtualP2.Width = 80
        '
        'dgtDecorridoRecalP2
        '
        Me.dgtDecorridoRecalP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDecorridoRecalP2.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtDecorridoRecalP2.HeaderText = "Decorrido Recalc."
        Me.dgtDecorridoRecalP2.Name = "dgtDecorridoRecalP2"
        Me.dgtDecorridoRecalP2.ReadOnly = True
        Me.dgtDecorridoRecalP2.Width = 80
        '
        'dgtProgressaoP2
        '
        Me.dgtProgressaoP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProgressaoP2.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtProgressaoP2.HeaderText = "Progressao"
        Me.dgtProgressaoP2.Name = "dgtProgressaoP2"
        Me.dgtProgressaoP2.ReadOnly = True
        Me.dgtProgressaoP2.Width = 80
        '
        'dgtRecuperarP2
        '
        Me.dgtRecuperarP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRecuperarP2.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtRecuperarP2.HeaderText = "Recuperar"
        Me.dgtRecuperarP2.Name = "dgtRecuperarP2"
        Me.dgtRecuperarP2.ReadOnly = True
        Me.dgtRecuperarP2.Width = 70
        '
        'dgtHorarioSemanalP1
        '
        Me.dgtHorarioSemanalP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorarioSemanalP1.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtHorarioSemanalP1.HeaderText = "H. S."
        Me.dgtHorarioSemanalP1.Name = "dgtHorarioSemanalP1"
        Me.dgtHorarioSemanalP1.ReadOnly = True
        Me.dgtHorarioSemanalP1.ToolTipText = "Horario Semanal"
        Me.dgtHorarioSemanalP1.Width = 40
        '
        'dgtHorarioCompletoP1
        '
        Me.dgtHorarioCompletoP1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorarioCompletoP1.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtHorarioCompletoP1.HeaderText = "H. C."
        Me.dgtHorarioCompletoP1.Name = "dgtHorarioCompletoP1"
        Me.dgtHorarioCompletoP1.ReadOnly = True
        Me.dgtHorarioCompletoP1.ToolTipText = "Horário Completo"
        Me.dgtHorarioCompletoP1.Width = 40
        '
        'dgtHorarioSemanalP2
        '
        Me.dgtHorarioSemanalP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorarioSemanalP2.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtHorarioSemanalP2.HeaderText = "H. S."
        Me.dgtHorarioSemanalP2.Name = "dgtHorarioSemanalP2"
        Me.dgtHorarioSemanalP2.ReadOnly = True
        Me.dgtHorarioSemanalP2.ToolTipText = "Horário Semanal"
        Me.dgtHorarioSemanalP2.Width = 40
        '
        'dgtHorarioCompletoP2
        '
        Me.dgtHorarioCompletoP2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorarioCompletoP2.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtHorarioCompletoP2.HeaderText = "H. C."
        Me.dgtHorarioCompletoP2.Name = "dgtHorarioCompletoP2"
        Me.dgtHorarioCompletoP2.ReadOnly = True
        Me.dgtHorarioCompletoP2.ToolTipText = "Horário Completo"
        Me.dgtHorarioCompletoP2.Width = 40
        '
        'JRecupCongDetail
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(GroupBox6)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(909, 459)
        Me.Text = "RECUPERAÇÃO TEMPO DE SERVIÇO - DETALHE"
        GroupBox6.ResumeLayout(False)
        CType(Me.DGP1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        CType(Me.DGP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGP1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAnoP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEscolaP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAntiguidadeP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDecorridoAtualP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtInicioP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTermoP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDecorridoRecalcP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProgressaoP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtARecuperarP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGP2 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAnoP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEscolaP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgtInicioP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTermoP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgtAntiguidadeP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgtDecorridoAtualP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDecorridoRecalP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProgressaoP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRecuperarP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorarioSemanalP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorarioCompletoP1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorarioSemanalP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorarioCompletoP2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
