<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JClassificacaoFaltaDocente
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
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.lbTitulo = New Gizmox.WebGUI.Forms.Label
        Me.btGravar = New Gizmox.WebGUI.Forms.Button
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNumeroTempos = New Gizmox.WebGUI.Forms.TextBox
        Me.txtCodigoFalta = New Gizmox.WebGUI.Forms.TextBox
        Me.cmbTipoFalta = New Gizmox.WebGUI.Forms.ComboBox
        Me.PAMedico = New Gizmox.WebGUI.Forms.Panel
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox
        Me.txtDescricaoCS = New Gizmox.WebGUI.Forms.TextBox
        Me.txtCodigoCS = New Gizmox.WebGUI.Forms.TextBox
        Me.txtCedulaMedica = New Gizmox.WebGUI.Forms.TextBox
        Me.txtConvencao = New Gizmox.WebGUI.Forms.TextBox
        Me.cmbConvencao = New Gizmox.WebGUI.Forms.ComboBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.cmbClassificacaoFalta = New Gizmox.WebGUI.Forms.ComboBox
        Me.DGDisciplinas = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtDisciplina = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtHorario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtDescricaoMotivo = New Gizmox.WebGUI.Forms.TextBox
        Me.txtDespacho = New Gizmox.WebGUI.Forms.TextBox
        Me.lblDescricaoDespacho = New Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim Panel4 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Panel1 = New Gizmox.WebGUI.Forms.Panel
        Label4 = New Gizmox.WebGUI.Forms.Label
        Panel2 = New Gizmox.WebGUI.Forms.Panel
        Panel3 = New Gizmox.WebGUI.Forms.Panel
        Panel4 = New Gizmox.WebGUI.Forms.Panel
        Label2 = New Gizmox.WebGUI.Forms.Label
        Label3 = New Gizmox.WebGUI.Forms.Label
        Label5 = New Gizmox.WebGUI.Forms.Label
        Label6 = New Gizmox.WebGUI.Forms.Label
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label7 = New Gizmox.WebGUI.Forms.Label
        Label8 = New Gizmox.WebGUI.Forms.Label
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Label9 = New Gizmox.WebGUI.Forms.Label
        Panel1.SuspendLayout()
        Panel3.SuspendLayout()
        Panel4.SuspendLayout()
        Me.PAMedico.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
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
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel3.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel3.Controls.Add(Me.lbTitulo)
        Panel3.CustomTemplate = "PanelPopUp"
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel3.Location = New System.Drawing.Point(0, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(515, 26)
        Panel3.TabIndex = 1
        '
        'lbTitulo
        '
        Me.lbTitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitulo.ForeColor = System.Drawing.Color.White
        Me.lbTitulo.Location = New System.Drawing.Point(10, 2)
        Me.lbTitulo.Name = "lbTitulo"
        Me.lbTitulo.Size = New System.Drawing.Size(341, 21)
        Me.lbTitulo.TabIndex = 0
        Me.lbTitulo.Text = "CLASSIFICAR FALTA"
        Me.lbTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel4.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel4.Controls.Add(Me.btGravar)
        Panel4.CustomTemplate = "PanelPopUp"
        Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel4.Location = New System.Drawing.Point(0, 488)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(515, 26)
        Panel4.TabIndex = 2
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(492, 1)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(27, 39)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(91, 23)
        Label2.TabIndex = 0
        Label2.Text = "Data da Falta"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(222, 40)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(31, 23)
        Label3.TabIndex = 1
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(303, 40)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(54, 23)
        Label5.TabIndex = 1
        Label5.Text = "Tempos"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(32, 265)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(10, 23)
        Label6.TabIndex = 0
        Label6.Text = "F"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(263, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(94, 23)
        Label1.TabIndex = 0
        Label1.Text = "Cédula Médica"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(5, 2)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(76, 23)
        Label7.TabIndex = 0
        Label7.Text = "Convenção"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(34, 229)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(114, 23)
        Label8.TabIndex = 0
        Label8.Text = "Classificação Falta"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 10
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(34, 159)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(132, 23)
        Label9.TabIndex = 0
        Label9.Text = "Motivo / Observações"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Sunday
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.Enabled = False
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.Gray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(118, 41)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(88, 21)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDias.Enabled = False
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(258, 40)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroDias.MaxLength = 3
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(35, 20)
        Me.txtNumeroDias.TabIndex = 0
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumeroTempos
        '
        Me.txtNumeroTempos.AllowDrag = False
        Me.txtNumeroTempos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroTempos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroTempos.Enabled = False
        Me.txtNumeroTempos.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroTempos.Location = New System.Drawing.Point(362, 40)
        Me.txtNumeroTempos.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroTempos.MaxLength = 1
        Me.txtNumeroTempos.Name = "txtNumeroTempos"
        Me.txtNumeroTempos.Size = New System.Drawing.Size(35, 20)
        Me.txtNumeroTempos.TabIndex = 0
        Me.txtNumeroTempos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCodigoFalta
        '
        Me.txtCodigoFalta.AllowDrag = False
        Me.txtCodigoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCodigoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoFalta.Location = New System.Drawing.Point(44, 265)
        Me.txtCodigoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtCodigoFalta.Name = "txtCodigoFalta"
        Me.txtCodigoFalta.Size = New System.Drawing.Size(31, 21)
        Me.txtCodigoFalta.TabIndex = 0
        Me.txtCodigoFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbTipoFalta
        '
        Me.cmbTipoFalta.BackColor = System.Drawing.Color.White
        Me.cmbTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTipoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFalta.DropDownWidth = 370
        Me.cmbTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoFalta.Location = New System.Drawing.Point(78, 265)
        Me.cmbTipoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.cmbTipoFalta.MaxDropDownItems = 14
        Me.cmbTipoFalta.Name = "cmbTipoFalta"
        Me.cmbTipoFalta.Size = New System.Drawing.Size(389, 21)
        Me.cmbTipoFalta.TabIndex = 0
        '
        'PAMedico
        '
        Me.PAMedico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.PAMedico.Controls.Add(Me.GroupBox1)
        Me.PAMedico.Controls.Add(Me.txtCedulaMedica)
        Me.PAMedico.Controls.Add(Label1)
        Me.PAMedico.Controls.Add(Me.txtConvencao)
        Me.PAMedico.Controls.Add(Me.cmbConvencao)
        Me.PAMedico.Controls.Add(Label7)
        Me.PAMedico.Location = New System.Drawing.Point(37, 296)
        Me.PAMedico.Name = "PAMedico"
        Me.PAMedico.Size = New System.Drawing.Size(430, 89)
        Me.PAMedico.TabIndex = 4
        Me.PAMedico.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCS)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCS)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 55)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Centro de Saúde (Código / Designação)"
        '
        'txtDescricaoCS
        '
        Me.txtDescricaoCS.AllowDrag = False
        Me.txtDescricaoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDescricaoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoCS.Location = New System.Drawing.Point(69, 23)
        Me.txtDescricaoCS.MaxLength = 100
        Me.txtDescricaoCS.Name = "txtDescricaoCS"
        Me.txtDescricaoCS.Size = New System.Drawing.Size(343, 20)
        Me.txtDescricaoCS.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDescricaoCS, "Designação do Centro de Saúde")
        '
        'txtCodigoCS
        '
        Me.txtCodigoCS.AllowDrag = False
        Me.txtCodigoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCodigoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoCS.Location = New System.Drawing.Point(6, 23)
        Me.txtCodigoCS.MaxLength = 10
        Me.txtCodigoCS.Name = "txtCodigoCS"
        Me.txtCodigoCS.Size = New System.Drawing.Size(57, 20)
        Me.txtCodigoCS.TabIndex = 0
        Me.txtCodigoCS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoCS, "Código do Centro de Saúde")
        '
        'txtCedulaMedica
        '
        Me.txtCedulaMedica.AllowDrag = False
        Me.txtCedulaMedica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCedulaMedica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCedulaMedica.ForeColor = System.Drawing.Color.DimGray
        Me.txtCedulaMedica.Location = New System.Drawing.Point(355, 1)
        Me.txtCedulaMedica.MaxLength = 6
        Me.txtCedulaMedica.Name = "txtCedulaMedica"
        Me.txtCedulaMedica.Size = New System.Drawing.Size(71, 20)
        Me.txtCedulaMedica.TabIndex = 0
        Me.txtCedulaMedica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtConvencao
        '
        Me.txtConvencao.AllowDrag = False
        Me.txtConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtConvencao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.txtConvencao.Location = New System.Drawing.Point(181, 2)
        Me.txtConvencao.MaxLength = 6
        Me.txtConvencao.Name = "txtConvencao"
        Me.txtConvencao.Size = New System.Drawing.Size(79, 21)
        Me.txtConvencao.TabIndex = 0
        Me.txtConvencao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbConvencao
        '
        Me.cmbConvencao.BackColor = System.Drawing.Color.White
        Me.cmbConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbConvencao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConvencao.Location = New System.Drawing.Point(81, 2)
        Me.cmbConvencao.Name = "cmbConvencao"
        Me.cmbConvencao.Size = New System.Drawing.Size(97, 21)
        Me.cmbConvencao.TabIndex = 0
        '
        'cmbClassificacaoFalta
        '
        Me.cmbClassificacaoFalta.BackColor = System.Drawing.Color.White
        Me.cmbClassificacaoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbClassificacaoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbClassificacaoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.cmbClassificacaoFalta.Location = New System.Drawing.Point(148, 230)
        Me.cmbClassificacaoFalta.Name = "cmbClassificacaoFalta"
        Me.cmbClassificacaoFalta.Size = New System.Drawing.Size(319, 21)
        Me.cmbClassificacaoFalta.TabIndex = 0
        '
        'DGDisciplinas
        '
        Me.DGDisciplinas.AllowDrag = False
        Me.DGDisciplinas.AllowUserToAddRows = False
        Me.DGDisciplinas.AllowUserToDeleteRows = False
        Me.DGDisciplinas.AllowUserToOrderColumns = True
        Me.DGDisciplinas.AllowUserToResizeColumns = False
        Me.DGDisciplinas.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGDisciplinas.BackgroundColor = System.Drawing.Color.White
        Me.DGDisciplinas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGDisciplinas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDisciplinas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGDisciplinas.ColumnHeadersHeight = 26
        Me.DGDisciplinas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDisciplina, Me.dgtAno, Me.dgtTurma, Me.dgtHorario, DataGridViewTextBoxColumn1})
        Me.DGDisciplinas.Location = New System.Drawing.Point(7, 72)
        Me.DGDisciplinas.Name = "DGDisciplinas"
        Me.DGDisciplinas.ReadOnly = True
        Me.DGDisciplinas.RowHeadersVisible = False
        Me.DGDisciplinas.RowHeadersWidth = 50
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDisciplinas.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.DGDisciplinas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDisciplinas.Size = New System.Drawing.Size(497, 77)
        Me.DGDisciplinas.TabIndex = 0
        Me.DGDisciplinas.UseInternalPaging = False
        '
        'dgtDisciplina
        '
        Me.dgtDisciplina.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDisciplina.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtDisciplina.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDisciplina.HeaderText = "Disciplina"
        Me.dgtDisciplina.Name = "dgtDisciplina"
        Me.dgtDisciplina.ReadOnly = True
        Me.dgtDisciplina.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDisciplina.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDisciplina.Width = 200
        '
        'dgtAno
        '
        Me.dgtAno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAno.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtAno.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAno.HeaderText = "Ano"
        Me.dgtAno.Name = "dgtAno"
        Me.dgtAno.ReadOnly = True
        Me.dgtAno.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAno.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAno.Width = 70
        '
        'dgtTurma
        '
        Me.dgtTurma.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTurma.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTurma.HeaderText = "Turma"
        Me.dgtTurma.Name = "dgtTurma"
        Me.dgtTurma.ReadOnly = True
        Me.dgtTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTurma.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgtHorario
        '
        Me.dgtHorario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorario.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtHorario.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorario.HeaderText = "Horário"
        Me.dgtHorario.Name = "dgtHorario"
        Me.dgtHorario.ReadOnly = True
        Me.dgtHorario.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHorario.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'txtDescricaoMotivo
        '
        Me.txtDescricaoMotivo.AllowDrag = False
        Me.txtDescricaoMotivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoMotivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDescricaoMotivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoMotivo.Location = New System.Drawing.Point(169, 162)
        Me.txtDescricaoMotivo.Multiline = True
        Me.txtDescricaoMotivo.Name = "txtDescricaoMotivo"
        Me.txtDescricaoMotivo.ReadOnly = True
        Me.txtDescricaoMotivo.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricaoMotivo.Size = New System.Drawing.Size(298, 55)
        Me.txtDescricaoMotivo.TabIndex = 0
        '
        'txtDespacho
        '
        Me.txtDespacho.AllowDrag = False
        Me.txtDespacho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDespacho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDespacho.ForeColor = System.Drawing.Color.DimGray
        Me.txtDespacho.Location = New System.Drawing.Point(37, 419)
        Me.txtDespacho.Multiline = True
        Me.txtDespacho.Name = "txtDespacho"
        Me.txtDespacho.ReadOnly = True
        Me.txtDespacho.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDespacho.Size = New System.Drawing.Size(430, 55)
        Me.txtDespacho.TabIndex = 0
        Me.txtDespacho.Visible = False
        '
        'lblDescricaoDespacho
        '
        Me.lblDescricaoDespacho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoDespacho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescricaoDespacho.Location = New System.Drawing.Point(34, 393)
        Me.lblDescricaoDespacho.Name = "lblDescricaoDespacho"
        Me.lblDescricaoDespacho.Size = New System.Drawing.Size(172, 23)
        Me.lblDescricaoDespacho.TabIndex = 0
        Me.lblDescricaoDespacho.Text = "Descrição do Despacho :"
        Me.lblDescricaoDespacho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDescricaoDespacho.Visible = False
        '
        'JClassificacaoFaltaDocente
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Controls.Add(Me.lblDescricaoDespacho)
        Me.Controls.Add(Me.txtDespacho)
        Me.Controls.Add(Me.txtDescricaoMotivo)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.DGDisciplinas)
        Me.Controls.Add(Me.cmbClassificacaoFalta)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtCodigoFalta)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.cmbTipoFalta)
        Me.Controls.Add(Me.txtNumeroDias)
        Me.Controls.Add(Me.PAMedico)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.dtpDataInicioFalta)
        Me.Controls.Add(Me.txtNumeroTempos)
        Me.Controls.Add(Panel4)
        Me.Controls.Add(Panel3)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(515, 514)
        Panel1.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        Panel4.ResumeLayout(False)
        Me.PAMedico.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGDisciplinas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtNumeroDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroTempos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lbTitulo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PAMedico As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtCedulaMedica As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtConvencao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbConvencao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cmbClassificacaoFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents DGDisciplinas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDisciplina As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDescricaoMotivo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDespacho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblDescricaoDespacho As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtDescricaoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoCS As Gizmox.WebGUI.Forms.TextBox
End Class
