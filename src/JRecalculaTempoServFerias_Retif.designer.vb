<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRecalculaTempoServFerias_Retif
	Inherits InovarMais.Core.Web.FormBase

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Winform Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Winform Designer
	'It can be modified using the Winform Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim label1 As Gizmox.WebGUI.Forms.Label
		Dim label3 As Gizmox.WebGUI.Forms.Label
		Dim label2 As Gizmox.WebGUI.Forms.Label
		Dim dataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
		Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
		Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
		Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
		Me.cmbVinculo = New Gizmox.WebGUI.Forms.ComboBox()
		Me.DGTempoServico = New Gizmox.WebGUI.Forms.DataGridView()
		Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtConcedidasAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtAcumuladasAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtGozadasAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtFaltasAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtchkProcessar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
		Me.dgtConcedidasRecalc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtAcumuladaRecalc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtGozadasRecalc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.dgtFaltasRecalc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
		Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
		label1 = New Gizmox.WebGUI.Forms.Label()
		label3 = New Gizmox.WebGUI.Forms.Label()
		label2 = New Gizmox.WebGUI.Forms.Label()
		CType(Me.DGTempoServico, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'label1
		'
		label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
		label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
		label1.Location = New System.Drawing.Point(301, 4)
		label1.Name = "Label1"
		label1.Size = New System.Drawing.Size(221, 23)
		label1.TabIndex = 0
		label1.Text = "FÉRIAS ATUAIS"
		label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label3
		'
		label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
		label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
		label3.Location = New System.Drawing.Point(569, 4)
		label3.Name = "Label3"
		label3.Size = New System.Drawing.Size(221, 23)
		label3.TabIndex = 0
		label3.Text = "FÉRIAS RECALCULADAS"
		label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label2
		'
		label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
		label2.Location = New System.Drawing.Point(3, 377)
		label2.Name = "Label2"
		label2.Size = New System.Drawing.Size(170, 23)
		label2.TabIndex = 0
		label2.Text = "(*) registos já recalculados"
		label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'CmdExcel
		'
		Me.CmdExcel.BackColor = System.Drawing.Color.White
		Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.CmdExcel.Location = New System.Drawing.Point(760, 381)
		Me.CmdExcel.Name = "CmdExcel"
		Me.CmdExcel.Size = New System.Drawing.Size(26, 25)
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
		Me.btnGravar.Location = New System.Drawing.Point(789, 381)
		Me.btnGravar.Name = "btnGravar"
		Me.btnGravar.Size = New System.Drawing.Size(26, 25)
		Me.btnGravar.TabIndex = 2
		Me.btnGravar.Text = "G"
		'
		'cmbVinculo
		'
		Me.cmbVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
		Me.cmbVinculo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
		Me.cmbVinculo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
		Me.cmbVinculo.DropDownWidth = 200
		Me.cmbVinculo.Location = New System.Drawing.Point(5, 4)
		Me.cmbVinculo.MaxDropDownItems = 12
		Me.cmbVinculo.Name = "cmbVinculo"
		Me.cmbVinculo.Size = New System.Drawing.Size(184, 25)
		Me.cmbVinculo.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cmbVinculo, "Vínculo")
		'
		'DGTempoServico
		'
		Me.DGTempoServico.AllowDrag = False
		Me.DGTempoServico.AllowUserToAddRows = False
		Me.DGTempoServico.AllowUserToDeleteRows = False
		dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
		dataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.DGTempoServico.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
		Me.DGTempoServico.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
		Me.DGTempoServico.BackgroundColor = System.Drawing.Color.White
		Me.DGTempoServico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
		Me.DGTempoServico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
		Me.DGTempoServico.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
		dataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
		dataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		dataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
		dataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		dataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
		Me.DGTempoServico.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
		Me.DGTempoServico.ColumnHeadersHeight = 30
		Me.DGTempoServico.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtTipo, Me.dgtConcedidasAtual, Me.dgtAcumuladasAtual, Me.dgtGozadasAtual, Me.dgtFaltasAtual, Me.dgtchkProcessar, Me.dgtConcedidasRecalc, Me.dgtAcumuladaRecalc, Me.dgtGozadasRecalc, Me.dgtFaltasRecalc})
		Me.DGTempoServico.DisableNavigation = True
		Me.DGTempoServico.ItemsPerPage = 17
		Me.DGTempoServico.Location = New System.Drawing.Point(3, 26)
		Me.DGTempoServico.MultiSelect = False
		Me.DGTempoServico.Name = "DGTempoServico"
		dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
		dataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
		dataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
		dataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
		dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		dataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
		Me.DGTempoServico.RowHeadersDefaultCellStyle = dataGridViewCellStyle3
		Me.DGTempoServico.RowHeadersVisible = False
		Me.DGTempoServico.RowHeadersWidth = 50
		dataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		dataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
		dataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
		dataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
		Me.DGTempoServico.RowsDefaultCellStyle = dataGridViewCellStyle4
		Me.DGTempoServico.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.DGTempoServico.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
		Me.DGTempoServico.Size = New System.Drawing.Size(812, 351)
		Me.DGTempoServico.TabIndex = 0
		Me.DGTempoServico.UseInternalPaging = False
		'
		'dgtProcesso
		'
		Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
		dataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.dgtProcesso.DefaultCellStyle = dataGridViewCellStyle5
		Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
		Me.dgtProcesso.HeaderText = "Proc."
		Me.dgtProcesso.Name = "dgtProcesso"
		Me.dgtProcesso.ReadOnly = True
		Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
		Me.dgtProcesso.ToolTipText = "Número de Processo"
		Me.dgtProcesso.Width = 50
		'
		'dgtNome
		'
		Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
		dataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
		dataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
		dataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.dgtNome.DefaultCellStyle = dataGridViewCellStyle6
		Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
		Me.dgtNome.HeaderText = "Nome"
		Me.dgtNome.Name = "dgtNome"
		Me.dgtNome.ReadOnly = True
		Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
		Me.dgtNome.Width = 225
		'
		'dgtTipo
		'
		Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.dgtTipo.DefaultCellStyle = dataGridViewCellStyle7
		Me.dgtTipo.HeaderText = "T"
		Me.dgtTipo.Name = "dgtTipo"
		Me.dgtTipo.ReadOnly = True
		Me.dgtTipo.ToolTipText = "Tipo Docente ou N/ Docente"
		Me.dgtTipo.Width = 25
		'
		'dgtConcedidasAtual
		'
		Me.dgtConcedidasAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle8.NullValue = Nothing
		Me.dgtConcedidasAtual.DefaultCellStyle = dataGridViewCellStyle8
		Me.dgtConcedidasAtual.HeaderText = "Conced."
		Me.dgtConcedidasAtual.Name = "dgtConcedidasAtual"
		Me.dgtConcedidasAtual.ReadOnly = True
		Me.dgtConcedidasAtual.Width = 55
		'
		'dgtAcumuladasAtual
		'
		Me.dgtAcumuladasAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle9.ForeColor = System.Drawing.Color.Gray
		dataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.dgtAcumuladasAtual.DefaultCellStyle = dataGridViewCellStyle9
		Me.dgtAcumuladasAtual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
		Me.dgtAcumuladasAtual.HeaderText = "Acumul."
		Me.dgtAcumuladasAtual.Name = "dgtAcumuladasAtual"
		Me.dgtAcumuladasAtual.ReadOnly = True
		Me.dgtAcumuladasAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
		Me.dgtAcumuladasAtual.Width = 55
		'
		'dgtGozadasAtual
		'
		Me.dgtGozadasAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		dataGridViewCellStyle10.NullValue = Nothing
		Me.dgtGozadasAtual.DefaultCellStyle = dataGridViewCellStyle10
		Me.dgtGozadasAtual.HeaderText = "Gozadas"
		Me.dgtGozadasAtual.Name = "dgtGozadasAtual"
		Me.dgtGozadasAtual.ReadOnly = True
		Me.dgtGozadasAtual.Width = 55
		'
		'dgtFaltasAtual
		'
		Me.dgtFaltasAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.dgtFaltasAtual.DefaultCellStyle = dataGridViewCellStyle11
		Me.dgtFaltasAtual.HeaderText = "Faltas"
		Me.dgtFaltasAtual.Name = "dgtFaltasAtual"
		Me.dgtFaltasAtual.ReadOnly = True
		Me.dgtFaltasAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
		Me.dgtFaltasAtual.Width = 55
		'
		'dgtchkProcessar
		'
		Me.dgtchkProcessar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle12.NullValue = False
		Me.dgtchkProcessar.DefaultCellStyle = dataGridViewCellStyle12
		Me.dgtchkProcessar.HeaderText = "Recalc."
		Me.dgtchkProcessar.Name = "dgtchkProcessar"
		Me.dgtchkProcessar.ToolTipText = "Recalcular"
		Me.dgtchkProcessar.Width = 50
		'
		'dgtConcedidasRecalc
		'
		Me.dgtConcedidasRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.dgtConcedidasRecalc.DefaultCellStyle = dataGridViewCellStyle13
		Me.dgtConcedidasRecalc.HeaderText = "Conced."
		Me.dgtConcedidasRecalc.Name = "dgtConcedidasRecalc"
		Me.dgtConcedidasRecalc.ReadOnly = True
		Me.dgtConcedidasRecalc.Width = 55
		'
		'dgtAcumuladaRecalc
		'
		Me.dgtAcumuladaRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.dgtAcumuladaRecalc.DefaultCellStyle = dataGridViewCellStyle14
		Me.dgtAcumuladaRecalc.HeaderText = "Acumul."
		Me.dgtAcumuladaRecalc.Name = "dgtAcumuladaRecalc"
		Me.dgtAcumuladaRecalc.ReadOnly = True
		Me.dgtAcumuladaRecalc.Width = 55
		'
		'dgtGozadasRecalc
		'
		Me.dgtGozadasRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.dgtGozadasRecalc.DefaultCellStyle = dataGridViewCellStyle15
		Me.dgtGozadasRecalc.HeaderText = "Gozadas"
		Me.dgtGozadasRecalc.Name = "dgtGozadasRecalc"
		Me.dgtGozadasRecalc.ReadOnly = True
		Me.dgtGozadasRecalc.Width = 55
		'
		'dgtFaltasRecalc
		'
		Me.dgtFaltasRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
		dataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
		Me.dgtFaltasRecalc.DefaultCellStyle = dataGridViewCellStyle16
		Me.dgtFaltasRecalc.HeaderText = "Faltas"
		Me.dgtFaltasRecalc.Name = "dgtFaltasRecalc"
		Me.dgtFaltasRecalc.ReadOnly = True
		Me.dgtFaltasRecalc.Width = 55
		'
		'chkTodos
		'
		Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.chkTodos.Location = New System.Drawing.Point(537, 8)
		Me.chkTodos.Name = "chkTodos"
		Me.chkTodos.Size = New System.Drawing.Size(16, 18)
		Me.chkTodos.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar todos os registos")
		'
		'JRecalculaTempoServFerias_Retif
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
		Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
		Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
		Me.Controls.Add(Me.chkTodos)
		Me.Controls.Add(Me.CmdExcel)
		Me.Controls.Add(Me.btnGravar)
		Me.Controls.Add(label2)
		Me.Controls.Add(label3)
		Me.Controls.Add(label1)
		Me.Controls.Add(Me.cmbVinculo)
		Me.Controls.Add(Me.DGTempoServico)
		Me.CustomTemplate = "PopUp"
		Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Size = New System.Drawing.Size(822, 412)
		Me.Text = "RECALCULAR FÉRIAS CONCEDIDAS"
		CType(Me.DGTempoServico, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
	Friend WithEvents DGTempoServico As Gizmox.WebGUI.Forms.DataGridView
	Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtAcumuladasAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtFaltasAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtchkProcessar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
	Friend WithEvents CmdExcel As Gizmox.WebGUI.Forms.Button
	Friend WithEvents cmbVinculo As Gizmox.WebGUI.Forms.ComboBox
	Friend WithEvents dgtConcedidasAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtGozadasAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtConcedidasRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtAcumuladaRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtGozadasRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtFaltasRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
End Class
