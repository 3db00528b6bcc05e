<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFaltasProgramaExterno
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.lbTitulo = New Gizmox.WebGUI.Forms.Label
        Me.btGravar = New Gizmox.WebGUI.Forms.Button
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.cmbDocente = New Gizmox.WebGUI.Forms.ComboBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.btProcurar = New Gizmox.WebGUI.Forms.Button
        Me.dtpDataFimFalta = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.DGListaFaltasDocente = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTempos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtJSPR = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtJCPR = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtInjust = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtJSC = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.pnlFaltas = New Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel
        Label4 = New Gizmox.WebGUI.Forms.Label
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel
        Dim Panel4 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel
        Label2 = New Gizmox.WebGUI.Forms.Label
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label8 = New Gizmox.WebGUI.Forms.Label
        Label3 = New Gizmox.WebGUI.Forms.Label
        Panel1.SuspendLayout()
        Panel3.SuspendLayout()
        Panel4.SuspendLayout()
        CType(Me.DGListaFaltasDocente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFaltas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 119)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(402, 26)
        Panel2.TabIndex = 2
        '
        'Panel3
        '
        Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Panel3.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel3.Controls.Add(Me.lbTitulo)
        Panel3.CustomTemplate = "PanelPopUp"
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel3.Location = New System.Drawing.Point(0, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(844, 26)
        Panel3.TabIndex = 1
        '
        'lbTitulo
        '
        Me.lbTitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitulo.ForeColor = System.Drawing.Color.White
        Me.lbTitulo.Location = New System.Drawing.Point(10, 2)
        Me.lbTitulo.Name = "lbTitulo"
        Me.lbTitulo.Size = New System.Drawing.Size(502, 21)
        Me.lbTitulo.TabIndex = 0
        Me.lbTitulo.Text = "VERIFICAR FALTAS DADAS PELOS DOCENTES"
        Me.lbTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Panel4.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel4.Controls.Add(Me.btGravar)
        Panel4.CustomTemplate = "PanelPopUp"
        Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel4.Location = New System.Drawing.Point(0, 387)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(844, 26)
        Panel4.TabIndex = 2
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(821, 1)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        Me.btGravar.Visible = False
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(7, 35)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(60, 23)
        Label2.TabIndex = 0
        Label2.Text = "Faltas De "
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 5)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(60, 23)
        Label1.TabIndex = 0
        Label1.Text = "Docentes"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(156, 35)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(32, 23)
        Label8.TabIndex = 0
        Label8.Text = "Até"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(649, 8)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(153, 23)
        Label3.TabIndex = 0
        Label3.Text = "Classificação das Faltas"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Sunday
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.Gray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(69, 37)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(85, 21)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'cmbDocente
        '
        Me.cmbDocente.BackColor = System.Drawing.Color.White
        Me.cmbDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbDocente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocente.DropDownWidth = 370
        Me.cmbDocente.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDocente.Location = New System.Drawing.Point(62, 7)
        Me.cmbDocente.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.cmbDocente.MaxDropDownItems = 14
        Me.cmbDocente.Name = "cmbDocente"
        Me.cmbDocente.Size = New System.Drawing.Size(363, 21)
        Me.cmbDocente.TabIndex = 0
        '
        'btProcurar
        '
        Me.btProcurar.BackColor = System.Drawing.Color.White
        Me.btProcurar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btProcurar.Location = New System.Drawing.Point(277, 35)
        Me.btProcurar.Name = "btProcurar"
        Me.btProcurar.Size = New System.Drawing.Size(23, 23)
        Me.btProcurar.TabIndex = 1
        Me.btProcurar.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btProcurar, "Procurar Faltas")
        '
        'dtpDataFimFalta
        '
        Me.dtpDataFimFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataFimFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataFimFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Sunday
        Me.dtpDataFimFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataFimFalta.ForeColor = System.Drawing.Color.Gray
        Me.dtpDataFimFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpDataFimFalta.Location = New System.Drawing.Point(188, 37)
        Me.dtpDataFimFalta.Name = "dtpDataFimFalta"
        Me.dtpDataFimFalta.Size = New System.Drawing.Size(84, 21)
        Me.dtpDataFimFalta.TabIndex = 0
        '
        'DGListaFaltasDocente
        '
        Me.DGListaFaltasDocente.AllowDrag = False
        Me.DGListaFaltasDocente.AllowUserToAddRows = False
        Me.DGListaFaltasDocente.AllowUserToDeleteRows = False
        Me.DGListaFaltasDocente.AllowUserToResizeColumns = False
        Me.DGListaFaltasDocente.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFaltasDocente.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltasDocente.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltasDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFaltasDocente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFaltasDocente.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFaltasDocente.ColumnHeadersHeight = 26
        Me.DGListaFaltasDocente.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtDocente, Me.dgtFalta, Me.dgtDataFalta, Me.dgtDiaDaSemana, Me.dgtTempos, Me.dgtJSPR, Me.dgtJCPR, Me.dgtInjust, Me.dgtJSC})
        Me.DGListaFaltasDocente.ItemsPerPage = 30
        Me.DGListaFaltasDocente.Location = New System.Drawing.Point(0, 31)
        Me.DGListaFaltasDocente.Name = "DGListaFaltasDocente"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFaltasDocente.RowHeadersVisible = False
        Me.DGListaFaltasDocente.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltasDocente.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFaltasDocente.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltasDocente.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaFaltasDocente.Size = New System.Drawing.Size(824, 283)
        Me.DGListaFaltasDocente.TabIndex = 0
        Me.DGListaFaltasDocente.UseInternalPaging = False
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
        Me.dgtProcesso.Width = 60
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDocente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocente.HeaderText = "Docente"
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDocente.Width = 220
        '
        'dgtFalta
        '
        Me.dgtFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtFalta.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFalta.HeaderText = "Falta"
        Me.dgtFalta.MinimumWidth = 60
        Me.dgtFalta.Name = "dgtFalta"
        Me.dgtFalta.ReadOnly = True
        Me.dgtFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtFalta.Width = 248
        '
        'dgtDataFalta
        '
        Me.dgtDataFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFalta.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDataFalta.HeaderText = "Data"
        Me.dgtDataFalta.Name = "dgtDataFalta"
        Me.dgtDataFalta.ReadOnly = True
        Me.dgtDataFalta.Width = 70
        '
        'dgtDiaDaSemana
        '
        Me.dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaDaSemana.HeaderText = "D"
        Me.dgtDiaDaSemana.MinimumWidth = 25
        Me.dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        Me.dgtDiaDaSemana.ReadOnly = True
        Me.dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaDaSemana.Width = 25
        '
        'dgtTempos
        '
        Me.dgtTempos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTempos.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtTempos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTempos.HeaderText = "T"
        Me.dgtTempos.MinimumWidth = 20
        Me.dgtTempos.Name = "dgtTempos"
        Me.dgtTempos.ReadOnly = True
        Me.dgtTempos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTempos.Width = 22
        '
        'dgtJSPR
        '
        Me.dgtJSPR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtJSPR.HeaderText = "JSPR"
        Me.dgtJSPR.Name = "dgtJSPR"
        Me.dgtJSPR.ToolTipText = "Falta Justificada Sem Perda de Retribuição"
        Me.dgtJSPR.Width = 40
        '
        'dgtJCPR
        '
        Me.dgtJCPR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtJCPR.HeaderText = "JCPR"
        Me.dgtJCPR.Name = "dgtJCPR"
        Me.dgtJCPR.ToolTipText = "Falta Justificada Com Perda de Retribuição"
        Me.dgtJCPR.Width = 40
        '
        'dgtInjust
        '
        Me.dgtInjust.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtInjust.HeaderText = "I"
        Me.dgtInjust.Name = "dgtInjust"
        Me.dgtInjust.ToolTipText = "Falta Injustificada"
        Me.dgtInjust.Width = 40
        '
        'dgtJSC
        '
        Me.dgtJSC.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtJSC.HeaderText = "JSC"
        Me.dgtJSC.Name = "dgtJSC"
        Me.dgtJSC.ToolTipText = "Falta Justificada ao Serviço Colégio"
        Me.dgtJSC.Width = 40
        '
        'pnlFaltas
        '
        Me.pnlFaltas.Controls.Add(Label1)
        Me.pnlFaltas.Controls.Add(Label3)
        Me.pnlFaltas.Controls.Add(Me.cmbDocente)
        Me.pnlFaltas.Controls.Add(Me.DGListaFaltasDocente)
        Me.pnlFaltas.Location = New System.Drawing.Point(8, 63)
        Me.pnlFaltas.Name = "pnlFaltas"
        Me.pnlFaltas.Size = New System.Drawing.Size(827, 316)
        Me.pnlFaltas.TabIndex = 3
        Me.pnlFaltas.Visible = False
        '
        'JFaltasProgramaExterno
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pnlFaltas)
        Me.Controls.Add(Me.btProcurar)
        Me.Controls.Add(Me.dtpDataFimFalta)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.dtpDataInicioFalta)
        Me.Controls.Add(Panel4)
        Me.Controls.Add(Panel3)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(844, 413)
        Panel1.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        Panel4.ResumeLayout(False)
        CType(Me.DGListaFaltasDocente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFaltas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents cmbDocente As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lbTitulo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dtpDataFimFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents btProcurar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGListaFaltasDocente As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTempos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtJSPR As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtJCPR As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtInjust As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtJSC As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents pnlFaltas As Gizmox.WebGUI.Forms.Panel
End Class
