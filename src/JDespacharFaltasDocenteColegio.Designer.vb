<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDespacharFaltasDocenteColegio
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.lblTitulo = New Gizmox.WebGUI.Forms.Label
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.dtpDataFaltaComunicacao = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.chkT1Comunicacao = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT2Comunicacao = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT3Comunicacao = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT4Comunicacao = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT5Comunicacao = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT6Comunicacao = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT7Comunicacao = New Gizmox.WebGUI.Forms.CheckBox
        Me.FlowLayoutPanel3 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.ckbEntregouPlanoAulas = New Gizmox.WebGUI.Forms.CheckBox
        Me.FlowLayoutPanel4 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtDescricaoMotivoComunicacao = New Gizmox.WebGUI.Forms.TextBox
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox
        Me.DGAnexos = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtDescricaoAnexo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNomeAnexo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtJustificacao = New Gizmox.WebGUI.Forms.TextBox
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox
        Me.txtClassificacao = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNumeroTemposRegisto = New Gizmox.WebGUI.Forms.TextBox
        Me.chkLetiva = New Gizmox.WebGUI.Forms.CheckBox
        Me.cmbTipoFalta = New Gizmox.WebGUI.Forms.ComboBox
        Me.PAMedico = New Gizmox.WebGUI.Forms.Panel
        Me.txtCedulaMedica = New Gizmox.WebGUI.Forms.TextBox
        Me.txtConvencao = New Gizmox.WebGUI.Forms.TextBox
        Me.cmbConvencao = New Gizmox.WebGUI.Forms.ComboBox
        Me.txtNumeroDiasRegisto = New Gizmox.WebGUI.Forms.TextBox
        Me.dtpDataFaltaRegisto = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox
        Me.TableLayoutPanel4 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Me.FlowLayoutPanel10 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.rdbDeferido = New Gizmox.WebGUI.Forms.RadioButton
        Me.rdbIndeferido = New Gizmox.WebGUI.Forms.RadioButton
        Me.rdbRectificar = New Gizmox.WebGUI.Forms.RadioButton
        Me.FlowLayoutPanel11 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtObservacoesDespacho = New Gizmox.WebGUI.Forms.TextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCodigoCS = New Gizmox.WebGUI.Forms.TextBox
        Me.txtDescricaoCS = New Gizmox.WebGUI.Forms.TextBox
        Panel2 = New Gizmox.WebGUI.Forms.Panel
        Panel1 = New Gizmox.WebGUI.Forms.Panel
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Label8 = New Gizmox.WebGUI.Forms.Label
        Label9 = New Gizmox.WebGUI.Forms.Label
        Label10 = New Gizmox.WebGUI.Forms.Label
        Label11 = New Gizmox.WebGUI.Forms.Label
        Label12 = New Gizmox.WebGUI.Forms.Label
        Label5 = New Gizmox.WebGUI.Forms.Label
        Label7 = New Gizmox.WebGUI.Forms.Label
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Label16 = New Gizmox.WebGUI.Forms.Label
        Label17 = New Gizmox.WebGUI.Forms.Label
        Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGAnexos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.PAMedico.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        Me.FlowLayoutPanel11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel2.CustomTemplate = "PanelPopUp"
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 608)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(441, 26)
        Panel2.TabIndex = 2
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(418, 1)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel1.Controls.Add(Me.CmdGravar)
        Panel1.Controls.Add(Me.lblTitulo)
        Panel1.CustomTemplate = "PanelPopUp"
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(441, 26)
        Panel1.TabIndex = 1
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(10, 2)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(306, 21)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "DESPACHAR FALTA"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(100, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data da falta"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(144, 23)
        Label2.TabIndex = 0
        Label2.Text = "Motivo / Observações:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(128, 39)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(31, 23)
        Label8.TabIndex = 1
        Label8.Text = "Dias"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(191, 40)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(54, 23)
        Label9.TabIndex = 1
        Label9.Text = "Tempos"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(8, 63)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(10, 23)
        Label10.TabIndex = 0
        Label10.Text = "F"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(3, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(100, 23)
        Label11.TabIndex = 0
        Label11.Text = "Observações:"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(6, 39)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(36, 23)
        Label12.TabIndex = 0
        Label12.Text = "Data"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(6, 21)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(94, 23)
        Label5.TabIndex = 0
        Label5.Text = "Cédula Médica"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(6, -2)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(76, 23)
        Label7.TabIndex = 0
        Label7.Text = "Convenção"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label16
        '
        Label16.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(7, 22)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(81, 23)
        Label16.TabIndex = 0
        Label16.Text = "Classificação"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(21, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(399, 184)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Comunicação  "
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 347.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDescricaoMotivoComunicacao, 0, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(391, 163)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel1.Controls.Add(Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpDataFaltaComunicacao)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(391, 29)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'dtpDataFaltaComunicacao
        '
        Me.dtpDataFaltaComunicacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataFaltaComunicacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataFaltaComunicacao.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDataFaltaComunicacao.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataFaltaComunicacao.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDataFaltaComunicacao.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataFaltaComunicacao.Location = New System.Drawing.Point(109, 3)
        Me.dtpDataFaltaComunicacao.Name = "dtpDataFaltaComunicacao"
        Me.dtpDataFaltaComunicacao.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataFaltaComunicacao.TabIndex = 0
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT1Comunicacao)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT2Comunicacao)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT3Comunicacao)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT4Comunicacao)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT5Comunicacao)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT6Comunicacao)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT7Comunicacao)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 32)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(391, 27)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'chkT1Comunicacao
        '
        Me.chkT1Comunicacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT1Comunicacao.Enabled = False
        Me.chkT1Comunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT1Comunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT1Comunicacao.Location = New System.Drawing.Point(3, 3)
        Me.chkT1Comunicacao.Margin = New Gizmox.WebGUI.Forms.Padding(1, 2, 0, 0)
        Me.chkT1Comunicacao.Name = "chkT1Comunicacao"
        Me.chkT1Comunicacao.Size = New System.Drawing.Size(49, 24)
        Me.chkT1Comunicacao.TabIndex = 0
        Me.chkT1Comunicacao.Text = "1ºT"
        '
        'chkT2Comunicacao
        '
        Me.chkT2Comunicacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT2Comunicacao.Enabled = False
        Me.chkT2Comunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT2Comunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT2Comunicacao.Location = New System.Drawing.Point(58, 3)
        Me.chkT2Comunicacao.Margin = New Gizmox.WebGUI.Forms.Padding(1, 2, 0, 0)
        Me.chkT2Comunicacao.Name = "chkT2Comunicacao"
        Me.chkT2Comunicacao.Size = New System.Drawing.Size(49, 24)
        Me.chkT2Comunicacao.TabIndex = 0
        Me.chkT2Comunicacao.Text = "2ºT"
        '
        'chkT3Comunicacao
        '
        Me.chkT3Comunicacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT3Comunicacao.Enabled = False
        Me.chkT3Comunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT3Comunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT3Comunicacao.Location = New System.Drawing.Point(113, 3)
        Me.chkT3Comunicacao.Margin = New Gizmox.WebGUI.Forms.Padding(1, 2, 0, 0)
        Me.chkT3Comunicacao.Name = "chkT3Comunicacao"
        Me.chkT3Comunicacao.Size = New System.Drawing.Size(49, 24)
        Me.chkT3Comunicacao.TabIndex = 0
        Me.chkT3Comunicacao.Text = "3ºT"
        '
        'chkT4Comunicacao
        '
        Me.chkT4Comunicacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT4Comunicacao.Enabled = False
        Me.chkT4Comunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT4Comunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT4Comunicacao.Location = New System.Drawing.Point(168, 3)
        Me.chkT4Comunicacao.Margin = New Gizmox.WebGUI.Forms.Padding(1, 2, 0, 0)
        Me.chkT4Comunicacao.Name = "chkT4Comunicacao"
        Me.chkT4Comunicacao.Size = New System.Drawing.Size(49, 24)
        Me.chkT4Comunicacao.TabIndex = 0
        Me.chkT4Comunicacao.Text = "4ºT"
        '
        'chkT5Comunicacao
        '
        Me.chkT5Comunicacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT5Comunicacao.Enabled = False
        Me.chkT5Comunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT5Comunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT5Comunicacao.Location = New System.Drawing.Point(223, 3)
        Me.chkT5Comunicacao.Margin = New Gizmox.WebGUI.Forms.Padding(1, 2, 0, 0)
        Me.chkT5Comunicacao.Name = "chkT5Comunicacao"
        Me.chkT5Comunicacao.Size = New System.Drawing.Size(49, 24)
        Me.chkT5Comunicacao.TabIndex = 0
        Me.chkT5Comunicacao.Text = "5ºT"
        '
        'chkT6Comunicacao
        '
        Me.chkT6Comunicacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT6Comunicacao.Enabled = False
        Me.chkT6Comunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT6Comunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT6Comunicacao.Location = New System.Drawing.Point(278, 3)
        Me.chkT6Comunicacao.Margin = New Gizmox.WebGUI.Forms.Padding(1, 2, 0, 0)
        Me.chkT6Comunicacao.Name = "chkT6Comunicacao"
        Me.chkT6Comunicacao.Size = New System.Drawing.Size(49, 24)
        Me.chkT6Comunicacao.TabIndex = 0
        Me.chkT6Comunicacao.Text = "6ºT"
        '
        'chkT7Comunicacao
        '
        Me.chkT7Comunicacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT7Comunicacao.Enabled = False
        Me.chkT7Comunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT7Comunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT7Comunicacao.Location = New System.Drawing.Point(3, 33)
        Me.chkT7Comunicacao.Margin = New Gizmox.WebGUI.Forms.Padding(1, 2, 0, 0)
        Me.chkT7Comunicacao.Name = "chkT7Comunicacao"
        Me.chkT7Comunicacao.Size = New System.Drawing.Size(46, 24)
        Me.chkT7Comunicacao.TabIndex = 0
        Me.chkT7Comunicacao.Text = "7ºT"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel3.Controls.Add(Me.ckbEntregouPlanoAulas)
        Me.FlowLayoutPanel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(0, 56)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(391, 30)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'ckbEntregouPlanoAulas
        '
        Me.ckbEntregouPlanoAulas.Enabled = False
        Me.ckbEntregouPlanoAulas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEntregouPlanoAulas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbEntregouPlanoAulas.Location = New System.Drawing.Point(3, 3)
        Me.ckbEntregouPlanoAulas.Margin = New Gizmox.WebGUI.Forms.Padding(0, 4, 0, 0)
        Me.ckbEntregouPlanoAulas.Name = "ckbEntregouPlanoAulas"
        Me.ckbEntregouPlanoAulas.Size = New System.Drawing.Size(391, 24)
        Me.ckbEntregouPlanoAulas.TabIndex = 0
        Me.ckbEntregouPlanoAulas.Text = "Entregou plano de aulas"
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel4.Controls.Add(Label2)
        Me.FlowLayoutPanel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(0, 86)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(391, 24)
        Me.FlowLayoutPanel4.TabIndex = 0
        Me.FlowLayoutPanel4.WrapContents = False
        '
        'txtDescricaoMotivoComunicacao
        '
        Me.txtDescricaoMotivoComunicacao.AllowDrag = False
        Me.txtDescricaoMotivoComunicacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoMotivoComunicacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoMotivoComunicacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoMotivoComunicacao.Location = New System.Drawing.Point(3, 113)
        Me.txtDescricaoMotivoComunicacao.Multiline = True
        Me.txtDescricaoMotivoComunicacao.Name = "txtDescricaoMotivoComunicacao"
        Me.txtDescricaoMotivoComunicacao.ReadOnly = True
        Me.txtDescricaoMotivoComunicacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricaoMotivoComunicacao.Size = New System.Drawing.Size(385, 46)
        Me.txtDescricaoMotivoComunicacao.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGAnexos)
        Me.GroupBox2.Controls.Add(Me.txtJustificacao)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(21, 368)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(399, 125)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Justificação  "
        '
        'DGAnexos
        '
        Me.DGAnexos.AllowDrag = False
        Me.DGAnexos.AllowUserToAddRows = False
        Me.DGAnexos.AllowUserToDeleteRows = False
        Me.DGAnexos.AllowUserToOrderColumns = True
        Me.DGAnexos.AllowUserToResizeColumns = False
        Me.DGAnexos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAnexos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAnexos.BackgroundColor = System.Drawing.Color.White
        Me.DGAnexos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAnexos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAnexos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAnexos.ColumnHeadersHeight = 20
        Me.DGAnexos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDescricaoAnexo, Me.dgtNomeAnexo, DataGridViewTextBoxColumn1})
        Me.DGAnexos.Location = New System.Drawing.Point(10, 58)
        Me.DGAnexos.Name = "DGAnexos"
        Me.DGAnexos.ReadOnly = True
        Me.DGAnexos.RowHeadersVisible = False
        Me.DGAnexos.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAnexos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAnexos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAnexos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAnexos.Size = New System.Drawing.Size(377, 64)
        Me.DGAnexos.TabIndex = 0
        Me.DGAnexos.UseInternalPaging = False
        '
        'dgtDescricaoAnexo
        '
        Me.dgtDescricaoAnexo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescricaoAnexo.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDescricaoAnexo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescricaoAnexo.HeaderText = "Descrição Anexo"
        Me.dgtDescricaoAnexo.Name = "dgtDescricaoAnexo"
        Me.dgtDescricaoAnexo.ReadOnly = True
        Me.dgtDescricaoAnexo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescricaoAnexo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDescricaoAnexo.Width = 200
        '
        'dgtNomeAnexo
        '
        Me.dgtNomeAnexo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNomeAnexo.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNomeAnexo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeAnexo.HeaderText = "Nome Anexo"
        Me.dgtNomeAnexo.Name = "dgtNomeAnexo"
        Me.dgtNomeAnexo.ReadOnly = True
        Me.dgtNomeAnexo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeAnexo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtNomeAnexo.Width = 150
        '
        'txtJustificacao
        '
        Me.txtJustificacao.AllowDrag = False
        Me.txtJustificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtJustificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtJustificacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtJustificacao.Location = New System.Drawing.Point(10, 17)
        Me.txtJustificacao.Multiline = True
        Me.txtJustificacao.Name = "txtJustificacao"
        Me.txtJustificacao.ReadOnly = True
        Me.txtJustificacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtJustificacao.Size = New System.Drawing.Size(378, 40)
        Me.txtJustificacao.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtClassificacao)
        Me.GroupBox3.Controls.Add(Label16)
        Me.GroupBox3.Controls.Add(Me.txtNumeroTemposRegisto)
        Me.GroupBox3.Controls.Add(Me.chkLetiva)
        Me.GroupBox3.Controls.Add(Me.cmbTipoFalta)
        Me.GroupBox3.Controls.Add(Me.PAMedico)
        Me.GroupBox3.Controls.Add(Label10)
        Me.GroupBox3.Controls.Add(Label9)
        Me.GroupBox3.Controls.Add(Label8)
        Me.GroupBox3.Controls.Add(Me.txtNumeroDiasRegisto)
        Me.GroupBox3.Controls.Add(Label12)
        Me.GroupBox3.Controls.Add(Me.dtpDataFaltaRegisto)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(21, 208)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(399, 158)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Registo  "
        '
        'txtClassificacao
        '
        Me.txtClassificacao.AllowDrag = False
        Me.txtClassificacao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtClassificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtClassificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtClassificacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtClassificacao.Location = New System.Drawing.Point(91, 24)
        Me.txtClassificacao.MaxLength = 6
        Me.txtClassificacao.Name = "txtClassificacao"
        Me.txtClassificacao.Size = New System.Drawing.Size(302, 20)
        Me.txtClassificacao.TabIndex = 0
        '
        'txtNumeroTemposRegisto
        '
        Me.txtNumeroTemposRegisto.AllowDrag = False
        Me.txtNumeroTemposRegisto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroTemposRegisto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroTemposRegisto.Enabled = False
        Me.txtNumeroTemposRegisto.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroTemposRegisto.Location = New System.Drawing.Point(244, 40)
        Me.txtNumeroTemposRegisto.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroTemposRegisto.Name = "txtNumeroTemposRegisto"
        Me.txtNumeroTemposRegisto.Size = New System.Drawing.Size(20, 20)
        Me.txtNumeroTemposRegisto.TabIndex = 0
        Me.txtNumeroTemposRegisto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'chkLetiva
        '
        Me.chkLetiva.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLetiva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLetiva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkLetiva.Location = New System.Drawing.Point(287, 39)
        Me.chkLetiva.Name = "chkLetiva"
        Me.chkLetiva.Size = New System.Drawing.Size(99, 24)
        Me.chkLetiva.TabIndex = 0
        Me.chkLetiva.Text = "Comp. Letiva"
        Me.ToolTip1.SetToolTip(Me.chkLetiva, "Falta Componente Letiva")
        Me.chkLetiva.Visible = False
        '
        'cmbTipoFalta
        '
        Me.cmbTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFalta.ForeColor = System.Drawing.Color.Gray
        Me.cmbTipoFalta.Location = New System.Drawing.Point(24, 66)
        Me.cmbTipoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.cmbTipoFalta.Name = "cmbTipoFalta"
        Me.cmbTipoFalta.Size = New System.Drawing.Size(369, 21)
        Me.cmbTipoFalta.TabIndex = 0
        '
        'PAMedico
        '
        Me.PAMedico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.PAMedico.Controls.Add(Me.txtDescricaoCS)
        Me.PAMedico.Controls.Add(Me.txtCodigoCS)
        Me.PAMedico.Controls.Add(Label17)
        Me.PAMedico.Controls.Add(Me.txtCedulaMedica)
        Me.PAMedico.Controls.Add(Label5)
        Me.PAMedico.Controls.Add(Me.txtConvencao)
        Me.PAMedico.Controls.Add(Me.cmbConvencao)
        Me.PAMedico.Controls.Add(Label7)
        Me.PAMedico.Location = New System.Drawing.Point(8, 90)
        Me.PAMedico.Name = "PAMedico"
        Me.PAMedico.Size = New System.Drawing.Size(386, 65)
        Me.PAMedico.TabIndex = 4
        Me.PAMedico.Visible = False
        '
        'txtCedulaMedica
        '
        Me.txtCedulaMedica.AllowDrag = False
        Me.txtCedulaMedica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCedulaMedica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCedulaMedica.ForeColor = System.Drawing.Color.DimGray
        Me.txtCedulaMedica.Location = New System.Drawing.Point(98, 22)
        Me.txtCedulaMedica.MaxLength = 6
        Me.txtCedulaMedica.Name = "txtCedulaMedica"
        Me.txtCedulaMedica.Size = New System.Drawing.Size(97, 20)
        Me.txtCedulaMedica.TabIndex = 0
        Me.txtCedulaMedica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtConvencao
        '
        Me.txtConvencao.AllowDrag = False
        Me.txtConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtConvencao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.txtConvencao.Location = New System.Drawing.Point(202, 0)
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
        Me.cmbConvencao.Location = New System.Drawing.Point(98, 0)
        Me.cmbConvencao.Name = "cmbConvencao"
        Me.cmbConvencao.Size = New System.Drawing.Size(97, 21)
        Me.cmbConvencao.TabIndex = 0
        '
        'txtNumeroDiasRegisto
        '
        Me.txtNumeroDiasRegisto.AllowDrag = False
        Me.txtNumeroDiasRegisto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDiasRegisto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDiasRegisto.Enabled = False
        Me.txtNumeroDiasRegisto.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDiasRegisto.Location = New System.Drawing.Point(159, 40)
        Me.txtNumeroDiasRegisto.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroDiasRegisto.Name = "txtNumeroDiasRegisto"
        Me.txtNumeroDiasRegisto.Size = New System.Drawing.Size(25, 20)
        Me.txtNumeroDiasRegisto.TabIndex = 0
        Me.txtNumeroDiasRegisto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'dtpDataFaltaRegisto
        '
        Me.dtpDataFaltaRegisto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataFaltaRegisto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataFaltaRegisto.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDataFaltaRegisto.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataFaltaRegisto.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDataFaltaRegisto.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataFaltaRegisto.Location = New System.Drawing.Point(44, 41)
        Me.dtpDataFaltaRegisto.Name = "dtpDataFaltaRegisto"
        Me.dtpDataFaltaRegisto.Size = New System.Drawing.Size(83, 21)
        Me.dtpDataFaltaRegisto.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(21, 495)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(399, 107)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Despacho"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 347.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel10, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel11, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtObservacoesDespacho, 0, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(9, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(384, 88)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel10.Controls.Add(Me.rdbDeferido)
        Me.FlowLayoutPanel10.Controls.Add(Me.rdbIndeferido)
        Me.FlowLayoutPanel10.Controls.Add(Me.rdbRectificar)
        Me.FlowLayoutPanel10.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(384, 24)
        Me.FlowLayoutPanel10.TabIndex = 0
        Me.FlowLayoutPanel10.WrapContents = False
        '
        'rdbDeferido
        '
        Me.rdbDeferido.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rdbDeferido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDeferido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbDeferido.Location = New System.Drawing.Point(3, 3)
        Me.rdbDeferido.Margin = New Gizmox.WebGUI.Forms.Padding(0, 6, 0, 0)
        Me.rdbDeferido.Name = "rdbDeferido"
        Me.rdbDeferido.Size = New System.Drawing.Size(81, 24)
        Me.rdbDeferido.TabIndex = 0
        Me.rdbDeferido.Text = "Deferido"
        '
        'rdbIndeferido
        '
        Me.rdbIndeferido.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rdbIndeferido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbIndeferido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbIndeferido.Location = New System.Drawing.Point(90, 3)
        Me.rdbIndeferido.Margin = New Gizmox.WebGUI.Forms.Padding(25, 6, 0, 0)
        Me.rdbIndeferido.Name = "rdbIndeferido"
        Me.rdbIndeferido.Size = New System.Drawing.Size(86, 24)
        Me.rdbIndeferido.TabIndex = 0
        Me.rdbIndeferido.Text = "Indeferido"
        '
        'rdbRectificar
        '
        Me.rdbRectificar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rdbRectificar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbRectificar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbRectificar.Location = New System.Drawing.Point(182, 3)
        Me.rdbRectificar.Margin = New Gizmox.WebGUI.Forms.Padding(25, 6, 0, 0)
        Me.rdbRectificar.Name = "rdbRectificar"
        Me.rdbRectificar.Size = New System.Drawing.Size(83, 24)
        Me.rdbRectificar.TabIndex = 0
        Me.rdbRectificar.Text = "Rectificar"
        Me.rdbRectificar.Visible = False
        '
        'FlowLayoutPanel11
        '
        Me.FlowLayoutPanel11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel11.Controls.Add(Label11)
        Me.FlowLayoutPanel11.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(3, 27)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(384, 24)
        Me.FlowLayoutPanel11.TabIndex = 0
        Me.FlowLayoutPanel11.WrapContents = False
        '
        'txtObservacoesDespacho
        '
        Me.txtObservacoesDespacho.AllowDrag = False
        Me.txtObservacoesDespacho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtObservacoesDespacho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoesDespacho.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoesDespacho.Location = New System.Drawing.Point(3, 51)
        Me.txtObservacoesDespacho.Multiline = True
        Me.txtObservacoesDespacho.Name = "txtObservacoesDespacho"
        Me.txtObservacoesDespacho.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoesDespacho.Size = New System.Drawing.Size(378, 34)
        Me.txtObservacoesDespacho.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.ComboBox1)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.TextBox2)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(21, 211)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(399, 143)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " Registo  "
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox1.Location = New System.Drawing.Point(244, 17)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(20, 21)
        Me.TextBox1.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(287, 16)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Comp. Letiva"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ComboBox1.ForeColor = System.Drawing.Color.Gray
        Me.ComboBox1.Location = New System.Drawing.Point(24, 43)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(366, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "F"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(191, 17)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 23)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Tempos"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(128, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Dias"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TextBox2.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox2.Location = New System.Drawing.Point(159, 17)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(25, 21)
        Me.TextBox2.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(6, 18)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Data"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.BackColor = System.Drawing.Color.White
        Me.DateTimePicker1.CustomFormat = "dd-MM-yyyy"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DateTimePicker1.ForeColor = System.Drawing.Color.DimGray
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(44, 18)
        Me.DateTimePicker1.Margin = New System.Windows.Forms.Padding(0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(83, 21)
        Me.DateTimePicker1.TabIndex = 0
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TextBox3.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox3.Location = New System.Drawing.Point(98, 23)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(97, 21)
        Me.TextBox3.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(6, 22)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 23)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Cédula Médica"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TextBox4.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox4.Location = New System.Drawing.Point(202, 0)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(79, 21)
        Me.TextBox4.TabIndex = 0
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ComboBox2.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox2.Location = New System.Drawing.Point(98, 0)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(97, 21)
        Me.ComboBox2.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(6, -2)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 23)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Convenção"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(7, 43)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(78, 23)
        Label17.TabIndex = 0
        Label17.Text = "C. Saúde"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoCS
        '
        Me.txtCodigoCS.AllowDrag = False
        Me.txtCodigoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoCS.Location = New System.Drawing.Point(98, 44)
        Me.txtCodigoCS.MaxLength = 10
        Me.txtCodigoCS.Name = "txtCodigoCS"
        Me.txtCodigoCS.Size = New System.Drawing.Size(57, 20)
        Me.txtCodigoCS.TabIndex = 0
        Me.txtCodigoCS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoCS, "Código do Centro de Saúde")
        '
        'txtDescricaoCS
        '
        Me.txtDescricaoCS.AllowDrag = False
        Me.txtDescricaoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoCS.Location = New System.Drawing.Point(161, 44)
        Me.txtDescricaoCS.MaxLength = 100
        Me.txtDescricaoCS.Name = "txtDescricaoCS"
        Me.txtDescricaoCS.Size = New System.Drawing.Size(221, 20)
        Me.txtDescricaoCS.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDescricaoCS, "Designação do Centro de Saúde")
        '
        'JDespacharFaltasDocenteColegio
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(Panel2)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(441, 634)
        Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGAnexos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.PAMedico.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents ckbEntregouPlanoAulas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtDescricaoMotivoComunicacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtJustificacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtNumeroDiasRegisto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroTemposRegisto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents TableLayoutPanel4 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel10 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel11 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtObservacoesDespacho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents rdbDeferido As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rdbIndeferido As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rdbRectificar As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkT7Comunicacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT6Comunicacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT5Comunicacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT4Comunicacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT3Comunicacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT2Comunicacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT1Comunicacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dtpDataFaltaComunicacao As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents dtpDataFaltaRegisto As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents PAMedico As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtCedulaMedica As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtConvencao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbConvencao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents chkLetiva As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGAnexos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDescricaoAnexo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeAnexo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTitulo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtClassificacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDescricaoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoCS As Gizmox.WebGUI.Forms.TextBox
End Class
