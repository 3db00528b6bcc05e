<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JComunicacaoDocenteComDiscip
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.chkT1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkT2 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkT3 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkT4 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkT5 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkT6 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkT7 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDescricaoMotivo = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btApagarRegisto = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoRegisto = New Gizmox.WebGUI.Forms.Button()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGDisciplinas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDisciplina = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHoraInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHoraFim = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ckbEntregouPlanoAulas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbDocentes = New Gizmox.WebGUI.Forms.ComboBox()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DGDisciplinas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel1.Controls.Add(Label4)
        Panel1.CustomTemplate = "PanelPopUp"
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(536, 26)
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
        Label4.Text = "COMUNICAR FALTA"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel2.Controls.Add(Me.CmdGravar)
        Panel2.CustomTemplate = "PanelPopUp"
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 366)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(536, 26)
        Panel2.TabIndex = 2
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(513, 1)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(13, 36)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(136, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data de início da falta"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(9, 302)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(139, 23)
        Label2.TabIndex = 0
        Label2.Text = "Motivo / Observações"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(445, 5)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(31, 18)
        Label3.TabIndex = 1
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 10
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(149, 36)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(95, 21)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'chkT1
        '
        Me.chkT1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT1.Location = New System.Drawing.Point(7, 2)
        Me.chkT1.Name = "chkT1"
        Me.chkT1.Size = New System.Drawing.Size(49, 24)
        Me.chkT1.TabIndex = 0
        Me.chkT1.Text = "1ºT"
        '
        'chkT2
        '
        Me.chkT2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT2.Location = New System.Drawing.Point(56, 2)
        Me.chkT2.Name = "chkT2"
        Me.chkT2.Size = New System.Drawing.Size(49, 24)
        Me.chkT2.TabIndex = 0
        Me.chkT2.Text = "2ºT"
        '
        'chkT3
        '
        Me.chkT3.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT3.Location = New System.Drawing.Point(105, 2)
        Me.chkT3.Name = "chkT3"
        Me.chkT3.Size = New System.Drawing.Size(49, 24)
        Me.chkT3.TabIndex = 0
        Me.chkT3.Text = "3ºT"
        '
        'chkT4
        '
        Me.chkT4.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT4.Location = New System.Drawing.Point(154, 2)
        Me.chkT4.Name = "chkT4"
        Me.chkT4.Size = New System.Drawing.Size(49, 24)
        Me.chkT4.TabIndex = 0
        Me.chkT4.Text = "4ºT"
        '
        'chkT5
        '
        Me.chkT5.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT5.Location = New System.Drawing.Point(203, 2)
        Me.chkT5.Name = "chkT5"
        Me.chkT5.Size = New System.Drawing.Size(49, 24)
        Me.chkT5.TabIndex = 0
        Me.chkT5.Text = "5ºT"
        '
        'chkT6
        '
        Me.chkT6.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT6.Location = New System.Drawing.Point(252, 2)
        Me.chkT6.Name = "chkT6"
        Me.chkT6.Size = New System.Drawing.Size(49, 24)
        Me.chkT6.TabIndex = 0
        Me.chkT6.Text = "6ºT"
        '
        'chkT7
        '
        Me.chkT7.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT7.Location = New System.Drawing.Point(301, 2)
        Me.chkT7.Name = "chkT7"
        Me.chkT7.Size = New System.Drawing.Size(46, 24)
        Me.chkT7.TabIndex = 0
        Me.chkT7.Text = "7ºT"
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(478, 5)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(36, 20)
        Me.txtNumeroDias.TabIndex = 0
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDescricaoMotivo
        '
        Me.txtDescricaoMotivo.AllowDrag = False
        Me.txtDescricaoMotivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoMotivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDescricaoMotivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoMotivo.Location = New System.Drawing.Point(149, 305)
        Me.txtDescricaoMotivo.Multiline = True
        Me.txtDescricaoMotivo.Name = "txtDescricaoMotivo"
        Me.txtDescricaoMotivo.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricaoMotivo.Size = New System.Drawing.Size(377, 52)
        Me.txtDescricaoMotivo.TabIndex = 0
        '
        'btApagarRegisto
        '
        Me.btApagarRegisto.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagarRegisto.BackColor = System.Drawing.Color.White
        Me.btApagarRegisto.CustomTemplate = "BtApagar_Style"
        Me.btApagarRegisto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarRegisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarRegisto.Location = New System.Drawing.Point(188, 105)
        Me.btApagarRegisto.Name = "btApagarRegisto"
        Me.btApagarRegisto.Size = New System.Drawing.Size(23, 25)
        Me.btApagarRegisto.TabIndex = 3
        Me.btApagarRegisto.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarRegisto, "Apagar Registo")
        '
        'btNovoRegisto
        '
        Me.btNovoRegisto.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovoRegisto.BackColor = System.Drawing.Color.White
        Me.btNovoRegisto.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoRegisto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoRegisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoRegisto.Location = New System.Drawing.Point(166, 105)
        Me.btNovoRegisto.Name = "btNovoRegisto"
        Me.btNovoRegisto.Size = New System.Drawing.Size(23, 25)
        Me.btNovoRegisto.TabIndex = 2
        Me.btNovoRegisto.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoRegisto, "Novo Registo")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(134, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 23)
        Me.Label5.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkT1)
        Me.Panel3.Controls.Add(Me.txtNumeroDias)
        Me.Panel3.Controls.Add(Me.chkT2)
        Me.Panel3.Controls.Add(Label3)
        Me.Panel3.Controls.Add(Me.chkT3)
        Me.Panel3.Controls.Add(Me.chkT7)
        Me.Panel3.Controls.Add(Me.chkT4)
        Me.Panel3.Controls.Add(Me.chkT6)
        Me.Panel3.Controls.Add(Me.chkT5)
        Me.Panel3.Location = New System.Drawing.Point(9, 65)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(517, 28)
        Me.Panel3.TabIndex = 4
        '
        'DGDisciplinas
        '
        Me.DGDisciplinas.AllowDrag = False
        Me.DGDisciplinas.AllowUserToAddRows = False
        Me.DGDisciplinas.AllowUserToDeleteRows = False
        Me.DGDisciplinas.AllowUserToOrderColumns = True
        Me.DGDisciplinas.AllowUserToResizeColumns = False
        Me.DGDisciplinas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDisciplinas.BackgroundColor = System.Drawing.Color.White
        Me.DGDisciplinas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGDisciplinas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = CType(Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDisciplinas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGDisciplinas.ColumnHeadersHeight = 30
        Me.DGDisciplinas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDisciplina, Me.dgtAno, Me.dgtTurma, Me.dgtHoraInicio, Me.dgtHoraFim, DataGridViewTextBoxColumn1})
        Me.DGDisciplinas.Location = New System.Drawing.Point(9, 101)
        Me.DGDisciplinas.Name = "DGDisciplinas"
        Me.DGDisciplinas.RowHeadersVisible = False
        Me.DGDisciplinas.RowHeadersWidth = 50
        DataGridViewCellStyle3 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDisciplinas.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGDisciplinas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDisciplinas.Size = New System.Drawing.Size(517, 158)
        Me.DGDisciplinas.TabIndex = 0
        Me.DGDisciplinas.UseInternalPaging = False
        '
        'dgtDisciplina
        '
        Me.dgtDisciplina.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4.Alignment = CType(Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDisciplina.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDisciplina.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDisciplina.HeaderText = "Disciplina"
        Me.dgtDisciplina.Name = "dgtDisciplina"
        Me.dgtDisciplina.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDisciplina.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDisciplina.Width = 200
        '
        'dgtAno
        '
        Me.dgtAno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5.Alignment = CType(Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAno.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtAno.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAno.HeaderText = "Ano"
        Me.dgtAno.Name = "dgtAno"
        Me.dgtAno.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAno.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAno.Width = 70
        '
        'dgtTurma
        '
        Me.dgtTurma.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6.Alignment = CType(Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTurma.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTurma.HeaderText = "Turma"
        Me.dgtTurma.Name = "dgtTurma"
        Me.dgtTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTurma.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgtHoraInicio
        '
        Me.dgtHoraInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7.Alignment = CType(Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHoraInicio.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtHoraInicio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHoraInicio.HeaderText = "Inicio (HH:MM)"
        Me.dgtHoraInicio.Name = "dgtHoraInicio"
        Me.dgtHoraInicio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHoraInicio.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtHoraInicio.Width = 65
        '
        'dgtHoraFim
        '
        Me.dgtHoraFim.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = CType(Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHoraFim.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtHoraFim.HeaderText = "Fim (HH:MM)"
        Me.dgtHoraFim.Name = "dgtHoraFim"
        Me.dgtHoraFim.Width = 65
        '
        'ckbEntregouPlanoAulas
        '
        Me.ckbEntregouPlanoAulas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEntregouPlanoAulas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbEntregouPlanoAulas.Location = New System.Drawing.Point(12, 267)
        Me.ckbEntregouPlanoAulas.Name = "ckbEntregouPlanoAulas"
        Me.ckbEntregouPlanoAulas.Size = New System.Drawing.Size(168, 24)
        Me.ckbEntregouPlanoAulas.TabIndex = 0
        Me.ckbEntregouPlanoAulas.Text = "Entregou plano de aulas"
        '
        'cmbDocentes
        '
        Me.cmbDocentes.BackColor = System.Drawing.Color.White
        Me.cmbDocentes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbDocentes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocentes.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDocentes.Location = New System.Drawing.Point(180, 268)
        Me.cmbDocentes.Name = "cmbDocentes"
        Me.cmbDocentes.Size = New System.Drawing.Size(343, 21)
        Me.cmbDocentes.TabIndex = 0
        Me.cmbDocentes.Visible = False
        '
        'JComunicacaoDocenteComDiscip
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.cmbDocentes)
        Me.Controls.Add(Me.ckbEntregouPlanoAulas)
        Me.Controls.Add(Me.btNovoRegisto)
        Me.Controls.Add(Me.btApagarRegisto)
        Me.Controls.Add(Me.DGDisciplinas)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.txtDescricaoMotivo)
        Me.Controls.Add(Me.dtpDataInicioFalta)
        Me.Controls.Add(Panel2)
        Me.Controls.Add(Panel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(536, 392)
        Panel1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.DGDisciplinas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtDescricaoMotivo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtNumeroDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkT1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT2 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT3 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT4 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT5 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT6 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT7 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGDisciplinas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDisciplina As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHoraInicio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHoraFim As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btApagarRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbEntregouPlanoAulas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbDocentes As Gizmox.WebGUI.Forms.ComboBox
End Class
