<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFaltasProgramaExternoSIGE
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
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.cmbFuncionarios = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btProcurar = New Gizmox.WebGUI.Forms.Button()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.dtpDataFimFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.DGListaFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFuncionario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtObservacoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHora = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtUltimaEntrada = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtUltimaSaida = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkFalta = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtcmbTipo = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtIDTemporario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.pnlFaltas = New Gizmox.WebGUI.Forms.Panel()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        CType(Me.DGListaFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFaltas.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.Gray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(81, 5)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(96, 23)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel1.Controls.Add(Label4)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(402, 26)
        Panel1.TabIndex = 1
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(10, 2)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(117, 21)
        Label4.TabIndex = 0
        Label4.Text = "INSERIR FALTA"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 119)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(402, 26)
        Panel2.TabIndex = 2
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(4, 3)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(75, 23)
        Label2.TabIndex = 0
        Label2.Text = "Registos de"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 5)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(83, 23)
        Label1.TabIndex = 0
        Label1.Text = "Funcionários"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(183, 3)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(27, 23)
        Label8.TabIndex = 0
        Label8.Text = "até"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFuncionarios
        '
        Me.cmbFuncionarios.BackColor = System.Drawing.Color.White
        Me.cmbFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbFuncionarios.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFuncionarios.DropDownWidth = 370
        Me.cmbFuncionarios.ForeColor = System.Drawing.Color.DimGray
        Me.cmbFuncionarios.Location = New System.Drawing.Point(90, 7)
        Me.cmbFuncionarios.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.cmbFuncionarios.MaxDropDownItems = 14
        Me.cmbFuncionarios.Name = "cmbFuncionarios"
        Me.cmbFuncionarios.Size = New System.Drawing.Size(363, 21)
        Me.cmbFuncionarios.TabIndex = 0
        '
        'btProcurar
        '
        Me.btProcurar.BackColor = System.Drawing.Color.White
        Me.btProcurar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btProcurar.Location = New System.Drawing.Point(314, 3)
        Me.btProcurar.Name = "btProcurar"
        Me.btProcurar.Size = New System.Drawing.Size(23, 23)
        Me.btProcurar.TabIndex = 1
        Me.btProcurar.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btProcurar, "Procurar registos")
        '
        'btExcel
        '
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(8, 386)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        Me.btExcel.Visible = False
        '
        'chkTodos
        '
        Me.chkTodos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(883, 15)
        Me.chkTodos.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(18, 17)
        Me.chkTodos.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Marcar / Desmarcar todos os registos")
        '
        'dtpDataFimFalta
        '
        Me.dtpDataFimFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataFimFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataFimFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDataFimFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataFimFalta.ForeColor = System.Drawing.Color.Gray
        Me.dtpDataFimFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpDataFimFalta.Location = New System.Drawing.Point(215, 5)
        Me.dtpDataFimFalta.Name = "dtpDataFimFalta"
        Me.dtpDataFimFalta.Size = New System.Drawing.Size(96, 21)
        Me.dtpDataFimFalta.TabIndex = 0
        '
        'DGListaFaltas
        '
        Me.DGListaFaltas.AllowDrag = False
        Me.DGListaFaltas.AllowUserToAddRows = False
        Me.DGListaFaltas.AllowUserToDeleteRows = False
        Me.DGListaFaltas.AllowUserToResizeColumns = False
        Me.DGListaFaltas.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGListaFaltas.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGListaFaltas.ColumnHeadersHeight = 35
        Me.DGListaFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtFuncionario, Me.dgtDocente, Me.dgtObservacoes, Me.dgtDataFalta, Me.dgtDiaDaSemana, Me.dgtHora, Me.dgtUltimaEntrada, Me.dgtUltimaSaida, Me.dgtchkFalta, Me.dgtcmbTipo, Me.dgtIDTemporario})
        Me.DGListaFaltas.ItemsPerPage = 100
        Me.DGListaFaltas.Location = New System.Drawing.Point(0, 31)
        Me.DGListaFaltas.Name = "DGListaFaltas"
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltas.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGListaFaltas.RowHeadersVisible = False
        Me.DGListaFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltas.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DGListaFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaFaltas.Size = New System.Drawing.Size(995, 317)
        Me.DGListaFaltas.TabIndex = 0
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
        Me.dgtProcesso.HeaderText = "Proc."
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 50
        '
        'dgtFuncionario
        '
        Me.dgtFuncionario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtFuncionario.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtFuncionario.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFuncionario.HeaderText = "Nome"
        Me.dgtFuncionario.Name = "dgtFuncionario"
        Me.dgtFuncionario.ReadOnly = True
        Me.dgtFuncionario.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtFuncionario.Width = 220
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDocente.HeaderText = "Doc."
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.ToolTipText = "Docente"
        Me.dgtDocente.Width = 30
        '
        'dgtObservacoes
        '
        Me.dgtObservacoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtObservacoes.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtObservacoes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtObservacoes.HeaderText = "Observações"
        Me.dgtObservacoes.MinimumWidth = 60
        Me.dgtObservacoes.Name = "dgtObservacoes"
        Me.dgtObservacoes.ReadOnly = True
        Me.dgtObservacoes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtObservacoes.Width = 170
        '
        'dgtDataFalta
        '
        Me.dgtDataFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFalta.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtDataFalta.HeaderText = "Data"
        Me.dgtDataFalta.Name = "dgtDataFalta"
        Me.dgtDataFalta.ReadOnly = True
        Me.dgtDataFalta.Width = 65
        '
        'dgtDiaDaSemana
        '
        Me.dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaDaSemana.HeaderText = "D"
        Me.dgtDiaDaSemana.MinimumWidth = 25
        Me.dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        Me.dgtDiaDaSemana.ReadOnly = True
        Me.dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaDaSemana.Width = 25
        '
        'dgtHora
        '
        Me.dgtHora.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHora.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtHora.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHora.HeaderText = "Hora"
        Me.dgtHora.MinimumWidth = 20
        Me.dgtHora.Name = "dgtHora"
        Me.dgtHora.ReadOnly = True
        Me.dgtHora.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtHora.Width = 80
        '
        'dgtUltimaEntrada
        '
        Me.dgtUltimaEntrada.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.dgtUltimaEntrada.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtUltimaEntrada.HeaderText = "Ultima Entrada"
        Me.dgtUltimaEntrada.Name = "dgtUltimaEntrada"
        Me.dgtUltimaEntrada.ReadOnly = True
        Me.dgtUltimaEntrada.Width = 120
        '
        'dgtUltimaSaida
        '
        Me.dgtUltimaSaida.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.dgtUltimaSaida.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtUltimaSaida.HeaderText = "Ultima Saida"
        Me.dgtUltimaSaida.Name = "dgtUltimaSaida"
        Me.dgtUltimaSaida.ReadOnly = True
        Me.dgtUltimaSaida.Width = 120
        '
        'dgtchkFalta
        '
        Me.dgtchkFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkFalta.HeaderText = "F"
        Me.dgtchkFalta.Name = "dgtchkFalta"
        Me.dgtchkFalta.ToolTipText = "Registar como falta não justificada"
        Me.dgtchkFalta.Width = 20
        '
        'dgtcmbTipo
        '
        Me.dgtcmbTipo.AutoComplete = False
        Me.dgtcmbTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtcmbTipo.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtcmbTipo.HeaderText = "Dia / Tempos"
        Me.dgtcmbTipo.Name = "dgtcmbTipo"
        Me.dgtcmbTipo.ToolTipText = "Indicar se a ausência será considerada como dia ou tempos"
        '
        'dgtIDTemporario
        '
        Me.dgtIDTemporario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtIDTemporario.Name = "dgtIDTemporario"
        Me.dgtIDTemporario.Visible = False
        Me.dgtIDTemporario.Width = 5
        '
        'pnlFaltas
        '
        Me.pnlFaltas.Controls.Add(Me.chkTodos)
        Me.pnlFaltas.Controls.Add(Label1)
        Me.pnlFaltas.Controls.Add(Me.cmbFuncionarios)
        Me.pnlFaltas.Controls.Add(Me.DGListaFaltas)
        Me.pnlFaltas.Location = New System.Drawing.Point(4, 31)
        Me.pnlFaltas.Name = "pnlFaltas"
        Me.pnlFaltas.Size = New System.Drawing.Size(997, 350)
        Me.pnlFaltas.TabIndex = 3
        Me.pnlFaltas.Visible = False
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(760, 386)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(241, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "Registar como faltas não justificadas"
        Me.btGravar.Visible = False
        '
        'JFaltasProgramaExternoSIGE
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.pnlFaltas)
        Me.Controls.Add(Me.btProcurar)
        Me.Controls.Add(Me.dtpDataFimFalta)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.dtpDataInicioFalta)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(1003, 419)
        Me.Text = "VERIFICAR CONTROLO DE ACESSOS"
        Panel1.ResumeLayout(False)
        CType(Me.DGListaFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFaltas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents cmbFuncionarios As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dtpDataFimFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents btProcurar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGListaFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFuncionario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtObservacoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHora As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlFaltas As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtUltimaEntrada As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtUltimaSaida As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkFalta As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtcmbTipo As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtIDTemporario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
