<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRecalculaTempoServFerias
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
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbVinculo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.cmbDocente = New Gizmox.WebGUI.Forms.ComboBox()
        Me.chkRegistoJaCalculados = New Gizmox.WebGUI.Forms.CheckBox()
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
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGTempoServico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(301, 4)
        Label3.Name = "Label1"
        Label3.Size = New System.Drawing.Size(221, 23)
        Label3.TabIndex = 0
        Label3.Text = "FÉRIAS ATUAIS"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(569, 4)
        Label4.Name = "Label3"
        Label4.Size = New System.Drawing.Size(221, 23)
        Label4.TabIndex = 0
        Label4.Text = "FÉRIAS RECALCULADAS"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 377)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(170, 23)
        Label2.TabIndex = 0
        Label2.Text = "(*) registos já recalculados"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btnGravar.Visible = False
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
        'cmbVinculo
        '
        Me.cmbVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbVinculo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbVinculo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbVinculo.DropDownWidth = 200
        Me.cmbVinculo.Location = New System.Drawing.Point(5, 4)
        Me.cmbVinculo.MaxDropDownItems = 12
        Me.cmbVinculo.Name = "cmbVinculo"
        Me.cmbVinculo.Size = New System.Drawing.Size(184, 21)
        Me.cmbVinculo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbVinculo, "Vínculo")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(792, 3)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(26, 25)
        Me.btRecalcular.TabIndex = 0
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular Valores")
        '
        'cmbDocente
        '
        Me.cmbDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbDocente.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbDocente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocente.Location = New System.Drawing.Point(192, 4)
        Me.cmbDocente.MaxDropDownItems = 12
        Me.cmbDocente.Name = "cmbDocente"
        Me.cmbDocente.Size = New System.Drawing.Size(108, 21)
        Me.cmbDocente.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbDocente, "Tipo")
        '
        'chkRegistoJaCalculados
        '
        Me.chkRegistoJaCalculados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegistoJaCalculados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkRegistoJaCalculados.Location = New System.Drawing.Point(182, 381)
        Me.chkRegistoJaCalculados.Name = "chkRegistoJaCalculados"
        Me.chkRegistoJaCalculados.Size = New System.Drawing.Size(223, 18)
        Me.chkRegistoJaCalculados.TabIndex = 3
        Me.chkRegistoJaCalculados.Text = "Mostrar registos já recalculados"
        Me.ToolTip1.SetToolTip(Me.chkRegistoJaCalculados, "Mostrar registos já recalculados")
        '
        'DGTempoServico
        '
        Me.DGTempoServico.AllowDrag = False
        Me.DGTempoServico.AllowUserToAddRows = False
        Me.DGTempoServico.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTempoServico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGTempoServico.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGTempoServico.BackgroundColor = System.Drawing.Color.White
        Me.DGTempoServico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGTempoServico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGTempoServico.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTempoServico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGTempoServico.ColumnHeadersHeight = 30
        Me.DGTempoServico.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtTipo, Me.dgtConcedidasAtual, Me.dgtAcumuladasAtual, Me.dgtGozadasAtual, Me.dgtFaltasAtual, Me.dgtchkProcessar, Me.dgtConcedidasRecalc, Me.dgtAcumuladaRecalc, Me.dgtGozadasRecalc, Me.dgtFaltasRecalc})
        Me.DGTempoServico.DisableNavigation = True
        Me.DGTempoServico.ItemsPerPage = 17
        Me.DGTempoServico.Location = New System.Drawing.Point(3, 26)
        Me.DGTempoServico.MultiSelect = False
        Me.DGTempoServico.Name = "DGTempoServico"
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTempoServico.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGTempoServico.RowHeadersVisible = False
        Me.DGTempoServico.RowHeadersWidth = 50
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGTempoServico.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGTempoServico.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTempoServico.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTempoServico.Size = New System.Drawing.Size(812, 351)
        Me.DGTempoServico.TabIndex = 0
        Me.DGTempoServico.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle10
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
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtTipo.HeaderText = "T"
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.ToolTipText = "Tipo Docente ou N/ Docente"
        Me.dgtTipo.Width = 25
        '
        'dgtConcedidasAtual
        '
        Me.dgtConcedidasAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        Me.dgtConcedidasAtual.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtConcedidasAtual.HeaderText = "Conced."
        Me.dgtConcedidasAtual.Name = "dgtConcedidasAtual"
        Me.dgtConcedidasAtual.ReadOnly = True
        Me.dgtConcedidasAtual.Width = 55
        '
        'dgtAcumuladasAtual
        '
        Me.dgtAcumuladasAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtAcumuladasAtual.DefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.NullValue = Nothing
        Me.dgtGozadasAtual.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtGozadasAtual.HeaderText = "Gozadas"
        Me.dgtGozadasAtual.Name = "dgtGozadasAtual"
        Me.dgtGozadasAtual.ReadOnly = True
        Me.dgtGozadasAtual.Width = 55
        '
        'dgtFaltasAtual
        '
        Me.dgtFaltasAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFaltasAtual.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtFaltasAtual.HeaderText = "Faltas"
        Me.dgtFaltasAtual.Name = "dgtFaltasAtual"
        Me.dgtFaltasAtual.ReadOnly = True
        Me.dgtFaltasAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFaltasAtual.Width = 55
        '
        'dgtchkProcessar
        '
        Me.dgtchkProcessar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkProcessar.HeaderText = "Recalc."
        Me.dgtchkProcessar.Name = "dgtchkProcessar"
        Me.dgtchkProcessar.ToolTipText = "Recalcular"
        Me.dgtchkProcessar.Width = 50
        '
        'dgtConcedidasRecalc
        '
        Me.dgtConcedidasRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtConcedidasRecalc.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtConcedidasRecalc.HeaderText = "Conced."
        Me.dgtConcedidasRecalc.Name = "dgtConcedidasRecalc"
        Me.dgtConcedidasRecalc.ReadOnly = True
        Me.dgtConcedidasRecalc.Width = 55
        '
        'dgtAcumuladaRecalc
        '
        Me.dgtAcumuladaRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAcumuladaRecalc.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtAcumuladaRecalc.HeaderText = "Acumul."
        Me.dgtAcumuladaRecalc.Name = "dgtAcumuladaRecalc"
        Me.dgtAcumuladaRecalc.ReadOnly = True
        Me.dgtAcumuladaRecalc.Width = 55
        '
        'dgtGozadasRecalc
        '
        Me.dgtGozadasRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtGozadasRecalc.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtGozadasRecalc.HeaderText = "Gozadas"
        Me.dgtGozadasRecalc.Name = "dgtGozadasRecalc"
        Me.dgtGozadasRecalc.ReadOnly = True
        Me.dgtGozadasRecalc.Width = 55
        '
        'dgtFaltasRecalc
        '
        Me.dgtFaltasRecalc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFaltasRecalc.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtFaltasRecalc.HeaderText = "Faltas"
        Me.dgtFaltasRecalc.Name = "dgtFaltasRecalc"
        Me.dgtFaltasRecalc.ReadOnly = True
        Me.dgtFaltasRecalc.Width = 55
        '
        'JRecalculaTempoServFerias
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdExcel)
        Me.Controls.Add(Me.chkRegistoJaCalculados)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.cmbDocente)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.btRecalcular)
        Me.Controls.Add(Me.cmbVinculo)
        Me.Controls.Add(Me.chkTodos)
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
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents CmdExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbVinculo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtConcedidasAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtGozadasAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtConcedidasRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAcumuladaRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtGozadasRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFaltasRecalc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbDocente As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkRegistoJaCalculados As Gizmox.WebGUI.Forms.CheckBox
End Class
