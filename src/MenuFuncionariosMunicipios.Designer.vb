Partial Class MenuFuncionariosMunicipios
    Inherits InovarMais.Core.Web.UserControlBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtDataFimOutros = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btListagemFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btOk = New Gizmox.WebGUI.Forms.Button()
        Me.txtDataInicioOutros = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btMedidata = New Gizmox.WebGUI.Forms.Button()
        Me.btLORRIRIA = New Gizmox.WebGUI.Forms.Button()
        Me.chkInativos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtDataInicioLORRIRIA = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDataFimLORRIRIA = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btListagemFaltasLORRIRIA = New Gizmox.WebGUI.Forms.Button()
        Me.btAbonadoNao = New Gizmox.WebGUI.Forms.Button()
        Me.btAbonadosSim = New Gizmox.WebGUI.Forms.Button()
        Me.btLigacaoFaltasLORRIRIA = New Gizmox.WebGUI.Forms.Button()
        Me.btListagemFaltasMedidata = New Gizmox.WebGUI.Forms.Button()
        Me.txtDataFimMedidata = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDataInicioMedidata = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btImportarMedidata = New Gizmox.WebGUI.Forms.Button()
        Me.txtDataInicioElo = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDataFimElo = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btListagemFaltasElo = New Gizmox.WebGUI.Forms.Button()
        Me.chkAtualizaFaltasNormal = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAtualizaFaltasMedidata = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAtualizaFaltasElo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAtualizaFaltasLORRIRIA = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.linkLElo = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btFerias = New Gizmox.WebGUI.Forms.Button()
        Me.btFeriasCSV = New Gizmox.WebGUI.Forms.Button()
        Me.lblTotalFuncionarios = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalFuncionariosAte = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.linkLAIRC = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.linkLMedidata = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.chkAbonados = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGFuncionarios = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumMunicipio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtExpImp = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Dim panel3 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        panel3.Location = New System.Drawing.Point(690, 38)
        panel3.Name = "Panel3"
        panel3.Size = New System.Drawing.Size(294, 193)
        panel3.TabIndex = 0
        '
        'txtDataFimOutros
        '
        Me.txtDataFimOutros.AllowDrag = False
        Me.txtDataFimOutros.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataFimOutros.CustomStyle = "Masked"
        Me.txtDataFimOutros.Location = New System.Drawing.Point(263, 83)
        Me.txtDataFimOutros.Mask = "##-##-####"
        Me.txtDataFimOutros.Name = "txtDataFimOutros"
        Me.txtDataFimOutros.Size = New System.Drawing.Size(69, 20)
        Me.txtDataFimOutros.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataFimOutros, "Data de fim")
        Me.txtDataFimOutros.Visible = False
        '
        'btListagemFaltas
        '
        Me.btListagemFaltas.BackColor = System.Drawing.Color.White
        Me.btListagemFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemFaltas.Location = New System.Drawing.Point(338, 80)
        Me.btListagemFaltas.Name = "btListagemFaltas"
        Me.btListagemFaltas.Size = New System.Drawing.Size(52, 25)
        Me.btListagemFaltas.TabIndex = 0
        Me.btListagemFaltas.Text = "Gerar"
        Me.ToolTip1.SetToolTip(Me.btListagemFaltas, "Gerar listagem de faltas a exportar")
        Me.btListagemFaltas.Visible = False
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(510, 38)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(20, 15)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar Todos")
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btOk.Location = New System.Drawing.Point(14, 20)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(231, 24)
        Me.btOk.TabIndex = 0
        Me.btOk.Text = "Exportar Dados Iniciais"
        Me.ToolTip1.SetToolTip(Me.btOk, "Exportar Registos")
        '
        'txtDataInicioOutros
        '
        Me.txtDataInicioOutros.AllowDrag = False
        Me.txtDataInicioOutros.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataInicioOutros.CustomStyle = "Masked"
        Me.txtDataInicioOutros.Location = New System.Drawing.Point(149, 83)
        Me.txtDataInicioOutros.Mask = "##-##-####"
        Me.txtDataInicioOutros.Name = "txtDataInicioOutros"
        Me.txtDataInicioOutros.Size = New System.Drawing.Size(69, 20)
        Me.txtDataInicioOutros.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataInicioOutros, "Data de início")
        Me.txtDataInicioOutros.Visible = False
        '
        'btMedidata
        '
        Me.btMedidata.BackColor = System.Drawing.Color.White
        Me.btMedidata.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMedidata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btMedidata.Location = New System.Drawing.Point(13, 24)
        Me.btMedidata.Name = "btMedidata"
        Me.btMedidata.Size = New System.Drawing.Size(208, 24)
        Me.btMedidata.TabIndex = 0
        Me.btMedidata.Text = "Exportar Dados Iniciais"
        Me.ToolTip1.SetToolTip(Me.btMedidata, "Exportar Registos para a plataforma da Medidata")
        '
        'btLORRIRIA
        '
        Me.btLORRIRIA.BackColor = System.Drawing.Color.White
        Me.btLORRIRIA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLORRIRIA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btLORRIRIA.Location = New System.Drawing.Point(13, 26)
        Me.btLORRIRIA.Name = "btLORRIRIA"
        Me.btLORRIRIA.Size = New System.Drawing.Size(208, 24)
        Me.btLORRIRIA.TabIndex = 0
        Me.btLORRIRIA.Text = "Exportar Dados Iniciais"
        Me.ToolTip1.SetToolTip(Me.btLORRIRIA, "Exportar Registos para a plataforma LORRIRIA")
        '
        'chkInativos
        '
        Me.chkInativos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInativos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkInativos.Location = New System.Drawing.Point(8, 3)
        Me.chkInativos.Name = "chkInativos"
        Me.chkInativos.Size = New System.Drawing.Size(207, 24)
        Me.chkInativos.TabIndex = 1
        Me.chkInativos.Text = "Incluir funcionários inativos"
        Me.ToolTip1.SetToolTip(Me.chkInativos, "Incluir na listagem os funcionários que estão inativos")
        '
        'txtDataInicioLORRIRIA
        '
        Me.txtDataInicioLORRIRIA.AllowDrag = False
        Me.txtDataInicioLORRIRIA.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataInicioLORRIRIA.CustomStyle = "Masked"
        Me.txtDataInicioLORRIRIA.Location = New System.Drawing.Point(152, 57)
        Me.txtDataInicioLORRIRIA.Mask = "##-##-####"
        Me.txtDataInicioLORRIRIA.Name = "txtDataInicioLORRIRIA"
        Me.txtDataInicioLORRIRIA.Size = New System.Drawing.Size(69, 20)
        Me.txtDataInicioLORRIRIA.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataInicioLORRIRIA, "Data de início")
        '
        'txtDataFimLORRIRIA
        '
        Me.txtDataFimLORRIRIA.AllowDrag = False
        Me.txtDataFimLORRIRIA.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataFimLORRIRIA.CustomStyle = "Masked"
        Me.txtDataFimLORRIRIA.Location = New System.Drawing.Point(261, 57)
        Me.txtDataFimLORRIRIA.Mask = "##-##-####"
        Me.txtDataFimLORRIRIA.Name = "txtDataFimLORRIRIA"
        Me.txtDataFimLORRIRIA.Size = New System.Drawing.Size(69, 20)
        Me.txtDataFimLORRIRIA.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataFimLORRIRIA, "Data de fim")
        '
        'btListagemFaltasLORRIRIA
        '
        Me.btListagemFaltasLORRIRIA.BackColor = System.Drawing.Color.White
        Me.btListagemFaltasLORRIRIA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemFaltasLORRIRIA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemFaltasLORRIRIA.Location = New System.Drawing.Point(337, 54)
        Me.btListagemFaltasLORRIRIA.Name = "btListagemFaltasLORRIRIA"
        Me.btListagemFaltasLORRIRIA.Size = New System.Drawing.Size(52, 25)
        Me.btListagemFaltasLORRIRIA.TabIndex = 0
        Me.btListagemFaltasLORRIRIA.Text = "Gerar"
        Me.ToolTip1.SetToolTip(Me.btListagemFaltasLORRIRIA, "Gerar listagem de faltas a exportar")
        '
        'btAbonadoNao
        '
        Me.btAbonadoNao.BackColor = System.Drawing.Color.White
        Me.btAbonadoNao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAbonadoNao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAbonadoNao.Location = New System.Drawing.Point(539, 446)
        Me.btAbonadoNao.Name = "btAbonadoNao"
        Me.btAbonadoNao.Size = New System.Drawing.Size(230, 24)
        Me.btAbonadoNao.TabIndex = 0
        Me.btAbonadoNao.Text = "Colocar como não abonados na escola"
        Me.ToolTip1.SetToolTip(Me.btAbonadoNao, "Colocar funcionários assinaladas como não sendo abonados pela escola.")
        '
        'btAbonadosSim
        '
        Me.btAbonadosSim.BackColor = System.Drawing.Color.White
        Me.btAbonadosSim.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAbonadosSim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAbonadosSim.Location = New System.Drawing.Point(778, 446)
        Me.btAbonadosSim.Name = "btAbonadosSim"
        Me.btAbonadosSim.Size = New System.Drawing.Size(230, 24)
        Me.btAbonadosSim.TabIndex = 0
        Me.btAbonadosSim.Text = "Colocar como abonados na escola"
        Me.ToolTip1.SetToolTip(Me.btAbonadosSim, "Colocar funcionários assinaladas como sendo abonados pela escola.")
        '
        'btLigacaoFaltasLORRIRIA
        '
        Me.btLigacaoFaltasLORRIRIA.BackColor = System.Drawing.Color.White
        Me.btLigacaoFaltasLORRIRIA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLigacaoFaltasLORRIRIA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btLigacaoFaltasLORRIRIA.Location = New System.Drawing.Point(400, 48)
        Me.btLigacaoFaltasLORRIRIA.Name = "btLigacaoFaltasLORRIRIA"
        Me.btLigacaoFaltasLORRIRIA.Size = New System.Drawing.Size(66, 36)
        Me.btLigacaoFaltasLORRIRIA.TabIndex = 0
        Me.btLigacaoFaltasLORRIRIA.Text = "Códigos de faltas"
        Me.ToolTip1.SetToolTip(Me.btLigacaoFaltasLORRIRIA, "Tabela de equivalência de faltas com LORRIRIA")
        '
        'btListagemFaltasMedidata
        '
        Me.btListagemFaltasMedidata.BackColor = System.Drawing.Color.White
        Me.btListagemFaltasMedidata.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemFaltasMedidata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemFaltasMedidata.Location = New System.Drawing.Point(337, 52)
        Me.btListagemFaltasMedidata.Name = "btListagemFaltasMedidata"
        Me.btListagemFaltasMedidata.Size = New System.Drawing.Size(52, 25)
        Me.btListagemFaltasMedidata.TabIndex = 0
        Me.btListagemFaltasMedidata.Text = "Gerar"
        Me.ToolTip1.SetToolTip(Me.btListagemFaltasMedidata, "Gerar listagem de faltas a exportar")
        '
        'txtDataFimMedidata
        '
        Me.txtDataFimMedidata.AllowDrag = False
        Me.txtDataFimMedidata.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataFimMedidata.CustomStyle = "Masked"
        Me.txtDataFimMedidata.Location = New System.Drawing.Point(261, 55)
        Me.txtDataFimMedidata.Mask = "##-##-####"
        Me.txtDataFimMedidata.Name = "txtDataFimMedidata"
        Me.txtDataFimMedidata.Size = New System.Drawing.Size(69, 20)
        Me.txtDataFimMedidata.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataFimMedidata, "Data de fim")
        '
        'txtDataInicioMedidata
        '
        Me.txtDataInicioMedidata.AllowDrag = False
        Me.txtDataInicioMedidata.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataInicioMedidata.CustomStyle = "Masked"
        Me.txtDataInicioMedidata.Location = New System.Drawing.Point(152, 55)
        Me.txtDataInicioMedidata.Mask = "##-##-####"
        Me.txtDataInicioMedidata.Name = "txtDataInicioMedidata"
        Me.txtDataInicioMedidata.Size = New System.Drawing.Size(69, 20)
        Me.txtDataInicioMedidata.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataInicioMedidata, "Data de início")
        '
        'btImportarMedidata
        '
        Me.btImportarMedidata.BackColor = System.Drawing.Color.White
        Me.btImportarMedidata.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImportarMedidata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImportarMedidata.Location = New System.Drawing.Point(239, 24)
        Me.btImportarMedidata.Name = "btImportarMedidata"
        Me.btImportarMedidata.Size = New System.Drawing.Size(150, 24)
        Me.btImportarMedidata.TabIndex = 0
        Me.btImportarMedidata.Text = "Importar Nº Munic."
        Me.ToolTip1.SetToolTip(Me.btImportarMedidata, "Importar/atualizar o número de municipio dos funcionários")
        '
        'txtDataInicioElo
        '
        Me.txtDataInicioElo.AllowDrag = False
        Me.txtDataInicioElo.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataInicioElo.CustomStyle = "Masked"
        Me.txtDataInicioElo.Location = New System.Drawing.Point(152, 15)
        Me.txtDataInicioElo.Mask = "##-##-####"
        Me.txtDataInicioElo.Name = "txtDataInicioElo"
        Me.txtDataInicioElo.Size = New System.Drawing.Size(69, 20)
        Me.txtDataInicioElo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataInicioElo, "Data de início")
        '
        'txtDataFimElo
        '
        Me.txtDataFimElo.AllowDrag = False
        Me.txtDataFimElo.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataFimElo.CustomStyle = "Masked"
        Me.txtDataFimElo.Location = New System.Drawing.Point(261, 15)
        Me.txtDataFimElo.Mask = "##-##-####"
        Me.txtDataFimElo.Name = "txtDataFimElo"
        Me.txtDataFimElo.Size = New System.Drawing.Size(69, 20)
        Me.txtDataFimElo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataFimElo, "Data de fim")
        '
        'btListagemFaltasElo
        '
        Me.btListagemFaltasElo.BackColor = System.Drawing.Color.White
        Me.btListagemFaltasElo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemFaltasElo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemFaltasElo.Location = New System.Drawing.Point(337, 12)
        Me.btListagemFaltasElo.Name = "btListagemFaltasElo"
        Me.btListagemFaltasElo.Size = New System.Drawing.Size(52, 25)
        Me.btListagemFaltasElo.TabIndex = 0
        Me.btListagemFaltasElo.Text = "Gerar"
        Me.ToolTip1.SetToolTip(Me.btListagemFaltasElo, "Gerar listagem de faltas a exportar")
        '
        'chkAtualizaFaltasNormal
        '
        Me.chkAtualizaFaltasNormal.Checked = True
        Me.chkAtualizaFaltasNormal.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkAtualizaFaltasNormal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtualizaFaltasNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtualizaFaltasNormal.Location = New System.Drawing.Point(14, 102)
        Me.chkAtualizaFaltasNormal.Name = "chkAtualizaFaltasNormal"
        Me.chkAtualizaFaltasNormal.Size = New System.Drawing.Size(191, 17)
        Me.chkAtualizaFaltasNormal.TabIndex = 1
        Me.chkAtualizaFaltasNormal.Text = "Assinalar faltas como exportadas"
        Me.ToolTip1.SetToolTip(Me.chkAtualizaFaltasNormal, "Assinalar as faltas como tendo sido exportadas para o municipio")
        '
        'chkAtualizaFaltasMedidata
        '
        Me.chkAtualizaFaltasMedidata.Checked = True
        Me.chkAtualizaFaltasMedidata.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkAtualizaFaltasMedidata.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtualizaFaltasMedidata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtualizaFaltasMedidata.Location = New System.Drawing.Point(15, 75)
        Me.chkAtualizaFaltasMedidata.Name = "chkAtualizaFaltasMedidata"
        Me.chkAtualizaFaltasMedidata.Size = New System.Drawing.Size(191, 17)
        Me.chkAtualizaFaltasMedidata.TabIndex = 1
        Me.chkAtualizaFaltasMedidata.Text = "Assinalar faltas como exportadas"
        Me.ToolTip1.SetToolTip(Me.chkAtualizaFaltasMedidata, "Assinalar as faltas como tendo sido exportadas para o municipio")
        '
        'chkAtualizaFaltasElo
        '
        Me.chkAtualizaFaltasElo.Checked = True
        Me.chkAtualizaFaltasElo.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkAtualizaFaltasElo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtualizaFaltasElo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtualizaFaltasElo.Location = New System.Drawing.Point(15, 38)
        Me.chkAtualizaFaltasElo.Name = "chkAtualizaFaltasElo"
        Me.chkAtualizaFaltasElo.Size = New System.Drawing.Size(191, 17)
        Me.chkAtualizaFaltasElo.TabIndex = 1
        Me.chkAtualizaFaltasElo.Text = "Assinalar faltas como exportadas"
        Me.ToolTip1.SetToolTip(Me.chkAtualizaFaltasElo, "Assinalar as faltas como tendo sido exportadas para o municipio")
        '
        'chkAtualizaFaltasLORRIRIA
        '
        Me.chkAtualizaFaltasLORRIRIA.Checked = True
        Me.chkAtualizaFaltasLORRIRIA.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkAtualizaFaltasLORRIRIA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtualizaFaltasLORRIRIA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtualizaFaltasLORRIRIA.Location = New System.Drawing.Point(15, 82)
        Me.chkAtualizaFaltasLORRIRIA.Name = "chkAtualizaFaltasLORRIRIA"
        Me.chkAtualizaFaltasLORRIRIA.Size = New System.Drawing.Size(191, 17)
        Me.chkAtualizaFaltasLORRIRIA.TabIndex = 1
        Me.chkAtualizaFaltasLORRIRIA.Text = "Assinalar faltas como exportadas"
        Me.ToolTip1.SetToolTip(Me.chkAtualizaFaltasLORRIRIA, "Assinalar as faltas como tendo sido exportadas para o municipio")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.btAbonadosSim)
        Me.Panel1.Controls.Add(Me.btAbonadoNao)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.chkAbonados)
        Me.Panel1.Controls.Add(Me.chkInativos)
        Me.Panel1.Controls.Add(Me.chkTodos)
        Me.Panel1.Controls.Add(Me.DGFuncionarios)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1019, 474)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDataInicioElo)
        Me.GroupBox4.Controls.Add(Me.chkAtualizaFaltasElo)
        Me.GroupBox4.Controls.Add(Me.txtDataFimElo)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.btListagemFaltasElo)
        Me.GroupBox4.Controls.Add(Me.linkLElo)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(539, 261)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(469, 56)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Dados para ELO"
        '
        'Label7
        '
        Me.Label7.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(14, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 19)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Listagem de faltas de"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(222, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 32)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Até"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'linkLElo
        '
        Me.linkLElo.AutoSize = True
        Me.linkLElo.ClientMode = False
        Me.linkLElo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.linkLElo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkLElo.LinkColor = System.Drawing.Color.Blue
        Me.linkLElo.Location = New System.Drawing.Point(414, 20)
        Me.linkLElo.Name = "linkLElo"
        Me.linkLElo.Size = New System.Drawing.Size(56, 13)
        Me.linkLElo.TabIndex = 0
        Me.linkLElo.TabStop = True
        Me.linkLElo.Text = "Ajuda ?"
        Me.linkLElo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDataInicioOutros)
        Me.GroupBox3.Controls.Add(Me.chkAtualizaFaltasNormal)
        Me.GroupBox3.Controls.Add(Me.btOk)
        Me.GroupBox3.Controls.Add(Me.btFerias)
        Me.GroupBox3.Controls.Add(Me.btFeriasCSV)
        Me.GroupBox3.Controls.Add(Me.lblTotalFuncionarios)
        Me.GroupBox3.Controls.Add(Me.txtDataFimOutros)
        Me.GroupBox3.Controls.Add(Me.lblTotalFuncionariosAte)
        Me.GroupBox3.Controls.Add(Me.btListagemFaltas)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(539, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(469, 121)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Dados para Outras Entidades"
        '
        'btFerias
        '
        Me.btFerias.BackColor = System.Drawing.Color.White
        Me.btFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFerias.Location = New System.Drawing.Point(15, 51)
        Me.btFerias.Name = "btFerias"
        Me.btFerias.Size = New System.Drawing.Size(168, 25)
        Me.btFerias.TabIndex = 0
        Me.btFerias.Text = "Gerar Mapa de Férias"
        '
        'btFeriasCSV
        '
        Me.btFeriasCSV.BackColor = System.Drawing.Color.White
        Me.btFeriasCSV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFeriasCSV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFeriasCSV.Location = New System.Drawing.Point(207, 51)
        Me.btFeriasCSV.Name = "btFeriasCSV"
        Me.btFeriasCSV.Size = New System.Drawing.Size(183, 25)
        Me.btFeriasCSV.TabIndex = 0
        Me.btFeriasCSV.Text = "Mapa de Férias (ficheiro csv)"
        '
        'lblTotalFuncionarios
        '
        Me.lblTotalFuncionarios.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblTotalFuncionarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFuncionarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalFuncionarios.Location = New System.Drawing.Point(12, 81)
        Me.lblTotalFuncionarios.Name = "lblTotalFuncionarios"
        Me.lblTotalFuncionarios.Size = New System.Drawing.Size(138, 20)
        Me.lblTotalFuncionarios.TabIndex = 0
        Me.lblTotalFuncionarios.Text = "Listagem de faltas de"
        Me.lblTotalFuncionarios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotalFuncionarios.Visible = False
        '
        'lblTotalFuncionariosAte
        '
        Me.lblTotalFuncionariosAte.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblTotalFuncionariosAte.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFuncionariosAte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalFuncionariosAte.Location = New System.Drawing.Point(221, 76)
        Me.lblTotalFuncionariosAte.Name = "lblTotalFuncionariosAte"
        Me.lblTotalFuncionariosAte.Size = New System.Drawing.Size(39, 32)
        Me.lblTotalFuncionariosAte.TabIndex = 0
        Me.lblTotalFuncionariosAte.Text = "Até"
        Me.lblTotalFuncionariosAte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTotalFuncionariosAte.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDataInicioLORRIRIA)
        Me.GroupBox2.Controls.Add(Me.chkAtualizaFaltasLORRIRIA)
        Me.GroupBox2.Controls.Add(Me.linkLAIRC)
        Me.GroupBox2.Controls.Add(Me.btLigacaoFaltasLORRIRIA)
        Me.GroupBox2.Controls.Add(Me.btListagemFaltasLORRIRIA)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtDataFimLORRIRIA)
        Me.GroupBox2.Controls.Add(Me.btLORRIRIA)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(539, 323)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(469, 103)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Dados para LORRIRIA"
        '
        'linkLAIRC
        '
        Me.linkLAIRC.AutoSize = True
        Me.linkLAIRC.ClientMode = False
        Me.linkLAIRC.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.linkLAIRC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkLAIRC.LinkColor = System.Drawing.Color.Blue
        Me.linkLAIRC.Location = New System.Drawing.Point(414, 11)
        Me.linkLAIRC.Name = "linkLAIRC"
        Me.linkLAIRC.Size = New System.Drawing.Size(56, 13)
        Me.linkLAIRC.TabIndex = 0
        Me.linkLAIRC.TabStop = True
        Me.linkLAIRC.Text = "Ajuda ?"
        Me.linkLAIRC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(222, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 32)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Até"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(14, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Listagem de faltas de"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDataInicioMedidata)
        Me.GroupBox1.Controls.Add(Me.chkAtualizaFaltasMedidata)
        Me.GroupBox1.Controls.Add(Me.btImportarMedidata)
        Me.GroupBox1.Controls.Add(Me.txtDataFimMedidata)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btListagemFaltasMedidata)
        Me.GroupBox1.Controls.Add(Me.linkLMedidata)
        Me.GroupBox1.Controls.Add(Me.btMedidata)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(539, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(469, 93)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Dados para Medidata"
        '
        'Label4
        '
        Me.Label4.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(14, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 19)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Listagem de faltas de"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(222, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 32)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Até"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'linkLMedidata
        '
        Me.linkLMedidata.AutoSize = True
        Me.linkLMedidata.ClientMode = False
        Me.linkLMedidata.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.linkLMedidata.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkLMedidata.LinkColor = System.Drawing.Color.Blue
        Me.linkLMedidata.Location = New System.Drawing.Point(414, 11)
        Me.linkLMedidata.Name = "linkLMedidata"
        Me.linkLMedidata.Size = New System.Drawing.Size(56, 13)
        Me.linkLMedidata.TabIndex = 0
        Me.linkLMedidata.TabStop = True
        Me.linkLMedidata.Text = "Ajuda ?"
        Me.linkLMedidata.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAbonados
        '
        Me.chkAbonados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbonados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAbonados.Location = New System.Drawing.Point(215, 3)
        Me.chkAbonados.Name = "chkAbonados"
        Me.chkAbonados.Size = New System.Drawing.Size(300, 24)
        Me.chkAbonados.TabIndex = 1
        Me.chkAbonados.Text = "Apenas funcionários abonados nesta escola"
        '
        'DGFuncionarios
        '
        Me.DGFuncionarios.AllowDrag = False
        Me.DGFuncionarios.AllowUserToAddRows = False
        Me.DGFuncionarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFuncionarios.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGFuncionarios.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGFuncionarios.BackgroundColor = System.Drawing.Color.White
        Me.DGFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGFuncionarios.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGFuncionarios.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFuncionarios.ColumnHeadersHeight = 26
        Me.DGFuncionarios.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNumMunicipio, Me.dgtNome, Me.dgtExpImp})
        Me.DGFuncionarios.DisableNavigation = True
        Me.DGFuncionarios.ItemsPerPage = 17
        Me.DGFuncionarios.Location = New System.Drawing.Point(0, 32)
        Me.DGFuncionarios.MultiSelect = False
        Me.DGFuncionarios.Name = "DGFuncionarios"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFuncionarios.RowHeadersVisible = False
        Me.DGFuncionarios.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGFuncionarios.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFuncionarios.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFuncionarios.Size = New System.Drawing.Size(531, 442)
        Me.DGFuncionarios.TabIndex = 0
        Me.DGFuncionarios.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Width = 60
        '
        'dgtNumMunicipio
        '
        Me.dgtNumMunicipio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumMunicipio.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNumMunicipio.HeaderText = "Nº Munic."
        Me.dgtNumMunicipio.Name = "dgtNumMunicipio"
        Me.dgtNumMunicipio.ReadOnly = True
        Me.dgtNumMunicipio.ToolTipText = "Número Municipio"
        Me.dgtNumMunicipio.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Funcionário"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.Width = 310
        '
        'dgtExpImp
        '
        Me.dgtExpImp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtExpImp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtExpImp.HeaderText = "Exportar"
        Me.dgtExpImp.Name = "dgtExpImp"
        Me.dgtExpImp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtExpImp.Width = 90
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(220, 100)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 32)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Até"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.BackColor = System.Drawing.SystemColors.Info
        Me.MaskedTextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MaskedTextBox2.ForeColor = System.Drawing.Color.Black
        Me.MaskedTextBox2.Location = New System.Drawing.Point(262, 107)
        Me.MaskedTextBox2.Mask = "##-##-####"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(69, 21)
        Me.MaskedTextBox2.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(11, 100)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 32)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Listagem de faltas de"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuFuncionariosMunicipios
        '
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(0, -30)
        Me.Size = New System.Drawing.Size(1019, 474)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
