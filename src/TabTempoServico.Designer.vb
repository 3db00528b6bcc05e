Partial Public Class TabTempoServico
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    'NOTE: The following procedure is required by the Webforms Designer
    'It can be modified using the Webforms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Dim Label21 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Dim Label27 As Gizmox.WebGUI.Forms.Label
        Dim Label28 As Gizmox.WebGUI.Forms.Label
        Dim Label26 As Gizmox.WebGUI.Forms.Label
        Dim Label29 As Gizmox.WebGUI.Forms.Label
        Dim Label30 As Gizmox.WebGUI.Forms.Label
        Dim Label31 As Gizmox.WebGUI.Forms.Label
        Dim Label32 As Gizmox.WebGUI.Forms.Label
        Dim Label33 As Gizmox.WebGUI.Forms.Label
        Dim Label34 As Gizmox.WebGUI.Forms.Label
        Dim Label35 As Gizmox.WebGUI.Forms.Label
        Dim Label36 As Gizmox.WebGUI.Forms.Label
        Dim Label37 As Gizmox.WebGUI.Forms.Label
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
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lblConcurso = New Gizmox.WebGUI.Forms.Label()
        Me.CmdRemoverTempoServico = New Gizmox.WebGUI.Forms.Button()
        Me.Button21 = New Gizmox.WebGUI.Forms.Button()
        Me.CmdAdicionarTempoServico = New Gizmox.WebGUI.Forms.Button()
        Me.DGTempoServico = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAnoLectivoTempoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataTermo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDecorrido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAntiguidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAposentacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtProgressao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAntesProfissionalizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDepoisProfissionalizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtPK_PessoalTempoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TxtTempoTotalAntiguidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtTempoTotalAposentacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtTempoTotalProgressao = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtTempoTotalAntesProfissionalizacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtTempoTotalDepoisProfissionalizacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.gbPercurso = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtTotalConcurso = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGVinculos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtEscola = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVinculo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtGrupo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataDiarioRepublica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorarioCompleto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.gbFaltas = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.Button2 = New Gizmox.WebGUI.Forms.Button()
        Me.DGFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTipoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiasFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTemposFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiasDescontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.gbFerias = New Gizmox.WebGUI.Forms.GroupBox()
        Me.lblFeriasFaltas = New Gizmox.WebGUI.Forms.Label()
        Me.lblFeriasGozadas = New Gizmox.WebGUI.Forms.Label()
        Me.lblFeriasAcumuladas = New Gizmox.WebGUI.Forms.Label()
        Me.lblFeriasConcedidas = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btPortalIGEFE = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtTSProg4TIndice = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTSProg4TDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTSProg4TData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTSProg3TIndice = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTSProg3TDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTSProg3TData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTSProg2TIndice = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTSProg2TDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTSProg2TData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTSProg1TData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTSProg1TDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTSProg1TIndice = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtArt74 = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbTS_Beneficia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDataB18002577F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lbDataB18002577F = New Gizmox.WebGUI.Forms.Label()
        Me.Label24 = New Gizmox.WebGUI.Forms.Label()
        Me.CmbTS_Modulo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbTS_Formacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtTrans = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTS_DiasRemanescentes = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTS_ListaProgressao = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTS_Descongel = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtP1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtP2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTS_Calculo2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTS_Calculo1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ContextMenu1 = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.mnItemRegistoNormal = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnItemEntreDatas = New Gizmox.WebGUI.Forms.MenuItem()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Dim DataGridVwTempoServico_PERC_Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Label20 = New Gizmox.WebGUI.Forms.Label()
        Label21 = New Gizmox.WebGUI.Forms.Label()
        Label22 = New Gizmox.WebGUI.Forms.Label()
        Label23 = New Gizmox.WebGUI.Forms.Label()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        Label27 = New Gizmox.WebGUI.Forms.Label()
        Label28 = New Gizmox.WebGUI.Forms.Label()
        Label26 = New Gizmox.WebGUI.Forms.Label()
        Label29 = New Gizmox.WebGUI.Forms.Label()
        Label30 = New Gizmox.WebGUI.Forms.Label()
        Label31 = New Gizmox.WebGUI.Forms.Label()
        Label32 = New Gizmox.WebGUI.Forms.Label()
        Label33 = New Gizmox.WebGUI.Forms.Label()
        Label34 = New Gizmox.WebGUI.Forms.Label()
        Label35 = New Gizmox.WebGUI.Forms.Label()
        Label36 = New Gizmox.WebGUI.Forms.Label()
        Label37 = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel1.SuspendLayout()
        Me.CmdRemoverTempoServico.SuspendLayout()
        CType(Me.DGTempoServico,System.ComponentModel.ISupportInitialize).BeginInit
        Me.gbPercurso.SuspendLayout()
        CType(Me.DGVinculos,System.ComponentModel.ISupportInitialize).BeginInit
        Me.gbFaltas.SuspendLayout()
        Me.Button1.SuspendLayout()
        CType(Me.DGFaltas,System.ComponentModel.ISupportInitialize).BeginInit
        Me.gbFerias.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.lbDataB18002577F.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label1.Location = New System.Drawing.Point(9, 29)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(80, 23)
        Label1.TabIndex = 0
        Label1.Text = "Concedidas"
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label2.Location = New System.Drawing.Point(9, 59)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(80, 23)
        Label2.TabIndex = 0
        Label2.Text = "Acumuladas"
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label3.Location = New System.Drawing.Point(9, 89)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(80, 23)
        Label3.TabIndex = 0
        Label3.Text = "Gozadas"
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label4.Location = New System.Drawing.Point(9, 119)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(80, 23)
        Label4.TabIndex = 0
        Label4.Text = "Faltas"
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewTextBoxColumn4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        DataGridViewTextBoxColumn4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn4.HeaderText = " "
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.ReadOnly = true
        DataGridViewTextBoxColumn4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn4.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn4.Width = 15
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = true
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 19
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel1.Controls.Add(Label7)
        FlowLayoutPanel1.Controls.Add(Label5)
        FlowLayoutPanel1.Controls.Add(Label6)
        FlowLayoutPanel1.Controls.Add(Label8)
        FlowLayoutPanel1.Controls.Add(Label9)
        FlowLayoutPanel1.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.RightToLeft
        FlowLayoutPanel1.Location = New System.Drawing.Point(394, 22)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(15, 116)
        FlowLayoutPanel1.TabIndex = 2
        FlowLayoutPanel1.WrapContents = false
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label7.ForeColor = System.Drawing.Color.White
        Label7.Location = New System.Drawing.Point(3, 0)
        Label7.Margin = New Gizmox.WebGUI.Forms.Padding(0, 15, 0, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(15, 11)
        Label7.TabIndex = 0
        Label7.Text = "A"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label5.ForeColor = System.Drawing.Color.White
        Label5.Location = New System.Drawing.Point(3, 11)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(0, 10, 0, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(15, 11)
        Label5.TabIndex = 0
        Label5.Text = "D"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label6.ForeColor = System.Drawing.Color.White
        Label6.Location = New System.Drawing.Point(3, 22)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(15, 11)
        Label6.TabIndex = 0
        Label6.Text = "E"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label8.ForeColor = System.Drawing.Color.White
        Label8.Location = New System.Drawing.Point(3, 33)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(15, 11)
        Label8.TabIndex = 0
        Label8.Text = "S"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label9.ForeColor = System.Drawing.Color.White
        Label9.Location = New System.Drawing.Point(3, 44)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(15, 31)
        Label9.TabIndex = 0
        Label9.Text = "C " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " ."
        Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DataGridVwTempoServico_PERC_Label10
        '
        DataGridVwTempoServico_PERC_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridVwTempoServico_PERC_Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridVwTempoServico_PERC_Label10.ForeColor = System.Drawing.Color.White
        DataGridVwTempoServico_PERC_Label10.Location = New System.Drawing.Point(20, 17)
        DataGridVwTempoServico_PERC_Label10.Name = "Label10"
        DataGridVwTempoServico_PERC_Label10.Size = New System.Drawing.Size(119, 22)
        DataGridVwTempoServico_PERC_Label10.TabIndex = 3
        DataGridVwTempoServico_PERC_Label10.Text = "Concurso"
        DataGridVwTempoServico_PERC_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2
        '
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.ReadOnly = true
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2.Width = 15
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label18.Location = New System.Drawing.Point(5, 17)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(567, 18)
        Label18.TabIndex = 0
        Label18.Text = "Nº de dias de serviço durante o primeiro período de congelamento (30-08-2005 e 31-" &
    "12-2007)"
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label11.Location = New System.Drawing.Point(5, 40)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(567, 18)
        Label11.TabIndex = 0
        Label11.Text = "Nº de dias de serviço durante o segundo período de congelamento (01-01-2011 e 31-1" & _ 
    "2-2017)"
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label12.Location = New System.Drawing.Point(6, 97)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(557, 18)
        Label12.TabIndex = 0
        Label12.Text = "Número de dias sobrantes"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label13.Location = New System.Drawing.Point(6, 17)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(569, 18)
        Label13.TabIndex = 0
        Label13.Text = "Nº de dias recuperados ao abrigo do Decreto-Lei n.º 74/2023, de 25 de agosto (ace" & _ 
    "lerador recup.) "
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label14.Location = New System.Drawing.Point(6, 19)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(409, 18)
        Label14.TabIndex = 0
        Label14.Text = "Cálculo no nº de dias de tempo serviço no período de congelamento 1º"
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label15.Location = New System.Drawing.Point(450, 19)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(31, 18)
        Label15.TabIndex = 0
        Label15.Text = "e 2º"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label16.Location = New System.Drawing.Point(5, 40)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(569, 18)
        Label16.TabIndex = 0
        Label16.Text = "Beneficia de um ano (365 dias) nos termos do DL n.º 74/2023 ?"
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label17.Location = New System.Drawing.Point(3, 43)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(571, 18)
        Label17.TabIndex = 0
        Label17.Text = "Formação em cumprimento da Circular n.º B25012794H ?"
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label19.Location = New System.Drawing.Point(4, 18)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(591, 18)
        Label19.TabIndex = 0
        Label19.Text = "Cumpre o módulo de tempo de serviço até 31/08/2024 nos termos da alínea a) n.º2 d" & _ 
    "o art.º 37 ECD) ? "
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label20.Location = New System.Drawing.Point(6, 18)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(567, 18)
        Label20.TabIndex = 0
        Label20.Text = "Nº de dias remanescentes após a conclusão do processo de reposicionamento"
        '
        'Label21
        '
        Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label21.Location = New System.Drawing.Point(5, 68)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(569, 19)
        Label21.TabIndex = 0
        Label21.Text = "Nº de dias perdidos em lista na progressão para o 5º ou 7º escalão"
        '
        'Label22
        '
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label22.Location = New System.Drawing.Point(6, 43)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(577, 18)
        Label22.TabIndex = 0
        Label22.Text = "Nº de dias ainda não utilizados do anterior descongelamento (1º Faseamento)"
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label23.ForeColor = System.Drawing.Color.Orange
        Label23.Location = New System.Drawing.Point(521, 18)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(129, 18)
        Label23.TabIndex = 0
        Label23.Text = "(não será exportado)"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label25.Location = New System.Drawing.Point(4, 23)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(194, 18)
        Label25.TabIndex = 0
        Label25.Text = "Progressão 1ª Tranche: Data"
        '
        'Label27
        '
        Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label27.Location = New System.Drawing.Point(302, 23)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(48, 18)
        Label27.TabIndex = 0
        Label27.Text = "índice"
        '
        'Label28
        '
        Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label28.Location = New System.Drawing.Point(406, 24)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(168, 18)
        Label28.TabIndex = 0
        Label28.Text = "Número de dias sobrantes"
        '
        'Label26
        '
        Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label26.Location = New System.Drawing.Point(406, 51)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(168, 18)
        Label26.TabIndex = 0
        Label26.Text = "Número de dias sobrantes"
        '
        'Label29
        '
        Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label29.Location = New System.Drawing.Point(302, 50)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(48, 18)
        Label29.TabIndex = 0
        Label29.Text = "índice"
        '
        'Label30
        '
        Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label30.Location = New System.Drawing.Point(4, 50)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(194, 18)
        Label30.TabIndex = 0
        Label30.Text = "Progressão 2ª Tranche: Data"
        '
        'Label31
        '
        Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label31.Location = New System.Drawing.Point(406, 78)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(168, 18)
        Label31.TabIndex = 0
        Label31.Text = "Número de dias sobrantes"
        '
        'Label32
        '
        Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label32.Location = New System.Drawing.Point(302, 77)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(48, 18)
        Label32.TabIndex = 0
        Label32.Text = "índice"
        '
        'Label33
        '
        Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label33.Location = New System.Drawing.Point(4, 77)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(194, 18)
        Label33.TabIndex = 0
        Label33.Text = "Progressão 3ª Tranche: Data"
        '
        'Label34
        '
        Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label34.Location = New System.Drawing.Point(406, 105)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(168, 18)
        Label34.TabIndex = 0
        Label34.Text = "Número de dias sobrantes"
        '
        'Label35
        '
        Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label35.Location = New System.Drawing.Point(302, 104)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(48, 18)
        Label35.TabIndex = 0
        Label35.Text = "índice"
        '
        'Label36
        '
        Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label36.Location = New System.Drawing.Point(4, 104)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(194, 18)
        Label36.TabIndex = 0
        Label36.Text = "Progressão 4ª Tranche: Data"
        '
        'Label37
        '
        Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label37.ForeColor = System.Drawing.Color.Orange
        Label37.Location = New System.Drawing.Point(117, 900)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(150, 18)
        Label37.TabIndex = 0
        Label37.Text = "(não será exportado) "
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConcurso
        '
        Me.lblConcurso.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblConcurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblConcurso.ForeColor = System.Drawing.Color.White
        Me.lblConcurso.Location = New System.Drawing.Point(455, 11)
        Me.lblConcurso.Name = "lblConcurso"
        Me.lblConcurso.Size = New System.Drawing.Size(186, 22)
        Me.lblConcurso.TabIndex = 3
        Me.lblConcurso.Text = "Concurso"
        Me.lblConcurso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdRemoverTempoServico
        '
        Me.CmdRemoverTempoServico.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdRemoverTempoServico.BackColor = System.Drawing.Color.White
        Me.CmdRemoverTempoServico.Controls.Add(Me.Button21)
        Me.CmdRemoverTempoServico.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverTempoServico.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdRemoverTempoServico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdRemoverTempoServico.Location = New System.Drawing.Point(32, 201)
        Me.CmdRemoverTempoServico.Name = "CmdRemoverTempoServico"
        Me.CmdRemoverTempoServico.Size = New System.Drawing.Size(23, 25)
        Me.CmdRemoverTempoServico.TabIndex = 1
        Me.CmdRemoverTempoServico.Text = "x"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverTempoServico, "Apagar Percurso")
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.White
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Button21.Location = New System.Drawing.Point(-23, 0)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(23, 25)
        Me.Button21.TabIndex = 1
        Me.Button21.Text = "+"
        '
        'CmdAdicionarTempoServico
        '
        Me.CmdAdicionarTempoServico.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarTempoServico.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarTempoServico.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdAdicionarTempoServico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdAdicionarTempoServico.Location = New System.Drawing.Point(6, 201)
        Me.CmdAdicionarTempoServico.Name = "CmdAdicionarTempoServico"
        Me.CmdAdicionarTempoServico.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarTempoServico.TabIndex = 2
        Me.CmdAdicionarTempoServico.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarTempoServico, "Inserir novo Registo")
        '
        'DGTempoServico
        '
        Me.DGTempoServico.AllowDrag = false
        Me.DGTempoServico.AllowUserToAddRows = false
        Me.DGTempoServico.AllowUserToDeleteRows = false
        Me.DGTempoServico.AllowUserToResizeColumns = false
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTempoServico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGTempoServico.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGTempoServico.BackgroundColor = System.Drawing.Color.White
        Me.DGTempoServico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGTempoServico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGTempoServico.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTempoServico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGTempoServico.ColumnHeadersHeight = 26
        Me.DGTempoServico.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLectivoTempoServico, Me.dgtDataInicio, Me.dgtDataTermo, Me.dgtDecorrido, Me.dgtDescontar, Me.dgtAntiguidade, Me.dgtAposentacao, Me.dgtProgressao, Me.dgtTotal, Me.dgtAntesProfissionalizacao, Me.dgtDepoisProfissionalizacao, Me.txtPK_PessoalTempoServico, DataGridVwTempoServico_PERC_DataGridViewTextBoxColumn2})
        Me.DGTempoServico.ItemsPerPage = 30
        Me.DGTempoServico.Location = New System.Drawing.Point(6, 33)
        Me.DGTempoServico.Name = "DGTempoServico"
        Me.DGTempoServico.ReadOnly = true
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTempoServico.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGTempoServico.RowHeadersVisible = false
        Me.DGTempoServico.RowHeadersWidth = 50
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGTempoServico.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGTempoServico.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTempoServico.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTempoServico.Size = New System.Drawing.Size(635, 166)
        Me.DGTempoServico.TabIndex = 0
        Me.DGTempoServico.UseInternalPaging = false
        '
        'dgtAnoLectivoTempoServico
        '
        Me.dgtAnoLectivoTempoServico.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtAnoLectivoTempoServico.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtAnoLectivoTempoServico.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoLectivoTempoServico.HeaderText = "A.Lect."
        Me.dgtAnoLectivoTempoServico.MinimumWidth = 57
        Me.dgtAnoLectivoTempoServico.Name = "dgtAnoLectivoTempoServico"
        Me.dgtAnoLectivoTempoServico.ReadOnly = true
        Me.dgtAnoLectivoTempoServico.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoLectivoTempoServico.Width = 57
        '
        'dgtDataInicio
        '
        Me.dgtDataInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtDataInicio.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDataInicio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataInicio.HeaderText = "Início"
        Me.dgtDataInicio.MinimumWidth = 10
        Me.dgtDataInicio.Name = "dgtDataInicio"
        Me.dgtDataInicio.ReadOnly = true
        Me.dgtDataInicio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataInicio.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataInicio.Width = 65
        '
        'dgtDataTermo
        '
        Me.dgtDataTermo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataTermo.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtDataTermo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataTermo.HeaderText = "Termo"
        Me.dgtDataTermo.Name = "dgtDataTermo"
        Me.dgtDataTermo.ReadOnly = true
        Me.dgtDataTermo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataTermo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataTermo.Width = 65
        '
        'dgtDecorrido
        '
        Me.dgtDecorrido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDecorrido.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDecorrido.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDecorrido.HeaderText = "Dec."
        Me.dgtDecorrido.Name = "dgtDecorrido"
        Me.dgtDecorrido.ReadOnly = true
        Me.dgtDecorrido.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDecorrido.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDecorrido.Width = 37
        '
        'dgtDescontar
        '
        Me.dgtDescontar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescontar.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtDescontar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescontar.HeaderText = "Desc."
        Me.dgtDescontar.Name = "dgtDescontar"
        Me.dgtDescontar.ReadOnly = true
        Me.dgtDescontar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescontar.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDescontar.Width = 42
        '
        'dgtAntiguidade
        '
        Me.dgtAntiguidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAntiguidade.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtAntiguidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAntiguidade.HeaderText = "Antiguid."
        Me.dgtAntiguidade.MinimumWidth = 60
        Me.dgtAntiguidade.Name = "dgtAntiguidade"
        Me.dgtAntiguidade.ReadOnly = true
        Me.dgtAntiguidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAntiguidade.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAntiguidade.Width = 61
        '
        'dgtAposentacao
        '
        Me.dgtAposentacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAposentacao.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtAposentacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAposentacao.HeaderText = "Aposent."
        Me.dgtAposentacao.MinimumWidth = 60
        Me.dgtAposentacao.Name = "dgtAposentacao"
        Me.dgtAposentacao.ReadOnly = true
        Me.dgtAposentacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAposentacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAposentacao.Width = 61
        '
        'dgtProgressao
        '
        Me.dgtProgressao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProgressao.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtProgressao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProgressao.HeaderText = "Progres."
        Me.dgtProgressao.MinimumWidth = 60
        Me.dgtProgressao.Name = "dgtProgressao"
        Me.dgtProgressao.ReadOnly = true
        Me.dgtProgressao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProgressao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtProgressao.Width = 61
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtTotal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = true
        Me.dgtTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotal.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTotal.Width = 58
        '
        'dgtAntesProfissionalizacao
        '
        Me.dgtAntesProfissionalizacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAntesProfissionalizacao.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtAntesProfissionalizacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAntesProfissionalizacao.HeaderText = "A.Prof."
        Me.dgtAntesProfissionalizacao.MinimumWidth = 56
        Me.dgtAntesProfissionalizacao.Name = "dgtAntesProfissionalizacao"
        Me.dgtAntesProfissionalizacao.ReadOnly = true
        Me.dgtAntesProfissionalizacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAntesProfissionalizacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAntesProfissionalizacao.Width = 56
        '
        'dgtDepoisProfissionalizacao
        '
        Me.dgtDepoisProfissionalizacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDepoisProfissionalizacao.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtDepoisProfissionalizacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDepoisProfissionalizacao.HeaderText = "D. Prof."
        Me.dgtDepoisProfissionalizacao.MinimumWidth = 56
        Me.dgtDepoisProfissionalizacao.Name = "dgtDepoisProfissionalizacao"
        Me.dgtDepoisProfissionalizacao.ReadOnly = true
        Me.dgtDepoisProfissionalizacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDepoisProfissionalizacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDepoisProfissionalizacao.Width = 56
        '
        'txtPK_PessoalTempoServico
        '
        Me.txtPK_PessoalTempoServico.DefaultCellStyle = DataGridViewCellStyle21
        Me.txtPK_PessoalTempoServico.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.txtPK_PessoalTempoServico.Name = "txtPK_PessoalTempoServico"
        Me.txtPK_PessoalTempoServico.ReadOnly = true
        Me.txtPK_PessoalTempoServico.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.txtPK_PessoalTempoServico.Visible = false
        Me.txtPK_PessoalTempoServico.Width = 14
        '
        'TxtTempoTotalAntiguidade
        '
        Me.TxtTempoTotalAntiguidade.AllowDrag = false
        Me.TxtTempoTotalAntiguidade.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtTempoTotalAntiguidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.TxtTempoTotalAntiguidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTempoTotalAntiguidade.Enabled = false
        Me.TxtTempoTotalAntiguidade.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtTempoTotalAntiguidade.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTempoTotalAntiguidade.Location = New System.Drawing.Point(272, 198)
        Me.TxtTempoTotalAntiguidade.Name = "TxtTempoTotalAntiguidade"
        Me.TxtTempoTotalAntiguidade.ReadOnly = true
        Me.TxtTempoTotalAntiguidade.Size = New System.Drawing.Size(62, 20)
        Me.TxtTempoTotalAntiguidade.TabIndex = 0
        Me.TxtTempoTotalAntiguidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtTempoTotalAposentacao
        '
        Me.TxtTempoTotalAposentacao.AllowDrag = false
        Me.TxtTempoTotalAposentacao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtTempoTotalAposentacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.TxtTempoTotalAposentacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTempoTotalAposentacao.Enabled = false
        Me.TxtTempoTotalAposentacao.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtTempoTotalAposentacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTempoTotalAposentacao.Location = New System.Drawing.Point(332, 198)
        Me.TxtTempoTotalAposentacao.Name = "TxtTempoTotalAposentacao"
        Me.TxtTempoTotalAposentacao.ReadOnly = true
        Me.TxtTempoTotalAposentacao.Size = New System.Drawing.Size(63, 20)
        Me.TxtTempoTotalAposentacao.TabIndex = 0
        Me.TxtTempoTotalAposentacao.Text = "0"
        Me.TxtTempoTotalAposentacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtTempoTotalProgressao
        '
        Me.TxtTempoTotalProgressao.AllowDrag = false
        Me.TxtTempoTotalProgressao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtTempoTotalProgressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.TxtTempoTotalProgressao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTempoTotalProgressao.Enabled = false
        Me.TxtTempoTotalProgressao.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtTempoTotalProgressao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTempoTotalProgressao.Location = New System.Drawing.Point(394, 198)
        Me.TxtTempoTotalProgressao.Name = "TxtTempoTotalProgressao"
        Me.TxtTempoTotalProgressao.ReadOnly = true
        Me.TxtTempoTotalProgressao.Size = New System.Drawing.Size(62, 20)
        Me.TxtTempoTotalProgressao.TabIndex = 0
        Me.TxtTempoTotalProgressao.Text = "0"
        Me.TxtTempoTotalProgressao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtTempoTotalAntesProfissionalizacao
        '
        Me.TxtTempoTotalAntesProfissionalizacao.AllowDrag = false
        Me.TxtTempoTotalAntesProfissionalizacao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtTempoTotalAntesProfissionalizacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.TxtTempoTotalAntesProfissionalizacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTempoTotalAntesProfissionalizacao.Enabled = false
        Me.TxtTempoTotalAntesProfissionalizacao.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtTempoTotalAntesProfissionalizacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTempoTotalAntesProfissionalizacao.Location = New System.Drawing.Point(513, 198)
        Me.TxtTempoTotalAntesProfissionalizacao.Name = "TxtTempoTotalAntesProfissionalizacao"
        Me.TxtTempoTotalAntesProfissionalizacao.ReadOnly = true
        Me.TxtTempoTotalAntesProfissionalizacao.Size = New System.Drawing.Size(57, 20)
        Me.TxtTempoTotalAntesProfissionalizacao.TabIndex = 0
        Me.TxtTempoTotalAntesProfissionalizacao.Text = "0"
        Me.TxtTempoTotalAntesProfissionalizacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtTempoTotalDepoisProfissionalizacao
        '
        Me.TxtTempoTotalDepoisProfissionalizacao.AllowDrag = false
        Me.TxtTempoTotalDepoisProfissionalizacao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtTempoTotalDepoisProfissionalizacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.TxtTempoTotalDepoisProfissionalizacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTempoTotalDepoisProfissionalizacao.Enabled = false
        Me.TxtTempoTotalDepoisProfissionalizacao.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtTempoTotalDepoisProfissionalizacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTempoTotalDepoisProfissionalizacao.Location = New System.Drawing.Point(569, 198)
        Me.TxtTempoTotalDepoisProfissionalizacao.Name = "TxtTempoTotalDepoisProfissionalizacao"
        Me.TxtTempoTotalDepoisProfissionalizacao.ReadOnly = true
        Me.TxtTempoTotalDepoisProfissionalizacao.Size = New System.Drawing.Size(60, 20)
        Me.TxtTempoTotalDepoisProfissionalizacao.TabIndex = 0
        Me.TxtTempoTotalDepoisProfissionalizacao.Text = "0"
        Me.TxtTempoTotalDepoisProfissionalizacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'gbPercurso
        '
        Me.gbPercurso.Controls.Add(Me.CmdAdicionarTempoServico)
        Me.gbPercurso.Controls.Add(Me.txtTotalConcurso)
        Me.gbPercurso.Controls.Add(Me.lblConcurso)
        Me.gbPercurso.Controls.Add(Me.CmdRemoverTempoServico)
        Me.gbPercurso.Controls.Add(Me.DGVinculos)
        Me.gbPercurso.Controls.Add(Me.DGTempoServico)
        Me.gbPercurso.Controls.Add(Me.TxtTempoTotalDepoisProfissionalizacao)
        Me.gbPercurso.Controls.Add(Me.TxtTempoTotalAntesProfissionalizacao)
        Me.gbPercurso.Controls.Add(Me.TxtTempoTotalAntiguidade)
        Me.gbPercurso.Controls.Add(Me.TxtTempoTotalProgressao)
        Me.gbPercurso.Controls.Add(Me.TxtTempoTotalAposentacao)
        Me.gbPercurso.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbPercurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbPercurso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.gbPercurso.Location = New System.Drawing.Point(3, 7)
        Me.gbPercurso.Name = "gbPercurso"
        Me.gbPercurso.Size = New System.Drawing.Size(647, 288)
        Me.gbPercurso.TabIndex = 3
        Me.gbPercurso.TabStop = false
        Me.gbPercurso.Text = "Percurso"
        '
        'txtTotalConcurso
        '
        Me.txtTotalConcurso.AllowDrag = false
        Me.txtTotalConcurso.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalConcurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalConcurso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalConcurso.Enabled = false
        Me.txtTotalConcurso.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalConcurso.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalConcurso.Location = New System.Drawing.Point(455, 198)
        Me.txtTotalConcurso.Name = "txtTotalConcurso"
        Me.txtTotalConcurso.ReadOnly = true
        Me.txtTotalConcurso.Size = New System.Drawing.Size(59, 20)
        Me.txtTotalConcurso.TabIndex = 0
        Me.txtTotalConcurso.Text = "0"
        Me.txtTotalConcurso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'DGVinculos
        '
        Me.DGVinculos.AllowDrag = false
        Me.DGVinculos.AllowUserToAddRows = false
        Me.DGVinculos.AllowUserToDeleteRows = false
        Me.DGVinculos.AllowUserToResizeColumns = false
        Me.DGVinculos.AllowUserToResizeRows = false
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGVinculos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGVinculos.BackgroundColor = System.Drawing.Color.White
        Me.DGVinculos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGVinculos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGVinculos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGVinculos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGVinculos.ColumnHeadersHeight = 26
        Me.DGVinculos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtEscola, Me.dgtVinculo, Me.dgtGrupo, Me.dgtDataDiarioRepublica, Me.dgtHorario, Me.dgtHorarioCompleto, Me.dgtAvaliacao})
        Me.DGVinculos.Location = New System.Drawing.Point(6, 232)
        Me.DGVinculos.Name = "DGVinculos"
        Me.DGVinculos.ReadOnly = true
        Me.DGVinculos.RowHeadersVisible = false
        Me.DGVinculos.RowHeadersWidth = 50
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGVinculos.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.DGVinculos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGVinculos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.None
        Me.DGVinculos.Size = New System.Drawing.Size(635, 51)
        Me.DGVinculos.TabIndex = 2
        Me.DGVinculos.UseInternalPaging = false
        '
        'dgtEscola
        '
        Me.dgtEscola.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEscola.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtEscola.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscola.HeaderText = "Escola"
        Me.dgtEscola.Name = "dgtEscola"
        Me.dgtEscola.ReadOnly = true
        Me.dgtEscola.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEscola.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtEscola.Width = 303
        '
        'dgtVinculo
        '
        Me.dgtVinculo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtVinculo.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtVinculo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtVinculo.HeaderText = "Vínculo"
        Me.dgtVinculo.Name = "dgtVinculo"
        Me.dgtVinculo.ReadOnly = true
        Me.dgtVinculo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtVinculo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtVinculo.Width = 55
        '
        'dgtGrupo
        '
        Me.dgtGrupo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtGrupo.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtGrupo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtGrupo.HeaderText = "Grupo"
        Me.dgtGrupo.Name = "dgtGrupo"
        Me.dgtGrupo.ReadOnly = true
        Me.dgtGrupo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtGrupo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtGrupo.Width = 48
        '
        'dgtDataDiarioRepublica
        '
        Me.dgtDataDiarioRepublica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataDiarioRepublica.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgtDataDiarioRepublica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataDiarioRepublica.HeaderText = "D.R."
        Me.dgtDataDiarioRepublica.Name = "dgtDataDiarioRepublica"
        Me.dgtDataDiarioRepublica.ReadOnly = true
        Me.dgtDataDiarioRepublica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataDiarioRepublica.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataDiarioRepublica.Width = 78
        '
        'dgtHorario
        '
        Me.dgtHorario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorario.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgtHorario.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorario.HeaderText = "Hor."
        Me.dgtHorario.Name = "dgtHorario"
        Me.dgtHorario.ReadOnly = true
        Me.dgtHorario.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHorario.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtHorario.Width = 45
        '
        'dgtHorarioCompleto
        '
        Me.dgtHorarioCompleto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtHorarioCompleto.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtHorarioCompleto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorarioCompleto.HeaderText = "Hor.C."
        Me.dgtHorarioCompleto.Name = "dgtHorarioCompleto"
        Me.dgtHorarioCompleto.ReadOnly = true
        Me.dgtHorarioCompleto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHorarioCompleto.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtHorarioCompleto.Width = 45
        '
        'dgtAvaliacao
        '
        Me.dgtAvaliacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAvaliacao.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtAvaliacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAvaliacao.HeaderText = "Aval."
        Me.dgtAvaliacao.Name = "dgtAvaliacao"
        Me.dgtAvaliacao.ReadOnly = true
        Me.dgtAvaliacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAvaliacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAvaliacao.Width = 60
        '
        'gbFaltas
        '
        Me.gbFaltas.Controls.Add(FlowLayoutPanel1)
        Me.gbFaltas.Controls.Add(Me.Button1)
        Me.gbFaltas.Controls.Add(Me.DGFaltas)
        Me.gbFaltas.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.gbFaltas.Location = New System.Drawing.Point(3, 298)
        Me.gbFaltas.Name = "gbFaltas"
        Me.gbFaltas.Size = New System.Drawing.Size(471, 149)
        Me.gbFaltas.TabIndex = 4
        Me.gbFaltas.TabStop = false
        Me.gbFaltas.Text = "Faltas"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Controls.Add(Me.Button2)
        Me.Button1.CustomTemplate = "BtApagar_Style"
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Button1.Location = New System.Drawing.Point(441, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "x"
        Me.ToolTip1.SetToolTip(Me.Button1, "Apagar Falta")
        Me.Button1.Visible = false
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Button2.Location = New System.Drawing.Point(-23, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "+"
        '
        'DGFaltas
        '
        Me.DGFaltas.AllowDrag = false
        Me.DGFaltas.AllowUserToAddRows = false
        Me.DGFaltas.AllowUserToDeleteRows = false
        Me.DGFaltas.AllowUserToResizeColumns = false
        Me.DGFaltas.AllowUserToResizeRows = false
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        Me.DGFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGFaltas.ColumnHeadersHeight = 26
        Me.DGFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTipoFalta, Me.dgtDiasFalta, Me.dgtTemposFalta, DataGridViewTextBoxColumn4, Me.dgtDiasDescontar, DataGridViewTextBoxColumn1})
        Me.DGFaltas.Location = New System.Drawing.Point(6, 22)
        Me.DGFaltas.Name = "DGFaltas"
        Me.DGFaltas.ReadOnly = true
        Me.DGFaltas.RowHeadersVisible = false
        Me.DGFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFaltas.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.DGFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltas.Size = New System.Drawing.Size(459, 116)
        Me.DGFaltas.TabIndex = 0
        Me.DGFaltas.UseInternalPaging = false
        '
        'dgtTipoFalta
        '
        Me.dgtTipoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipoFalta.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtTipoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoFalta.HeaderText = "Tipo"
        Me.dgtTipoFalta.Name = "dgtTipoFalta"
        Me.dgtTipoFalta.ReadOnly = true
        Me.dgtTipoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipoFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTipoFalta.Width = 318
        '
        'dgtDiasFalta
        '
        Me.dgtDiasFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasFalta.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgtDiasFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasFalta.HeaderText = "D"
        Me.dgtDiasFalta.Name = "dgtDiasFalta"
        Me.dgtDiasFalta.ReadOnly = true
        Me.dgtDiasFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasFalta.Width = 35
        '
        'dgtTemposFalta
        '
        Me.dgtTemposFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTemposFalta.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgtTemposFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTemposFalta.HeaderText = "T"
        Me.dgtTemposFalta.Name = "dgtTemposFalta"
        Me.dgtTemposFalta.ReadOnly = true
        Me.dgtTemposFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTemposFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTemposFalta.Width = 35
        '
        'dgtDiasDescontar
        '
        Me.dgtDiasDescontar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasDescontar.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgtDiasDescontar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasDescontar.HeaderText = "D"
        Me.dgtDiasDescontar.Name = "dgtDiasDescontar"
        Me.dgtDiasDescontar.ReadOnly = true
        Me.dgtDiasDescontar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasDescontar.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasDescontar.Width = 35
        '
        'gbFerias
        '
        Me.gbFerias.Controls.Add(Me.lblFeriasFaltas)
        Me.gbFerias.Controls.Add(Me.lblFeriasGozadas)
        Me.gbFerias.Controls.Add(Me.lblFeriasAcumuladas)
        Me.gbFerias.Controls.Add(Me.lblFeriasConcedidas)
        Me.gbFerias.Controls.Add(Label4)
        Me.gbFerias.Controls.Add(Label3)
        Me.gbFerias.Controls.Add(Label2)
        Me.gbFerias.Controls.Add(Label1)
        Me.gbFerias.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.gbFerias.Location = New System.Drawing.Point(480, 298)
        Me.gbFerias.Name = "gbFerias"
        Me.gbFerias.Size = New System.Drawing.Size(170, 149)
        Me.gbFerias.TabIndex = 5
        Me.gbFerias.TabStop = false
        Me.gbFerias.Text = "Férias"
        '
        'lblFeriasFaltas
        '
        Me.lblFeriasFaltas.BackColor = System.Drawing.Color.White
        Me.lblFeriasFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblFeriasFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblFeriasFaltas.ForeColor = System.Drawing.Color.DimGray
        Me.lblFeriasFaltas.Location = New System.Drawing.Point(94, 115)
        Me.lblFeriasFaltas.Name = "lblFeriasFaltas"
        Me.lblFeriasFaltas.Size = New System.Drawing.Size(66, 20)
        Me.lblFeriasFaltas.TabIndex = 2
        Me.lblFeriasFaltas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFeriasGozadas
        '
        Me.lblFeriasGozadas.BackColor = System.Drawing.Color.White
        Me.lblFeriasGozadas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblFeriasGozadas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblFeriasGozadas.ForeColor = System.Drawing.Color.DimGray
        Me.lblFeriasGozadas.Location = New System.Drawing.Point(94, 85)
        Me.lblFeriasGozadas.Name = "lblFeriasGozadas"
        Me.lblFeriasGozadas.Size = New System.Drawing.Size(66, 20)
        Me.lblFeriasGozadas.TabIndex = 2
        Me.lblFeriasGozadas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFeriasAcumuladas
        '
        Me.lblFeriasAcumuladas.BackColor = System.Drawing.Color.White
        Me.lblFeriasAcumuladas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblFeriasAcumuladas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblFeriasAcumuladas.ForeColor = System.Drawing.Color.DimGray
        Me.lblFeriasAcumuladas.Location = New System.Drawing.Point(94, 55)
        Me.lblFeriasAcumuladas.Name = "lblFeriasAcumuladas"
        Me.lblFeriasAcumuladas.Size = New System.Drawing.Size(66, 20)
        Me.lblFeriasAcumuladas.TabIndex = 2
        Me.lblFeriasAcumuladas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFeriasConcedidas
        '
        Me.lblFeriasConcedidas.BackColor = System.Drawing.Color.White
        Me.lblFeriasConcedidas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblFeriasConcedidas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblFeriasConcedidas.ForeColor = System.Drawing.Color.DimGray
        Me.lblFeriasConcedidas.Location = New System.Drawing.Point(94, 25)
        Me.lblFeriasConcedidas.Name = "lblFeriasConcedidas"
        Me.lblFeriasConcedidas.Size = New System.Drawing.Size(66, 20)
        Me.lblFeriasConcedidas.TabIndex = 2
        Me.lblFeriasConcedidas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btPortalIGEFE)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Label23)
        Me.GroupBox1.Controls.Add(Me.txtTS_Calculo2)
        Me.GroupBox1.Controls.Add(Label15)
        Me.GroupBox1.Controls.Add(Me.txtTS_Calculo1)
        Me.GroupBox1.Controls.Add(Label14)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 452)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(647, 579)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Recuperação de tempo de serviço congelado"
        '
        'btPortalIGEFE
        '
        Me.btPortalIGEFE.BackColor = System.Drawing.Color.LightGreen
        Me.btPortalIGEFE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPortalIGEFE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btPortalIGEFE.Location = New System.Drawing.Point(306, 420)
        Me.btPortalIGEFE.Name = "btPortalIGEFE"
        Me.btPortalIGEFE.Size = New System.Drawing.Size(333, 25)
        Me.btPortalIGEFE.TabIndex = 1
        Me.btPortalIGEFE.Text = "Ver informação do portal do IGEFE"
        Me.btPortalIGEFE.Visible = false
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtTSProg4TIndice)
        Me.GroupBox6.Controls.Add(Me.txtTSProg4TDias)
        Me.GroupBox6.Controls.Add(Label36)
        Me.GroupBox6.Controls.Add(Me.txtTSProg4TData)
        Me.GroupBox6.Controls.Add(Label35)
        Me.GroupBox6.Controls.Add(Label34)
        Me.GroupBox6.Controls.Add(Me.txtTSProg3TIndice)
        Me.GroupBox6.Controls.Add(Me.txtTSProg3TDias)
        Me.GroupBox6.Controls.Add(Label33)
        Me.GroupBox6.Controls.Add(Me.txtTSProg3TData)
        Me.GroupBox6.Controls.Add(Label32)
        Me.GroupBox6.Controls.Add(Label31)
        Me.GroupBox6.Controls.Add(Me.txtTSProg2TIndice)
        Me.GroupBox6.Controls.Add(Me.txtTSProg2TDias)
        Me.GroupBox6.Controls.Add(Label30)
        Me.GroupBox6.Controls.Add(Me.txtTSProg2TData)
        Me.GroupBox6.Controls.Add(Label29)
        Me.GroupBox6.Controls.Add(Label26)
        Me.GroupBox6.Controls.Add(Label28)
        Me.GroupBox6.Controls.Add(Label27)
        Me.GroupBox6.Controls.Add(Me.txtTSProg1TData)
        Me.GroupBox6.Controls.Add(Label25)
        Me.GroupBox6.Controls.Add(Me.txtTSProg1TDias)
        Me.GroupBox6.Controls.Add(Me.txtTSProg1TIndice)
        Me.GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox6.Location = New System.Drawing.Point(2, 447)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(641, 128)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "DL n.º 48-B/2024                                 "
        '
        'txtTSProg4TIndice
        '
        Me.txtTSProg4TIndice.AllowDrag = false
        Me.txtTSProg4TIndice.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg4TIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg4TIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg4TIndice.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg4TIndice.Location = New System.Drawing.Point(350, 103)
        Me.txtTSProg4TIndice.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg4TIndice.MaxLength = 3
        Me.txtTSProg4TIndice.Name = "txtTSProg4TIndice"
        Me.txtTSProg4TIndice.Size = New System.Drawing.Size(46, 20)
        Me.txtTSProg4TIndice.TabIndex = 0
        Me.txtTSProg4TIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg4TDias
        '
        Me.txtTSProg4TDias.AllowDrag = false
        Me.txtTSProg4TDias.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg4TDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg4TDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg4TDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg4TDias.Location = New System.Drawing.Point(578, 103)
        Me.txtTSProg4TDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg4TDias.MaxLength = 8
        Me.txtTSProg4TDias.Name = "txtTSProg4TDias"
        Me.txtTSProg4TDias.Size = New System.Drawing.Size(58, 20)
        Me.txtTSProg4TDias.TabIndex = 0
        Me.txtTSProg4TDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg4TData
        '
        Me.txtTSProg4TData.AllowDrag = false
        Me.txtTSProg4TData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTSProg4TData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg4TData.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtTSProg4TData.CustomStyle = "Masked"
        Me.txtTSProg4TData.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg4TData.Location = New System.Drawing.Point(201, 103)
        Me.txtTSProg4TData.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg4TData.Mask = "##-##-####"
        Me.txtTSProg4TData.Name = "txtTSProg4TData"
        Me.txtTSProg4TData.Size = New System.Drawing.Size(74, 20)
        Me.txtTSProg4TData.TabIndex = 2
        Me.txtTSProg4TData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg3TIndice
        '
        Me.txtTSProg3TIndice.AllowDrag = false
        Me.txtTSProg3TIndice.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg3TIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg3TIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg3TIndice.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg3TIndice.Location = New System.Drawing.Point(350, 76)
        Me.txtTSProg3TIndice.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg3TIndice.MaxLength = 3
        Me.txtTSProg3TIndice.Name = "txtTSProg3TIndice"
        Me.txtTSProg3TIndice.Size = New System.Drawing.Size(46, 20)
        Me.txtTSProg3TIndice.TabIndex = 0
        Me.txtTSProg3TIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg3TDias
        '
        Me.txtTSProg3TDias.AllowDrag = false
        Me.txtTSProg3TDias.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg3TDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg3TDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg3TDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg3TDias.Location = New System.Drawing.Point(578, 76)
        Me.txtTSProg3TDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg3TDias.MaxLength = 8
        Me.txtTSProg3TDias.Name = "txtTSProg3TDias"
        Me.txtTSProg3TDias.Size = New System.Drawing.Size(58, 20)
        Me.txtTSProg3TDias.TabIndex = 0
        Me.txtTSProg3TDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg3TData
        '
        Me.txtTSProg3TData.AllowDrag = false
        Me.txtTSProg3TData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTSProg3TData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg3TData.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtTSProg3TData.CustomStyle = "Masked"
        Me.txtTSProg3TData.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg3TData.Location = New System.Drawing.Point(201, 76)
        Me.txtTSProg3TData.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg3TData.Mask = "##-##-####"
        Me.txtTSProg3TData.Name = "txtTSProg3TData"
        Me.txtTSProg3TData.Size = New System.Drawing.Size(74, 20)
        Me.txtTSProg3TData.TabIndex = 2
        Me.txtTSProg3TData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg2TIndice
        '
        Me.txtTSProg2TIndice.AllowDrag = false
        Me.txtTSProg2TIndice.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg2TIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg2TIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg2TIndice.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg2TIndice.Location = New System.Drawing.Point(350, 49)
        Me.txtTSProg2TIndice.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg2TIndice.MaxLength = 3
        Me.txtTSProg2TIndice.Name = "txtTSProg2TIndice"
        Me.txtTSProg2TIndice.Size = New System.Drawing.Size(46, 20)
        Me.txtTSProg2TIndice.TabIndex = 0
        Me.txtTSProg2TIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg2TDias
        '
        Me.txtTSProg2TDias.AllowDrag = false
        Me.txtTSProg2TDias.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg2TDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg2TDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg2TDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg2TDias.Location = New System.Drawing.Point(578, 49)
        Me.txtTSProg2TDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg2TDias.MaxLength = 8
        Me.txtTSProg2TDias.Name = "txtTSProg2TDias"
        Me.txtTSProg2TDias.Size = New System.Drawing.Size(58, 20)
        Me.txtTSProg2TDias.TabIndex = 0
        Me.txtTSProg2TDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg2TData
        '
        Me.txtTSProg2TData.AllowDrag = false
        Me.txtTSProg2TData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTSProg2TData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg2TData.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtTSProg2TData.CustomStyle = "Masked"
        Me.txtTSProg2TData.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg2TData.Location = New System.Drawing.Point(201, 49)
        Me.txtTSProg2TData.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg2TData.Mask = "##-##-####"
        Me.txtTSProg2TData.Name = "txtTSProg2TData"
        Me.txtTSProg2TData.Size = New System.Drawing.Size(74, 20)
        Me.txtTSProg2TData.TabIndex = 2
        Me.txtTSProg2TData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg1TData
        '
        Me.txtTSProg1TData.AllowDrag = false
        Me.txtTSProg1TData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTSProg1TData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg1TData.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtTSProg1TData.CustomStyle = "Masked"
        Me.txtTSProg1TData.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg1TData.Location = New System.Drawing.Point(201, 22)
        Me.txtTSProg1TData.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg1TData.Mask = "##-##-####"
        Me.txtTSProg1TData.Name = "txtTSProg1TData"
        Me.txtTSProg1TData.Size = New System.Drawing.Size(74, 20)
        Me.txtTSProg1TData.TabIndex = 2
        Me.txtTSProg1TData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg1TDias
        '
        Me.txtTSProg1TDias.AllowDrag = false
        Me.txtTSProg1TDias.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg1TDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg1TDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg1TDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg1TDias.Location = New System.Drawing.Point(578, 22)
        Me.txtTSProg1TDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg1TDias.MaxLength = 8
        Me.txtTSProg1TDias.Name = "txtTSProg1TDias"
        Me.txtTSProg1TDias.Size = New System.Drawing.Size(58, 20)
        Me.txtTSProg1TDias.TabIndex = 0
        Me.txtTSProg1TDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTSProg1TIndice
        '
        Me.txtTSProg1TIndice.AllowDrag = false
        Me.txtTSProg1TIndice.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTSProg1TIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTSProg1TIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTSProg1TIndice.ForeColor = System.Drawing.Color.DimGray
        Me.txtTSProg1TIndice.Location = New System.Drawing.Point(350, 22)
        Me.txtTSProg1TIndice.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTSProg1TIndice.MaxLength = 3
        Me.txtTSProg1TIndice.Name = "txtTSProg1TIndice"
        Me.txtTSProg1TIndice.Size = New System.Drawing.Size(46, 20)
        Me.txtTSProg1TIndice.TabIndex = 0
        Me.txtTSProg1TIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Label13)
        Me.GroupBox5.Controls.Add(Me.txtArt74)
        Me.GroupBox5.Controls.Add(Label16)
        Me.GroupBox5.Controls.Add(Me.CmbTS_Beneficia)
        Me.GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox5.Location = New System.Drawing.Point(3, 240)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(641, 68)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "DL n.º 74/2023"
        '
        'txtArt74
        '
        Me.txtArt74.AllowDrag = false
        Me.txtArt74.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtArt74.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtArt74.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtArt74.ForeColor = System.Drawing.Color.DimGray
        Me.txtArt74.Location = New System.Drawing.Point(579, 14)
        Me.txtArt74.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtArt74.MaxLength = 8
        Me.txtArt74.Name = "txtArt74"
        Me.txtArt74.Size = New System.Drawing.Size(58, 20)
        Me.txtArt74.TabIndex = 0
        Me.txtArt74.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbTS_Beneficia
        '
        Me.CmbTS_Beneficia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbTS_Beneficia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTS_Beneficia.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTS_Beneficia.Items.AddRange(New Object() {"Não", "Sim"})
        Me.CmbTS_Beneficia.Location = New System.Drawing.Point(595, 41)
        Me.CmbTS_Beneficia.Name = "CmbTS_Beneficia"
        Me.CmbTS_Beneficia.Size = New System.Drawing.Size(42, 25)
        Me.CmbTS_Beneficia.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDataB18002577F)
        Me.GroupBox4.Controls.Add(Me.lbDataB18002577F)
        Me.GroupBox4.Controls.Add(Label19)
        Me.GroupBox4.Controls.Add(Me.CmbTS_Modulo)
        Me.GroupBox4.Controls.Add(Me.CmbTS_Formacao)
        Me.GroupBox4.Controls.Add(Label17)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox4.Location = New System.Drawing.Point(2, 313)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(641, 97)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Outras"
        '
        'txtDataB18002577F
        '
        Me.txtDataB18002577F.AllowDrag = false
        Me.txtDataB18002577F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataB18002577F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataB18002577F.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataB18002577F.CustomStyle = "Masked"
        Me.txtDataB18002577F.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataB18002577F.Location = New System.Drawing.Point(563, 73)
        Me.txtDataB18002577F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataB18002577F.Mask = "##-##-####"
        Me.txtDataB18002577F.Name = "txtDataB18002577F"
        Me.txtDataB18002577F.Size = New System.Drawing.Size(74, 20)
        Me.txtDataB18002577F.TabIndex = 2
        Me.txtDataB18002577F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtDataB18002577F.Visible = false
        '
        'lbDataB18002577F
        '
        Me.lbDataB18002577F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbDataB18002577F.Controls.Add(Me.Label24)
        Me.lbDataB18002577F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbDataB18002577F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lbDataB18002577F.Location = New System.Drawing.Point(438, 70)
        Me.lbDataB18002577F.Name = "lbDataB18002577F"
        Me.lbDataB18002577F.Size = New System.Drawing.Size(120, 23)
        Me.lbDataB18002577F.TabIndex = 0
        Me.lbDataB18002577F.Text = "Data do despacho"
        Me.lbDataB18002577F.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbDataB18002577F.Visible = false
        '
        'Label24
        '
        Me.Label24.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkGray
        Me.Label24.Location = New System.Drawing.Point(0, -28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 23)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Instituição:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbTS_Modulo
        '
        Me.CmbTS_Modulo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbTS_Modulo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTS_Modulo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTS_Modulo.Items.AddRange(New Object() {"Não", "Sim"})
        Me.CmbTS_Modulo.Location = New System.Drawing.Point(595, 19)
        Me.CmbTS_Modulo.Name = "CmbTS_Modulo"
        Me.CmbTS_Modulo.Size = New System.Drawing.Size(42, 25)
        Me.CmbTS_Modulo.TabIndex = 0
        '
        'CmbTS_Formacao
        '
        Me.CmbTS_Formacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbTS_Formacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTS_Formacao.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTS_Formacao.Items.AddRange(New Object() {"Não", "Sim"})
        Me.CmbTS_Formacao.Location = New System.Drawing.Point(594, 44)
        Me.CmbTS_Formacao.Name = "CmbTS_Formacao"
        Me.CmbTS_Formacao.Size = New System.Drawing.Size(42, 25)
        Me.CmbTS_Formacao.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Label12)
        Me.GroupBox3.Controls.Add(Me.txtTrans)
        Me.GroupBox3.Controls.Add(Label20)
        Me.GroupBox3.Controls.Add(Me.txtTS_DiasRemanescentes)
        Me.GroupBox3.Controls.Add(Label21)
        Me.GroupBox3.Controls.Add(Me.txtTS_ListaProgressao)
        Me.GroupBox3.Controls.Add(Me.txtTS_Descongel)
        Me.GroupBox3.Controls.Add(Label22)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(3, 110)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(641, 126)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Dias a transitar para o escalão atual"
        '
        'txtTrans
        '
        Me.txtTrans.AllowDrag = false
        Me.txtTrans.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTrans.BackColor = System.Drawing.SystemColors.Info
        Me.txtTrans.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTrans.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTrans.ForeColor = System.Drawing.Color.DimGray
        Me.txtTrans.Location = New System.Drawing.Point(578, 96)
        Me.txtTrans.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTrans.MaxLength = 8
        Me.txtTrans.Name = "txtTrans"
        Me.txtTrans.ReadOnly = true
        Me.txtTrans.Size = New System.Drawing.Size(58, 20)
        Me.txtTrans.TabIndex = 0
        Me.txtTrans.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTS_DiasRemanescentes
        '
        Me.txtTS_DiasRemanescentes.AllowDrag = false
        Me.txtTS_DiasRemanescentes.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTS_DiasRemanescentes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTS_DiasRemanescentes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTS_DiasRemanescentes.ForeColor = System.Drawing.Color.DimGray
        Me.txtTS_DiasRemanescentes.Location = New System.Drawing.Point(578, 14)
        Me.txtTS_DiasRemanescentes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTS_DiasRemanescentes.MaxLength = 8
        Me.txtTS_DiasRemanescentes.Name = "txtTS_DiasRemanescentes"
        Me.txtTS_DiasRemanescentes.Size = New System.Drawing.Size(58, 20)
        Me.txtTS_DiasRemanescentes.TabIndex = 0
        Me.txtTS_DiasRemanescentes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTS_ListaProgressao
        '
        Me.txtTS_ListaProgressao.AllowDrag = false
        Me.txtTS_ListaProgressao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTS_ListaProgressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTS_ListaProgressao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTS_ListaProgressao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTS_ListaProgressao.Location = New System.Drawing.Point(578, 65)
        Me.txtTS_ListaProgressao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTS_ListaProgressao.MaxLength = 8
        Me.txtTS_ListaProgressao.Name = "txtTS_ListaProgressao"
        Me.txtTS_ListaProgressao.Size = New System.Drawing.Size(58, 20)
        Me.txtTS_ListaProgressao.TabIndex = 0
        Me.txtTS_ListaProgressao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTS_Descongel
        '
        Me.txtTS_Descongel.AllowDrag = false
        Me.txtTS_Descongel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTS_Descongel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTS_Descongel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTS_Descongel.ForeColor = System.Drawing.Color.DimGray
        Me.txtTS_Descongel.Location = New System.Drawing.Point(578, 40)
        Me.txtTS_Descongel.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTS_Descongel.MaxLength = 8
        Me.txtTS_Descongel.Name = "txtTS_Descongel"
        Me.txtTS_Descongel.Size = New System.Drawing.Size(58, 20)
        Me.txtTS_Descongel.TabIndex = 0
        Me.txtTS_Descongel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Label18)
        Me.GroupBox2.Controls.Add(Me.txtP1)
        Me.GroupBox2.Controls.Add(Me.txtP2)
        Me.GroupBox2.Controls.Add(Label11)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(3, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(641, 66)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Tempo de serviço congelado"
        '
        'txtP1
        '
        Me.txtP1.AllowDrag = false
        Me.txtP1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtP1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtP1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtP1.ForeColor = System.Drawing.Color.DimGray
        Me.txtP1.Location = New System.Drawing.Point(578, 15)
        Me.txtP1.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtP1.MaxLength = 8
        Me.txtP1.Name = "txtP1"
        Me.txtP1.Size = New System.Drawing.Size(58, 20)
        Me.txtP1.TabIndex = 0
        Me.txtP1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtP2
        '
        Me.txtP2.AllowDrag = false
        Me.txtP2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtP2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtP2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtP2.ForeColor = System.Drawing.Color.DimGray
        Me.txtP2.Location = New System.Drawing.Point(578, 38)
        Me.txtP2.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtP2.MaxLength = 8
        Me.txtP2.Name = "txtP2"
        Me.txtP2.Size = New System.Drawing.Size(58, 20)
        Me.txtP2.TabIndex = 0
        Me.txtP2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTS_Calculo2
        '
        Me.txtTS_Calculo2.AllowDrag = false
        Me.txtTS_Calculo2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTS_Calculo2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTS_Calculo2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTS_Calculo2.ForeColor = System.Drawing.Color.DimGray
        Me.txtTS_Calculo2.Location = New System.Drawing.Point(480, 16)
        Me.txtTS_Calculo2.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTS_Calculo2.MaxLength = 8
        Me.txtTS_Calculo2.Name = "txtTS_Calculo2"
        Me.txtTS_Calculo2.Size = New System.Drawing.Size(40, 20)
        Me.txtTS_Calculo2.TabIndex = 0
        Me.txtTS_Calculo2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTS_Calculo1
        '
        Me.txtTS_Calculo1.AllowDrag = false
        Me.txtTS_Calculo1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTS_Calculo1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTS_Calculo1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTS_Calculo1.ForeColor = System.Drawing.Color.DimGray
        Me.txtTS_Calculo1.Location = New System.Drawing.Point(410, 16)
        Me.txtTS_Calculo1.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTS_Calculo1.MaxLength = 8
        Me.txtTS_Calculo1.Name = "txtTS_Calculo1"
        Me.txtTS_Calculo1.Size = New System.Drawing.Size(40, 20)
        Me.txtTS_Calculo1.TabIndex = 0
        Me.txtTS_Calculo1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.mnItemRegistoNormal, Me.mnItemEntreDatas})
        '
        'mnItemRegistoNormal
        '
        Me.mnItemRegistoNormal.Index = 0
        Me.mnItemRegistoNormal.Text = "Registo normal"
        '
        'mnItemEntreDatas
        '
        Me.mnItemEntreDatas.Index = 1
        Me.mnItemEntreDatas.Text = "Registo entre datas"
        '
        'TabTempoServico
        '
        Me.Controls.Add(Label37)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbFerias)
        Me.Controls.Add(Me.gbFaltas)
        Me.Controls.Add(Me.gbPercurso)
        Me.Size = New System.Drawing.Size(656, 1012)
        FlowLayoutPanel1.ResumeLayout(false)
        Me.CmdRemoverTempoServico.ResumeLayout(false)
        CType(Me.DGTempoServico,System.ComponentModel.ISupportInitialize).EndInit
        Me.gbPercurso.ResumeLayout(false)
        CType(Me.DGVinculos,System.ComponentModel.ISupportInitialize).EndInit
        Me.gbFaltas.ResumeLayout(false)
        Me.Button1.ResumeLayout(false)
        CType(Me.DGFaltas,System.ComponentModel.ISupportInitialize).EndInit
        Me.gbFerias.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.lbDataB18002577F.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.ResumeLayout(false)

    End Sub
End Class
