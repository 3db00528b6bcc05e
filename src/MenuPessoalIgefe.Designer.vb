Partial Class MenuPessoalIgefe
    Inherits UserControlWithAnoLectivo

    'NOTA: O procedimento a seguir é necessário para o Windows Form Designer
    'Pode ser modificado através do Windows Form Designer.  
    'Não o modifique através do editor de códigos-fonte.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label13, Label12, Label11, Label18 As Gizmox.WebGUI.Forms.Label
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
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.pnlDadosRestantes = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.DGAulas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDataAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndiceAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCkDispensadoAula = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtMobilizaAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtObservacoesAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GBAccoesFormacao = New Gizmox.WebGUI.Forms.GroupBox()
        Me.DGAccoesFormacao = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAnoLectivoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesignacaoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPorUtilizar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkArt8 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtchkArt9 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtClassificacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtPK_AccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GBAvaliacao = New Gizmox.WebGUI.Forms.GroupBox()
        Me.DGAvaliacao = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAnoLetAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAvalicaoQuantitativa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndice = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAvalMobiliza = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GBRecuperacao = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtArt74 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTrans = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtP2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtP1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.pnlTempoServico = New Gizmox.WebGUI.Forms.Panel()
        Me.gbPercurso = New Gizmox.WebGUI.Forms.GroupBox()
        Me.DGTempoServico = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAnoLectivoTempoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataTermo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscolaR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtGrupoR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasSemanais = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAntiguidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAposentacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtProgressao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAntesProfissionalizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDepoisProfissionalizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtPK_PessoalTempoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.pnlDocentes = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGListaProfessores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.pnlPesquisa = New Gizmox.WebGUI.Forms.Panel()
        Me.chkInativo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TxtNumeroProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.btnPesquisa = New Gizmox.WebGUI.Forms.Button()
        Me.pnlPrincipal = New Gizmox.WebGUI.Forms.Panel()
        Me.TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.btValidacao = New Gizmox.WebGUI.Forms.Button()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Me.pnlDadosRestantes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGAulas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAccoesFormacao.SuspendLayout()
        CType(Me.DGAccoesFormacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAvaliacao.SuspendLayout()
        CType(Me.DGAvaliacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBRecuperacao.SuspendLayout()
        Me.pnlTempoServico.SuspendLayout()
        Me.gbPercurso.SuspendLayout()
        CType(Me.DGTempoServico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocentes.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPesquisa.SuspendLayout()
        Me.pnlPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn2.Width = 15
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label13.Location = New System.Drawing.Point(6, 94)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(571, 18)
        Label13.TabIndex = 0
        Label13.Text = "Nº de dias recuperados ao abrigo do Decreto-Lei n.º 74/2023, de 25 de agosto (acelerador recup.) "
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label12.Location = New System.Drawing.Point(6, 64)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(551, 28)
        Label12.TabIndex = 0
        Label12.Text = "Nº de dias que transitam para o escalão atual (por exemplo dias ao abrigo do Decreto-Lei n.º 65/2019 e dias a aguardar vaga em lista)"
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label11.Location = New System.Drawing.Point(6, 42)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(571, 18)
        Label11.TabIndex = 0
        Label11.Text = "Nº de dias de serviço durante o segundo período de congelamento (01-01-2011 e 31-12-2017)"
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label18.Location = New System.Drawing.Point(6, 19)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(571, 18)
        Label18.TabIndex = 0
        Label18.Text = "Nº de dias de serviço durante o primeiro período de congelamento (30-08-2005 e 31-12-2007)"
        '
        'pnlDadosRestantes
        '
        Me.pnlDadosRestantes.AutoScroll = True
        Me.pnlDadosRestantes.Controls.Add(Me.GroupBox1)
        Me.pnlDadosRestantes.Controls.Add(Me.GBAccoesFormacao)
        Me.pnlDadosRestantes.Controls.Add(Me.GBAvaliacao)
        Me.pnlDadosRestantes.Controls.Add(Me.GBRecuperacao)
        Me.pnlDadosRestantes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.pnlDadosRestantes.Location = New System.Drawing.Point(355, 239)
        Me.pnlDadosRestantes.Name = "pnlDadosRestantes"
        Me.pnlDadosRestantes.Size = New System.Drawing.Size(662, 320)
        Me.pnlDadosRestantes.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGAulas)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 415)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 148)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Aulas Observadas "
        '
        'DGAulas
        '
        Me.DGAulas.AllowDrag = False
        Me.DGAulas.AllowUserToAddRows = False
        Me.DGAulas.AllowUserToDeleteRows = False
        Me.DGAulas.AllowUserToResizeColumns = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAulas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAulas.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAulas.BackgroundColor = System.Drawing.Color.White
        Me.DGAulas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAulas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAulas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAulas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAulas.ColumnHeadersHeight = 26
        Me.DGAulas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataAula, Me.dgtIndiceAula, Me.dgtCkDispensadoAula, Me.dgtMobilizaAula, Me.dgtObservacoesAula, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn1})
        Me.DGAulas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGAulas.ItemsPerPage = 30
        Me.DGAulas.Location = New System.Drawing.Point(3, 17)
        Me.DGAulas.Name = "DGAulas"
        Me.DGAulas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAulas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAulas.RowHeadersVisible = False
        Me.DGAulas.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAulas.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAulas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAulas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAulas.Size = New System.Drawing.Size(640, 128)
        Me.DGAulas.TabIndex = 0
        Me.DGAulas.UseInternalPaging = False
        '
        'dgtDataAula
        '
        Me.dgtDataAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataAula.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtDataAula.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataAula.HeaderText = "Data"
        Me.dgtDataAula.MinimumWidth = 70
        Me.dgtDataAula.Name = "dgtDataAula"
        Me.dgtDataAula.ReadOnly = True
        Me.dgtDataAula.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataAula.Width = 80
        '
        'dgtIndiceAula
        '
        Me.dgtIndiceAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndiceAula.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtIndiceAula.HeaderText = "Escalão"
        Me.dgtIndiceAula.Name = "dgtIndiceAula"
        Me.dgtIndiceAula.ReadOnly = True
        Me.dgtIndiceAula.Width = 101
        '
        'dgtCkDispensadoAula
        '
        Me.dgtCkDispensadoAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCkDispensadoAula.HeaderText = "Dispensado  "
        Me.dgtCkDispensadoAula.Name = "dgtCkDispensadoAula"
        Me.dgtCkDispensadoAula.ReadOnly = True
        Me.dgtCkDispensadoAula.Width = 90
        '
        'dgtMobilizaAula
        '
        Me.dgtMobilizaAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtMobilizaAula.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtMobilizaAula.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMobilizaAula.HeaderText = "Esacalão Mobiliza"
        Me.dgtMobilizaAula.Name = "dgtMobilizaAula"
        Me.dgtMobilizaAula.ReadOnly = True
        Me.dgtMobilizaAula.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMobilizaAula.Width = 120
        '
        'dgtObservacoesAula
        '
        Me.dgtObservacoesAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.dgtObservacoesAula.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtObservacoesAula.HeaderText = "Observações"
        Me.dgtObservacoesAula.Name = "dgtObservacoesAula"
        Me.dgtObservacoesAula.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.HeaderText = " "
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 15
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 15
        '
        'GBAccoesFormacao
        '
        Me.GBAccoesFormacao.Controls.Add(Me.DGAccoesFormacao)
        Me.GBAccoesFormacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GBAccoesFormacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBAccoesFormacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBAccoesFormacao.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GBAccoesFormacao.Location = New System.Drawing.Point(0, 267)
        Me.GBAccoesFormacao.Name = "GBAccoesFormacao"
        Me.GBAccoesFormacao.Size = New System.Drawing.Size(646, 148)
        Me.GBAccoesFormacao.TabIndex = 4
        Me.GBAccoesFormacao.TabStop = False
        Me.GBAccoesFormacao.Text = "Ações de Formação"
        '
        'DGAccoesFormacao
        '
        Me.DGAccoesFormacao.AllowDrag = False
        Me.DGAccoesFormacao.AllowUserToAddRows = False
        Me.DGAccoesFormacao.AllowUserToDeleteRows = False
        Me.DGAccoesFormacao.AllowUserToResizeColumns = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccoesFormacao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGAccoesFormacao.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAccoesFormacao.BackgroundColor = System.Drawing.Color.White
        Me.DGAccoesFormacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAccoesFormacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAccoesFormacao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccoesFormacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGAccoesFormacao.ColumnHeadersHeight = 26
        Me.DGAccoesFormacao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLectivoAccaoFormacao, Me.dgtDesignacaoAccaoFormacao, Me.dgtHorasAccaoFormacao, Me.dgtPorUtilizar, Me.dgtchkArt8, Me.dgtchkArt9, Me.dgtClassificacao, Me.DataGridViewTextBoxColumn4, Me.txtPK_AccaoFormacao})
        Me.DGAccoesFormacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGAccoesFormacao.ItemsPerPage = 30
        Me.DGAccoesFormacao.Location = New System.Drawing.Point(3, 17)
        Me.DGAccoesFormacao.Margin = New Gizmox.WebGUI.Forms.Padding(2)
        Me.DGAccoesFormacao.Name = "DGAccoesFormacao"
        Me.DGAccoesFormacao.ReadOnly = True
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccoesFormacao.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGAccoesFormacao.RowHeadersVisible = False
        Me.DGAccoesFormacao.RowHeadersWidth = 50
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAccoesFormacao.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGAccoesFormacao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccoesFormacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAccoesFormacao.Size = New System.Drawing.Size(640, 128)
        Me.DGAccoesFormacao.TabIndex = 0
        Me.DGAccoesFormacao.UseInternalPaging = False
        '
        'dgtAnoLectivoAccaoFormacao
        '
        Me.dgtAnoLectivoAccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtAnoLectivoAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtAnoLectivoAccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoLectivoAccaoFormacao.HeaderText = "Ano"
        Me.dgtAnoLectivoAccaoFormacao.MinimumWidth = 6
        Me.dgtAnoLectivoAccaoFormacao.Name = "dgtAnoLectivoAccaoFormacao"
        Me.dgtAnoLectivoAccaoFormacao.ReadOnly = True
        Me.dgtAnoLectivoAccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoLectivoAccaoFormacao.Width = 55
        '
        'dgtDesignacaoAccaoFormacao
        '
        Me.dgtDesignacaoAccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtDesignacaoAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtDesignacaoAccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesignacaoAccaoFormacao.HeaderText = "Designação"
        Me.dgtDesignacaoAccaoFormacao.MinimumWidth = 6
        Me.dgtDesignacaoAccaoFormacao.Name = "dgtDesignacaoAccaoFormacao"
        Me.dgtDesignacaoAccaoFormacao.ReadOnly = True
        Me.dgtDesignacaoAccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesignacaoAccaoFormacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'dgtHorasAccaoFormacao
        '
        Me.dgtHorasAccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtHorasAccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorasAccaoFormacao.HeaderText = "Horas"
        Me.dgtHorasAccaoFormacao.Name = "dgtHorasAccaoFormacao"
        Me.dgtHorasAccaoFormacao.ReadOnly = True
        Me.dgtHorasAccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHorasAccaoFormacao.Width = 50
        '
        'dgtPorUtilizar
        '
        Me.dgtPorUtilizar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtPorUtilizar.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtPorUtilizar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPorUtilizar.HeaderText = "Por Utilizar"
        Me.dgtPorUtilizar.Name = "dgtPorUtilizar"
        Me.dgtPorUtilizar.ReadOnly = True
        Me.dgtPorUtilizar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPorUtilizar.Width = 75
        '
        'dgtchkArt8
        '
        Me.dgtchkArt8.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkArt8.HeaderText = "Art. 8"
        Me.dgtchkArt8.Name = "dgtchkArt8"
        Me.dgtchkArt8.ReadOnly = True
        Me.dgtchkArt8.Width = 45
        '
        'dgtchkArt9
        '
        Me.dgtchkArt9.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkArt9.HeaderText = "Art. 9"
        Me.dgtchkArt9.Name = "dgtchkArt9"
        Me.dgtchkArt9.ReadOnly = True
        Me.dgtchkArt9.Width = 45
        '
        'dgtClassificacao
        '
        Me.dgtClassificacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtClassificacao.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtClassificacao.HeaderText = "Classificação"
        Me.dgtClassificacao.Name = "dgtClassificacao"
        Me.dgtClassificacao.ReadOnly = True
        Me.dgtClassificacao.Width = 82
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.HeaderText = " "
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 15
        '
        'txtPK_AccaoFormacao
        '
        Me.txtPK_AccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.txtPK_AccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.txtPK_AccaoFormacao.HeaderText = " "
        Me.txtPK_AccaoFormacao.Name = "txtPK_AccaoFormacao"
        Me.txtPK_AccaoFormacao.ReadOnly = True
        Me.txtPK_AccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.txtPK_AccaoFormacao.Visible = False
        Me.txtPK_AccaoFormacao.Width = 5
        '
        'GBAvaliacao
        '
        Me.GBAvaliacao.Controls.Add(Me.DGAvaliacao)
        Me.GBAvaliacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GBAvaliacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBAvaliacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBAvaliacao.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GBAvaliacao.Location = New System.Drawing.Point(0, 119)
        Me.GBAvaliacao.Name = "GBAvaliacao"
        Me.GBAvaliacao.Size = New System.Drawing.Size(646, 148)
        Me.GBAvaliacao.TabIndex = 3
        Me.GBAvaliacao.TabStop = False
        Me.GBAvaliacao.Text = " Avaliação de Desempenho"
        '
        'DGAvaliacao
        '
        Me.DGAvaliacao.AllowDrag = False
        Me.DGAvaliacao.AllowUserToAddRows = False
        Me.DGAvaliacao.AllowUserToDeleteRows = False
        Me.DGAvaliacao.AllowUserToResizeColumns = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAvaliacao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DGAvaliacao.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAvaliacao.BackgroundColor = System.Drawing.Color.White
        Me.DGAvaliacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAvaliacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAvaliacao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAvaliacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DGAvaliacao.ColumnHeadersHeight = 26
        Me.DGAvaliacao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLetAvaliacao, Me.dgtAvaliacao, Me.dgtAvalicaoQuantitativa, Me.dgtDataAvaliacao, Me.dgtIndice, Me.dgtAvalMobiliza, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn7})
        Me.DGAvaliacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGAvaliacao.ItemsPerPage = 30
        Me.DGAvaliacao.Location = New System.Drawing.Point(3, 17)
        Me.DGAvaliacao.Margin = New Gizmox.WebGUI.Forms.Padding(2)
        Me.DGAvaliacao.Name = "DGAvaliacao"
        Me.DGAvaliacao.ReadOnly = True
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAvaliacao.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DGAvaliacao.RowHeadersVisible = False
        Me.DGAvaliacao.RowHeadersWidth = 50
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAvaliacao.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DGAvaliacao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAvaliacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAvaliacao.Size = New System.Drawing.Size(640, 128)
        Me.DGAvaliacao.TabIndex = 0
        Me.DGAvaliacao.UseInternalPaging = False
        '
        'dgtAnoLetAvaliacao
        '
        Me.dgtAnoLetAvaliacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtAnoLetAvaliacao.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtAnoLetAvaliacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoLetAvaliacao.HeaderText = "Ano"
        Me.dgtAnoLetAvaliacao.Name = "dgtAnoLetAvaliacao"
        Me.dgtAnoLetAvaliacao.ReadOnly = True
        Me.dgtAnoLetAvaliacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoLetAvaliacao.Width = 55
        '
        'dgtAvaliacao
        '
        Me.dgtAvaliacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtAvaliacao.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtAvaliacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAvaliacao.HeaderText = "Avaliação Descritiva"
        Me.dgtAvaliacao.MinimumWidth = 220
        Me.dgtAvaliacao.Name = "dgtAvaliacao"
        Me.dgtAvaliacao.ReadOnly = True
        Me.dgtAvaliacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAvaliacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'dgtAvalicaoQuantitativa
        '
        Me.dgtAvalicaoQuantitativa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAvalicaoQuantitativa.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtAvalicaoQuantitativa.HeaderText = "Aval. Quantitativa"
        Me.dgtAvalicaoQuantitativa.Name = "dgtAvalicaoQuantitativa"
        Me.dgtAvalicaoQuantitativa.ReadOnly = True
        Me.dgtAvalicaoQuantitativa.Width = 120
        '
        'dgtDataAvaliacao
        '
        Me.dgtDataAvaliacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataAvaliacao.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtDataAvaliacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataAvaliacao.HeaderText = "Data"
        Me.dgtDataAvaliacao.MinimumWidth = 70
        Me.dgtDataAvaliacao.Name = "dgtDataAvaliacao"
        Me.dgtDataAvaliacao.ReadOnly = True
        Me.dgtDataAvaliacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataAvaliacao.Width = 72
        '
        'dgtIndice
        '
        Me.dgtIndice.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndice.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtIndice.HeaderText = "Escalão"
        Me.dgtIndice.Name = "dgtIndice"
        Me.dgtIndice.ReadOnly = True
        Me.dgtIndice.Width = 55
        '
        'dgtAvalMobiliza
        '
        Me.dgtAvalMobiliza.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAvalMobiliza.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtAvalMobiliza.HeaderText = "Escalão Mobiliza"
        Me.dgtAvalMobiliza.Name = "dgtAvalMobiliza"
        Me.dgtAvalMobiliza.ReadOnly = True
        Me.dgtAvalMobiliza.Width = 110
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = " "
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 15
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn7.HeaderText = " "
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 15
        '
        'GBRecuperacao
        '
        Me.GBRecuperacao.Controls.Add(Label13)
        Me.GBRecuperacao.Controls.Add(Me.txtArt74)
        Me.GBRecuperacao.Controls.Add(Label12)
        Me.GBRecuperacao.Controls.Add(Me.txtTrans)
        Me.GBRecuperacao.Controls.Add(Label11)
        Me.GBRecuperacao.Controls.Add(Me.txtP2)
        Me.GBRecuperacao.Controls.Add(Me.txtP1)
        Me.GBRecuperacao.Controls.Add(Label18)
        Me.GBRecuperacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GBRecuperacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBRecuperacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBRecuperacao.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GBRecuperacao.Location = New System.Drawing.Point(0, 0)
        Me.GBRecuperacao.Name = "GBRecuperacao"
        Me.GBRecuperacao.Size = New System.Drawing.Size(646, 119)
        Me.GBRecuperacao.TabIndex = 5
        Me.GBRecuperacao.TabStop = False
        Me.GBRecuperacao.Text = "Recuperação de tempo de serviço congelado"
        '
        'txtArt74
        '
        Me.txtArt74.AllowDrag = False
        Me.txtArt74.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtArt74.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtArt74.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtArt74.ForeColor = System.Drawing.Color.DimGray
        Me.txtArt74.Location = New System.Drawing.Point(576, 91)
        Me.txtArt74.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtArt74.MaxLength = 8
        Me.txtArt74.Name = "txtArt74"
        Me.txtArt74.ReadOnly = True
        Me.txtArt74.Size = New System.Drawing.Size(62, 20)
        Me.txtArt74.TabIndex = 0
        Me.txtArt74.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTrans
        '
        Me.txtTrans.AllowDrag = False
        Me.txtTrans.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTrans.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTrans.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTrans.ForeColor = System.Drawing.Color.DimGray
        Me.txtTrans.Location = New System.Drawing.Point(576, 65)
        Me.txtTrans.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTrans.MaxLength = 8
        Me.txtTrans.Name = "txtTrans"
        Me.txtTrans.ReadOnly = True
        Me.txtTrans.Size = New System.Drawing.Size(62, 20)
        Me.txtTrans.TabIndex = 0
        Me.txtTrans.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtP2
        '
        Me.txtP2.AllowDrag = False
        Me.txtP2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtP2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtP2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtP2.ForeColor = System.Drawing.Color.DimGray
        Me.txtP2.Location = New System.Drawing.Point(576, 40)
        Me.txtP2.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtP2.MaxLength = 8
        Me.txtP2.Name = "txtP2"
        Me.txtP2.ReadOnly = True
        Me.txtP2.Size = New System.Drawing.Size(62, 20)
        Me.txtP2.TabIndex = 0
        Me.txtP2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtP1
        '
        Me.txtP1.AllowDrag = False
        Me.txtP1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtP1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtP1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtP1.ForeColor = System.Drawing.Color.DimGray
        Me.txtP1.Location = New System.Drawing.Point(576, 17)
        Me.txtP1.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtP1.MaxLength = 8
        Me.txtP1.Name = "txtP1"
        Me.txtP1.ReadOnly = True
        Me.txtP1.Size = New System.Drawing.Size(62, 20)
        Me.txtP1.TabIndex = 0
        Me.txtP1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'pnlTempoServico
        '
        Me.pnlTempoServico.Controls.Add(Me.gbPercurso)
        Me.pnlTempoServico.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.pnlTempoServico.Location = New System.Drawing.Point(355, 0)
        Me.pnlTempoServico.Name = "pnlTempoServico"
        Me.pnlTempoServico.Size = New System.Drawing.Size(662, 231)
        Me.pnlTempoServico.TabIndex = 0
        '
        'gbPercurso
        '
        Me.gbPercurso.Controls.Add(Me.DGTempoServico)
        Me.gbPercurso.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.gbPercurso.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbPercurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPercurso.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.gbPercurso.Location = New System.Drawing.Point(0, 0)
        Me.gbPercurso.Name = "gbPercurso"
        Me.gbPercurso.Size = New System.Drawing.Size(662, 231)
        Me.gbPercurso.TabIndex = 3
        Me.gbPercurso.TabStop = False
        Me.gbPercurso.Text = "Percurso"
        '
        'DGTempoServico
        '
        Me.DGTempoServico.AllowDrag = False
        Me.DGTempoServico.AllowUserToAddRows = False
        Me.DGTempoServico.AllowUserToDeleteRows = False
        Me.DGTempoServico.AllowUserToResizeColumns = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTempoServico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.DGTempoServico.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGTempoServico.BackgroundColor = System.Drawing.Color.White
        Me.DGTempoServico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGTempoServico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGTempoServico.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.FromArgb(36, 152, 241)
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTempoServico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGTempoServico.ColumnHeadersHeight = 26
        Me.DGTempoServico.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLectivoTempoServico, Me.dgtDataInicio, Me.dgtDataTermo, Me.dgtEscolaR, Me.dgtGrupoR, Me.dgtHorasSemanais, Me.dgtAntiguidade, Me.dgtAposentacao, Me.dgtProgressao, Me.dgtAntesProfissionalizacao, Me.dgtDepoisProfissionalizacao, Me.txtPK_PessoalTempoServico, DataGridViewTextBoxColumn2})
        Me.DGTempoServico.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGTempoServico.ItemsPerPage = 30
        Me.DGTempoServico.Location = New System.Drawing.Point(3, 17)
        Me.DGTempoServico.Margin = New Gizmox.WebGUI.Forms.Padding(2)
        Me.DGTempoServico.Name = "DGTempoServico"
        Me.DGTempoServico.ReadOnly = True
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTempoServico.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DGTempoServico.RowHeadersVisible = False
        Me.DGTempoServico.RowHeadersWidth = 50
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGTempoServico.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DGTempoServico.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTempoServico.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTempoServico.Size = New System.Drawing.Size(656, 211)
        Me.DGTempoServico.TabIndex = 0
        Me.DGTempoServico.UseInternalPaging = False
        '
        'dgtAnoLectivoTempoServico
        '
        Me.dgtAnoLectivoTempoServico.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtAnoLectivoTempoServico.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtAnoLectivoTempoServico.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoLectivoTempoServico.HeaderText = "Ano"
        Me.dgtAnoLectivoTempoServico.MinimumWidth = 57
        Me.dgtAnoLectivoTempoServico.Name = "dgtAnoLectivoTempoServico"
        Me.dgtAnoLectivoTempoServico.ReadOnly = True
        Me.dgtAnoLectivoTempoServico.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoLectivoTempoServico.Width = 57
        '
        'dgtDataInicio
        '
        Me.dgtDataInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtDataInicio.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgtDataInicio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataInicio.HeaderText = "Início"
        Me.dgtDataInicio.MinimumWidth = 10
        Me.dgtDataInicio.Name = "dgtDataInicio"
        Me.dgtDataInicio.ReadOnly = True
        Me.dgtDataInicio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataInicio.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataInicio.Width = 65
        '
        'dgtDataTermo
        '
        Me.dgtDataTermo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataTermo.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgtDataTermo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataTermo.HeaderText = "Termo"
        Me.dgtDataTermo.Name = "dgtDataTermo"
        Me.dgtDataTermo.ReadOnly = True
        Me.dgtDataTermo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataTermo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataTermo.Width = 65
        '
        'dgtEscolaR
        '
        Me.dgtEscolaR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle35.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.dgtEscolaR.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtEscolaR.HeaderText = "Escola"
        Me.dgtEscolaR.Name = "dgtEscolaR"
        Me.dgtEscolaR.ReadOnly = True
        '
        'dgtGrupoR
        '
        Me.dgtGrupoR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtGrupoR.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgtGrupoR.HeaderText = "Grupo"
        Me.dgtGrupoR.Name = "dgtGrupoR"
        Me.dgtGrupoR.ReadOnly = True
        Me.dgtGrupoR.ToolTipText = "Grupo Docência"
        Me.dgtGrupoR.Width = 45
        '
        'dgtHorasSemanais
        '
        Me.dgtHorasSemanais.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasSemanais.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgtHorasSemanais.HeaderText = "Horas"
        Me.dgtHorasSemanais.Name = "dgtHorasSemanais"
        Me.dgtHorasSemanais.ReadOnly = True
        Me.dgtHorasSemanais.ToolTipText = "Horas Semanais"
        Me.dgtHorasSemanais.Width = 40
        '
        'dgtAntiguidade
        '
        Me.dgtAntiguidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAntiguidade.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgtAntiguidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAntiguidade.HeaderText = "Antiguidade"
        Me.dgtAntiguidade.MinimumWidth = 60
        Me.dgtAntiguidade.Name = "dgtAntiguidade"
        Me.dgtAntiguidade.ReadOnly = True
        Me.dgtAntiguidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAntiguidade.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAntiguidade.ToolTipText = "Antiguidade"
        Me.dgtAntiguidade.Width = 85
        '
        'dgtAposentacao
        '
        Me.dgtAposentacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle39.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAposentacao.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgtAposentacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAposentacao.HeaderText = "Aposentação"
        Me.dgtAposentacao.MinimumWidth = 60
        Me.dgtAposentacao.Name = "dgtAposentacao"
        Me.dgtAposentacao.ReadOnly = True
        Me.dgtAposentacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAposentacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAposentacao.ToolTipText = "Aposentação"
        Me.dgtAposentacao.Width = 85
        '
        'dgtProgressao
        '
        Me.dgtProgressao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProgressao.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgtProgressao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProgressao.HeaderText = "Progressão"
        Me.dgtProgressao.MinimumWidth = 60
        Me.dgtProgressao.Name = "dgtProgressao"
        Me.dgtProgressao.ReadOnly = True
        Me.dgtProgressao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProgressao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtProgressao.ToolTipText = "Progressão"
        Me.dgtProgressao.Width = 85
        '
        'dgtAntesProfissionalizacao
        '
        Me.dgtAntesProfissionalizacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAntesProfissionalizacao.DefaultCellStyle = DataGridViewCellStyle41
        Me.dgtAntesProfissionalizacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAntesProfissionalizacao.HeaderText = "Antes Prof."
        Me.dgtAntesProfissionalizacao.MinimumWidth = 56
        Me.dgtAntesProfissionalizacao.Name = "dgtAntesProfissionalizacao"
        Me.dgtAntesProfissionalizacao.ReadOnly = True
        Me.dgtAntesProfissionalizacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAntesProfissionalizacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAntesProfissionalizacao.ToolTipText = "Antes Profissionalização"
        Me.dgtAntesProfissionalizacao.Width = 85
        '
        'dgtDepoisProfissionalizacao
        '
        Me.dgtDepoisProfissionalizacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDepoisProfissionalizacao.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgtDepoisProfissionalizacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDepoisProfissionalizacao.HeaderText = "Depois Prof."
        Me.dgtDepoisProfissionalizacao.MinimumWidth = 56
        Me.dgtDepoisProfissionalizacao.Name = "dgtDepoisProfissionalizacao"
        Me.dgtDepoisProfissionalizacao.ReadOnly = True
        Me.dgtDepoisProfissionalizacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDepoisProfissionalizacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDepoisProfissionalizacao.ToolTipText = "Depois Profissionalização"
        Me.dgtDepoisProfissionalizacao.Width = 85
        '
        'txtPK_PessoalTempoServico
        '
        Me.txtPK_PessoalTempoServico.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.txtPK_PessoalTempoServico.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.txtPK_PessoalTempoServico.Name = "txtPK_PessoalTempoServico"
        Me.txtPK_PessoalTempoServico.ReadOnly = True
        Me.txtPK_PessoalTempoServico.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.txtPK_PessoalTempoServico.Visible = False
        Me.txtPK_PessoalTempoServico.Width = 5
        '
        'pnlDocentes
        '
        Me.pnlDocentes.Controls.Add(Me.Panel3)
        Me.pnlDocentes.Controls.Add(Me.pnlPesquisa)
        Me.pnlDocentes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.pnlDocentes.Location = New System.Drawing.Point(0, 0)
        Me.pnlDocentes.Name = "pnlDocentes"
        Me.TableLayoutPanel2.SetRowSpan(Me.pnlDocentes, 3)
        Me.pnlDocentes.Size = New System.Drawing.Size(346, 559)
        Me.pnlDocentes.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DGListaProfessores)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 58)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(346, 501)
        Me.Panel3.TabIndex = 1
        '
        'DGListaProfessores
        '
        Me.DGListaProfessores.AllowDrag = False
        Me.DGListaProfessores.AllowUserToAddRows = False
        Me.DGListaProfessores.AllowUserToDeleteRows = False
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle43.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle43
        Me.DGListaProfessores.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGListaProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle44.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.DGListaProfessores.ColumnHeadersHeight = 26
        Me.DGListaProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome})
        Me.DGListaProfessores.DisableNavigation = True
        Me.DGListaProfessores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaProfessores.Location = New System.Drawing.Point(0, 0)
        Me.DGListaProfessores.MultiSelect = False
        Me.DGListaProfessores.Name = "DGListaProfessores"
        Me.DGListaProfessores.ReadOnly = True
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle45.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.DGListaProfessores.RowHeadersVisible = False
        Me.DGListaProfessores.RowHeadersWidth = 50
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle46.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGListaProfessores.RowsDefaultCellStyle = DataGridViewCellStyle46
        Me.DGListaProfessores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaProfessores.Size = New System.Drawing.Size(346, 501)
        Me.DGListaProfessores.TabIndex = 0
        Me.DGListaProfessores.UseInternalPaging = False
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle47.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle47.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle47
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 50
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle48.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle48.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'pnlPesquisa
        '
        Me.pnlPesquisa.Controls.Add(Me.btValidacao)
        Me.pnlPesquisa.Controls.Add(Me.chkInativo)
        Me.pnlPesquisa.Controls.Add(Me.TxtNumeroProcesso)
        Me.pnlPesquisa.Controls.Add(Me.Label1)
        Me.pnlPesquisa.Controls.Add(Me.btnPesquisa)
        Me.pnlPesquisa.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.pnlPesquisa.Location = New System.Drawing.Point(0, 0)
        Me.pnlPesquisa.Name = "pnlPesquisa"
        Me.pnlPesquisa.Size = New System.Drawing.Size(346, 58)
        Me.pnlPesquisa.TabIndex = 0
        '
        'chkInativo
        '
        Me.chkInativo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInativo.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.chkInativo.Location = New System.Drawing.Point(70, 33)
        Me.chkInativo.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkInativo.Name = "chkInativo"
        Me.chkInativo.Size = New System.Drawing.Size(71, 24)
        Me.chkInativo.TabIndex = 1
        Me.chkInativo.Text = "Inactivo"
        '
        'TxtNumeroProcesso
        '
        Me.TxtNumeroProcesso.AllowDrag = False
        Me.TxtNumeroProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtNumeroProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtNumeroProcesso.ForeColor = System.Drawing.Color.Gray
        Me.TxtNumeroProcesso.Location = New System.Drawing.Point(68, 11)
        Me.TxtNumeroProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtNumeroProcesso.Name = "TxtNumeroProcesso"
        Me.TxtNumeroProcesso.Size = New System.Drawing.Size(219, 20)
        Me.TxtNumeroProcesso.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Procurar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPesquisa
        '
        Me.btnPesquisa.CustomTemplate = "BtPesquisar Size21"
        Me.btnPesquisa.Location = New System.Drawing.Point(301, 9)
        Me.btnPesquisa.Name = "btnPesquisa"
        Me.btnPesquisa.Size = New System.Drawing.Size(22, 22)
        Me.btnPesquisa.TabIndex = 1
        Me.btnPesquisa.Text = "P"
        '
        'pnlPrincipal
        '
        Me.pnlPrincipal.AutoScroll = True
        Me.pnlPrincipal.Controls.Add(Me.TableLayoutPanel2)
        Me.pnlPrincipal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.pnlPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.pnlPrincipal.Name = "pnlPrincipal"
        Me.pnlPrincipal.Size = New System.Drawing.Size(1017, 559)
        Me.pnlPrincipal.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 346.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 9.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.pnlDadosRestantes, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.pnlDocentes, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pnlTempoServico, 2, 0)
        Me.TableLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 320.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1017, 559)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'btValidacao
        '
        Me.btValidacao.BackColor = System.Drawing.Color.White
        Me.btValidacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btValidacao.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.btValidacao.Location = New System.Drawing.Point(148, 34)
        Me.btValidacao.Name = "btValidacao"
        Me.btValidacao.Size = New System.Drawing.Size(196, 22)
        Me.btValidacao.TabIndex = 1
        Me.btValidacao.Text = "Relatório de validação de dados"
        '
        'MenuPessoalIgefe
        '
        Me.Controls.Add(Me.pnlPrincipal)
        Me.Location = New System.Drawing.Point(0, -33)
        Me.Size = New System.Drawing.Size(1017, 559)
        Me.pnlDadosRestantes.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGAulas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAccoesFormacao.ResumeLayout(False)
        CType(Me.DGAccoesFormacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAvaliacao.ResumeLayout(False)
        CType(Me.DGAvaliacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBRecuperacao.ResumeLayout(False)
        Me.pnlTempoServico.ResumeLayout(False)
        Me.gbPercurso.ResumeLayout(False)
        CType(Me.DGTempoServico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocentes.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPesquisa.ResumeLayout(False)
        Me.pnlPrincipal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
