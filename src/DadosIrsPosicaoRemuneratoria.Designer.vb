Partial Class DadosIrsPosicaoRemuneratoria
    Inherits Pessoal.UserControlWithAnoLectivo

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblSituacao As Gizmox.WebGUI.Forms.Label
        Dim lblEntradaEscola As Gizmox.WebGUI.Forms.Label
        Dim lblProvimento As Gizmox.WebGUI.Forms.Label
        Dim lblCategoriaProfissional As Gizmox.WebGUI.Forms.Label
        Dim lblVinculo As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle72 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        lblInicioTermoContrato = New Gizmox.WebGUI.Forms.Label()
        lblCodigoGrupo = New Gizmox.WebGUI.Forms.Label()
        lblEscolaOndeLecciona = New Gizmox.WebGUI.Forms.Label()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        grpSIOE = New Gizmox.WebGUI.Forms.GroupBox()
        cmbMotivoAlteracaoEntidadeOrigem = New Gizmox.WebGUI.Forms.ComboBox()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        cmbMotivoEntradaEntidadeExercicioFuncoes = New Gizmox.WebGUI.Forms.ComboBox()
        cmbTipoMudancaSituacao = New Gizmox.WebGUI.Forms.ComboBox()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        GBEstagiario = New Gizmox.WebGUI.Forms.GroupBox()
        btNovoEstagio = New Gizmox.WebGUI.Forms.Button()
        btApagarEstagio = New Gizmox.WebGUI.Forms.Button()
        DGProfEstagiario = New Gizmox.WebGUI.Forms.DataGridView()
        dgtEstagioSemestre = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtEstagioOrientador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        chkDocContrAposAposent = New Gizmox.WebGUI.Forms.CheckBox()
        lblDataProxProgressao = New Gizmox.WebGUI.Forms.Label()
        txtDataProximaProgressao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        btRecalcularDiasEscalao = New Gizmox.WebGUI.Forms.Button()
        txtAnosPermanenciaEscalao = New Gizmox.WebGUI.Forms.TextBox()
        lblAnosEscalao = New Gizmox.WebGUI.Forms.Label()
        txtVencimentoIndice = New Pessoal.TextBoxComVirgula()
        GBPosicaoTransitoria = New Gizmox.WebGUI.Forms.GroupBox()
        cmbIntervaloRemunTransitoria = New Gizmox.WebGUI.Forms.ComboBox()
        txtIndiceRemunTransitoria = New Gizmox.WebGUI.Forms.TextBox()
        txtDataPosicaoTransitoria = New Gizmox.WebGUI.Forms.MaskedTextBox()
        txtPosicaoTransitoria = New Pessoal.TextBoxComVirgula()
        PAAcumulacao = New Gizmox.WebGUI.Forms.Panel()
        PASubstituicao = New Gizmox.WebGUI.Forms.Panel()
        txtSubstFim = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        txtSubstInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        txtNIFSubstitui = New Gizmox.WebGUI.Forms.TextBox()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        cmbSubstTemporaria = New Gizmox.WebGUI.Forms.ComboBox()
        txtAcumulacao = New Gizmox.WebGUI.Forms.TextBox()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        lbIndice = New Gizmox.WebGUI.Forms.Label()
        txtIndice = New Gizmox.WebGUI.Forms.TextBox()
        DGTabelaRemuneratoria = New Gizmox.WebGUI.Forms.DataGridView()
        dgtPosicaoRemun = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtAnos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtIndice = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtAlteracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtModanca = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtPK_PessoalEscaloes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtFK_Escalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        cmbEscReposDefin = New Gizmox.WebGUI.Forms.ComboBox()
        lblDataReposicio = New Gizmox.WebGUI.Forms.Label()
        txtDataReposicionamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        txtDataCarreira = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CmbProvimento = New Gizmox.WebGUI.Forms.ComboBox()
        cmbQZPNovo = New Gizmox.WebGUI.Forms.ComboBox()
        ChkProfessorTitular = New Gizmox.WebGUI.Forms.CheckBox()
        btVinculoEntidade = New Gizmox.WebGUI.Forms.Button()
        btGrupoMusicaDanca = New Gizmox.WebGUI.Forms.Button()
        FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        txtDataEntrada = New Gizmox.WebGUI.Forms.MaskedTextBox()
        txtDataEntradaFPublica = New Gizmox.WebGUI.Forms.MaskedTextBox()
        flpInicioTermoContrato = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        txtDataInicioContrato = New Gizmox.WebGUI.Forms.MaskedTextBox()
        txtDataTermoContrato = New Gizmox.WebGUI.Forms.MaskedTextBox()
        cmbVinculo = New Gizmox.WebGUI.Forms.ComboBox()
        CmbCategoriaProfissional = New Gizmox.WebGUI.Forms.ComboBox()
        CmbEscolaOndeLecciona = New Gizmox.WebGUI.Forms.ComboBox()
        CmbSituacao = New Gizmox.WebGUI.Forms.ComboBox()
        btSituacao = New Gizmox.WebGUI.Forms.Button()
        CmbCodigoGrupo = New Gizmox.WebGUI.Forms.ComboBox()
        btAdicionarEscola = New Gizmox.WebGUI.Forms.Button()
        DataGridView1 = New Gizmox.WebGUI.Forms.DataGridView()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        cmbEstagioInstituicao = New Gizmox.WebGUI.Forms.ComboBox()
        lblSituacao = New Gizmox.WebGUI.Forms.Label()
        lblEntradaEscola = New Gizmox.WebGUI.Forms.Label()
        lblProvimento = New Gizmox.WebGUI.Forms.Label()
        lblCategoriaProfissional = New Gizmox.WebGUI.Forms.Label()
        lblVinculo = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Panel2.SuspendLayout()
        grpSIOE.SuspendLayout()
        GBEstagiario.SuspendLayout()
        CType(DGProfEstagiario, System.ComponentModel.ISupportInitialize).BeginInit()
        GBPosicaoTransitoria.SuspendLayout()
        PAAcumulacao.SuspendLayout()
        PASubstituicao.SuspendLayout()
        CType(DGTabelaRemuneratoria, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        FlowLayoutPanel2.SuspendLayout()
        flpInicioTermoContrato.SuspendLayout()
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInicioTermoContrato
        '
        lblInicioTermoContrato.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblInicioTermoContrato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicioTermoContrato.Location = New System.Drawing.Point(8, 207)
        lblInicioTermoContrato.Name = "lblInicioTermoContrato"
        lblInicioTermoContrato.Size = New System.Drawing.Size(134, 26)
        lblInicioTermoContrato.TabIndex = 0
        lblInicioTermoContrato.Text = "Inicio/Termo Contrato"
        lblInicioTermoContrato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCodigoGrupo
        '
        lblCodigoGrupo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblCodigoGrupo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblCodigoGrupo.Location = New System.Drawing.Point(10, 101)
        lblCodigoGrupo.Name = "lblCodigoGrupo"
        lblCodigoGrupo.Size = New System.Drawing.Size(110, 23)
        lblCodigoGrupo.TabIndex = 0
        lblCodigoGrupo.Text = "Código do Grupo"
        lblCodigoGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEscolaOndeLecciona
        '
        lblEscolaOndeLecciona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblEscolaOndeLecciona.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEscolaOndeLecciona.Location = New System.Drawing.Point(9, 153)
        lblEscolaOndeLecciona.Name = "lblEscolaOndeLecciona"
        lblEscolaOndeLecciona.Size = New System.Drawing.Size(127, 23)
        lblEscolaOndeLecciona.TabIndex = 0
        lblEscolaOndeLecciona.Text = "Escola onde Lecciona"
        lblEscolaOndeLecciona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Panel2.Controls.Add(grpSIOE)
        Panel2.Controls.Add(GBEstagiario)
        Panel2.Controls.Add(chkDocContrAposAposent)
        Panel2.Controls.Add(lblDataProxProgressao)
        Panel2.Controls.Add(txtDataProximaProgressao)
        Panel2.Controls.Add(btRecalcularDiasEscalao)
        Panel2.Controls.Add(txtAnosPermanenciaEscalao)
        Panel2.Controls.Add(lblAnosEscalao)
        Panel2.Controls.Add(txtVencimentoIndice)
        Panel2.Controls.Add(GBPosicaoTransitoria)
        Panel2.Controls.Add(PAAcumulacao)
        Panel2.Controls.Add(lbIndice)
        Panel2.Controls.Add(txtIndice)
        Panel2.Controls.Add(DGTabelaRemuneratoria)
        Panel2.Controls.Add(GroupBox1)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(0, 0)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(640, 570)
        Panel2.TabIndex = 3
        '
        'grpSIOE
        '
        grpSIOE.Controls.Add(cmbMotivoAlteracaoEntidadeOrigem)
        grpSIOE.Controls.Add(Label11)
        grpSIOE.Controls.Add(Label13)
        grpSIOE.Controls.Add(cmbMotivoEntradaEntidadeExercicioFuncoes)
        grpSIOE.Controls.Add(cmbTipoMudancaSituacao)
        grpSIOE.Controls.Add(Label12)
        grpSIOE.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        grpSIOE.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        grpSIOE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        grpSIOE.Location = New System.Drawing.Point(3, 357)
        grpSIOE.Name = "grpSIOE"
        grpSIOE.Size = New System.Drawing.Size(630, 100)
        grpSIOE.TabIndex = 0
        grpSIOE.TabStop = False
        grpSIOE.Text = "SIOE"
        '
        'cmbMotivoAlteracaoEntidadeOrigem
        '
        cmbMotivoAlteracaoEntidadeOrigem.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbMotivoAlteracaoEntidadeOrigem.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbMotivoAlteracaoEntidadeOrigem.DropDownWidth = 500
        cmbMotivoAlteracaoEntidadeOrigem.ForeColor = System.Drawing.Color.DimGray
        cmbMotivoAlteracaoEntidadeOrigem.Location = New System.Drawing.Point(325, 16)
        cmbMotivoAlteracaoEntidadeOrigem.MaxDropDownItems = 16
        cmbMotivoAlteracaoEntidadeOrigem.Name = "cmbMotivoAlteracaoEntidadeOrigem"
        cmbMotivoAlteracaoEntidadeOrigem.Size = New System.Drawing.Size(301, 25)
        cmbMotivoAlteracaoEntidadeOrigem.TabIndex = 0
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(7, 43)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(318, 21)
        Label11.TabIndex = 0
        Label11.Text = "Motivo de entrada na entidade de exercício de funções"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(7, 16)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(313, 21)
        Label13.TabIndex = 0
        Label13.Text = "Motivo de alteração da entidade de origem"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMotivoEntradaEntidadeExercicioFuncoes
        '
        cmbMotivoEntradaEntidadeExercicioFuncoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbMotivoEntradaEntidadeExercicioFuncoes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbMotivoEntradaEntidadeExercicioFuncoes.DropDownWidth = 500
        cmbMotivoEntradaEntidadeExercicioFuncoes.ForeColor = System.Drawing.Color.DimGray
        cmbMotivoEntradaEntidadeExercicioFuncoes.Location = New System.Drawing.Point(325, 43)
        cmbMotivoEntradaEntidadeExercicioFuncoes.MaxDropDownItems = 16
        cmbMotivoEntradaEntidadeExercicioFuncoes.Name = "cmbMotivoEntradaEntidadeExercicioFuncoes"
        cmbMotivoEntradaEntidadeExercicioFuncoes.Size = New System.Drawing.Size(301, 25)
        cmbMotivoEntradaEntidadeExercicioFuncoes.TabIndex = 0
        '
        'cmbTipoMudancaSituacao
        '
        cmbTipoMudancaSituacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbTipoMudancaSituacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbTipoMudancaSituacao.DropDownWidth = 500
        cmbTipoMudancaSituacao.ForeColor = System.Drawing.Color.DimGray
        cmbTipoMudancaSituacao.Location = New System.Drawing.Point(325, 70)
        cmbTipoMudancaSituacao.MaxDropDownItems = 16
        cmbTipoMudancaSituacao.Name = "cmbTipoMudancaSituacao"
        cmbTipoMudancaSituacao.Size = New System.Drawing.Size(301, 25)
        cmbTipoMudancaSituacao.TabIndex = 0
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(6, 70)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(313, 21)
        Label12.TabIndex = 0
        Label12.Text = "Tipo de mudança de situação"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBEstagiario
        '
        GBEstagiario.Controls.Add(cmbEstagioInstituicao)
        GBEstagiario.Controls.Add(Label10)
        GBEstagiario.Controls.Add(btNovoEstagio)
        GBEstagiario.Controls.Add(btApagarEstagio)
        GBEstagiario.Controls.Add(DGProfEstagiario)
        GBEstagiario.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GBEstagiario.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GBEstagiario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GBEstagiario.Location = New System.Drawing.Point(3, 458)
        GBEstagiario.Name = "GBEstagiario"
        GBEstagiario.Size = New System.Drawing.Size(630, 108)
        GBEstagiario.TabIndex = 0
        GBEstagiario.TabStop = False
        GBEstagiario.Text = " Professor Estagiário "
        '
        'btNovoEstagio
        '
        btNovoEstagio.BackColor = System.Drawing.Color.White
        btNovoEstagio.CustomTemplate = "BtAdicionar_Style"
        btNovoEstagio.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btNovoEstagio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btNovoEstagio.Location = New System.Drawing.Point(605, 23)
        btNovoEstagio.Name = "btNovoEstagio"
        btNovoEstagio.Size = New System.Drawing.Size(23, 25)
        btNovoEstagio.TabIndex = 1
        btNovoEstagio.Text = "+"
        ToolTip1.SetToolTip(btNovoEstagio, "Novo registo")
        '
        'btApagarEstagio
        '
        btApagarEstagio.BackColor = System.Drawing.Color.White
        btApagarEstagio.CustomTemplate = "BtApagar_Style"
        btApagarEstagio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btApagarEstagio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btApagarEstagio.Location = New System.Drawing.Point(605, 48)
        btApagarEstagio.Name = "btApagarEstagio"
        btApagarEstagio.Size = New System.Drawing.Size(23, 25)
        btApagarEstagio.TabIndex = 2
        btApagarEstagio.Text = "X"
        ToolTip1.SetToolTip(btApagarEstagio, "Apagar registo")
        '
        'DGProfEstagiario
        '
        DGProfEstagiario.AllowDrag = False
        DGProfEstagiario.AllowUserToAddRows = False
        DGProfEstagiario.AllowUserToDeleteRows = False
        DGProfEstagiario.AllowUserToResizeColumns = False
        DataGridViewCellStyle72.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle72.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DGProfEstagiario.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle72
        DGProfEstagiario.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DGProfEstagiario.BackgroundColor = System.Drawing.Color.White
        DGProfEstagiario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        DGProfEstagiario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        DGProfEstagiario.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle73.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle73.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DGProfEstagiario.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        DGProfEstagiario.ColumnHeadersHeight = 26
        DGProfEstagiario.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {dgtEstagioSemestre, dgtEstagioOrientador})
        DGProfEstagiario.ItemsPerPage = 30
        DGProfEstagiario.Location = New System.Drawing.Point(400, 25)
        DGProfEstagiario.Name = "DGProfEstagiario"
        DGProfEstagiario.ReadOnly = True
        DataGridViewCellStyle74.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle74.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DGProfEstagiario.RowHeadersDefaultCellStyle = DataGridViewCellStyle74
        DGProfEstagiario.RowHeadersVisible = False
        DGProfEstagiario.RowHeadersWidth = 50
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle75.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.Color.DimGray
        DGProfEstagiario.RowsDefaultCellStyle = DataGridViewCellStyle75
        DGProfEstagiario.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DGProfEstagiario.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        DGProfEstagiario.Size = New System.Drawing.Size(203, 81)
        DGProfEstagiario.TabIndex = 0
        DGProfEstagiario.UseInternalPaging = False
        '
        'dgtEstagioSemestre
        '
        dgtEstagioSemestre.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle76.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtEstagioSemestre.DefaultCellStyle = DataGridViewCellStyle76
        dgtEstagioSemestre.HeaderText = "Semestre"
        dgtEstagioSemestre.Name = "dgtEstagioSemestre"
        dgtEstagioSemestre.ReadOnly = True
        dgtEstagioSemestre.Width = 80
        '
        'dgtEstagioOrientador
        '
        dgtEstagioOrientador.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle77.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtEstagioOrientador.DefaultCellStyle = DataGridViewCellStyle77
        dgtEstagioOrientador.HeaderText = "Orientador"
        dgtEstagioOrientador.Name = "dgtEstagioOrientador"
        dgtEstagioOrientador.ReadOnly = True
        dgtEstagioOrientador.Width = 110
        '
        'chkDocContrAposAposent
        '
        chkDocContrAposAposent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        chkDocContrAposAposent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        chkDocContrAposAposent.Location = New System.Drawing.Point(384, 71)
        chkDocContrAposAposent.Name = "chkDocContrAposAposent"
        chkDocContrAposAposent.Size = New System.Drawing.Size(199, 19)
        chkDocContrAposAposent.TabIndex = 1
        chkDocContrAposAposent.Text = "Contratado após aposentação"
        chkDocContrAposAposent.Visible = False
        '
        'lblDataProxProgressao
        '
        lblDataProxProgressao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblDataProxProgressao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDataProxProgressao.Location = New System.Drawing.Point(322, 242)
        lblDataProxProgressao.Name = "lblDataProxProgressao"
        lblDataProxProgressao.Size = New System.Drawing.Size(145, 26)
        lblDataProxProgressao.TabIndex = 0
        lblDataProxProgressao.Text = "Data Prevista Progressão"
        lblDataProxProgressao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        lblDataProxProgressao.Visible = False
        '
        'txtDataProximaProgressao
        '
        txtDataProximaProgressao.AllowDrag = False
        txtDataProximaProgressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataProximaProgressao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataProximaProgressao.CustomStyle = "Masked"
        txtDataProximaProgressao.ForeColor = System.Drawing.Color.DimGray
        txtDataProximaProgressao.Location = New System.Drawing.Point(469, 244)
        txtDataProximaProgressao.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
        txtDataProximaProgressao.Mask = "##-##-####"
        txtDataProximaProgressao.Name = "txtDataProximaProgressao"
        txtDataProximaProgressao.Size = New System.Drawing.Size(69, 20)
        txtDataProximaProgressao.TabIndex = 1
        txtDataProximaProgressao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        txtDataProximaProgressao.Visible = False
        '
        'btRecalcularDiasEscalao
        '
        btRecalcularDiasEscalao.BackColor = System.Drawing.Color.White
        btRecalcularDiasEscalao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btRecalcularDiasEscalao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btRecalcularDiasEscalao.Location = New System.Drawing.Point(600, 215)
        btRecalcularDiasEscalao.Name = "btRecalcularDiasEscalao"
        btRecalcularDiasEscalao.Size = New System.Drawing.Size(20, 21)
        btRecalcularDiasEscalao.TabIndex = 1
        btRecalcularDiasEscalao.Text = "R"
        ToolTip1.SetToolTip(btRecalcularDiasEscalao, "Recalcular Dias de Permanência no Escalão")
        '
        'txtAnosPermanenciaEscalao
        '
        txtAnosPermanenciaEscalao.AllowDrag = False
        txtAnosPermanenciaEscalao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtAnosPermanenciaEscalao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtAnosPermanenciaEscalao.ForeColor = System.Drawing.Color.DimGray
        txtAnosPermanenciaEscalao.Location = New System.Drawing.Point(519, 216)
        txtAnosPermanenciaEscalao.MaxLength = 8
        txtAnosPermanenciaEscalao.Name = "txtAnosPermanenciaEscalao"
        txtAnosPermanenciaEscalao.Size = New System.Drawing.Size(78, 20)
        txtAnosPermanenciaEscalao.TabIndex = 1
        txtAnosPermanenciaEscalao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblAnosEscalao
        '
        lblAnosEscalao.AutoSize = True
        lblAnosEscalao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblAnosEscalao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblAnosEscalao.Location = New System.Drawing.Point(321, 220)
        lblAnosEscalao.Name = "lblAnosEscalao"
        lblAnosEscalao.Size = New System.Drawing.Size(76, 13)
        lblAnosEscalao.TabIndex = 0
        lblAnosEscalao.Text = "Dias de Permanência no Escalão"
        '
        'txtVencimentoIndice
        '
        txtVencimentoIndice.AllowDrag = False
        txtVencimentoIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtVencimentoIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtVencimentoIndice.ForeColor = System.Drawing.Color.DimGray
        txtVencimentoIndice.Location = New System.Drawing.Point(460, 35)
        txtVencimentoIndice.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        txtVencimentoIndice.MaxLength = 9
        txtVencimentoIndice.Name = "txtVencimentoIndice"
        txtVencimentoIndice.Size = New System.Drawing.Size(72, 20)
        txtVencimentoIndice.TabIndex = 1
        txtVencimentoIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        txtVencimentoIndice.Visible = False
        '
        'GBPosicaoTransitoria
        '
        GBPosicaoTransitoria.Controls.Add(cmbIntervaloRemunTransitoria)
        GBPosicaoTransitoria.Controls.Add(txtIndiceRemunTransitoria)
        GBPosicaoTransitoria.Controls.Add(txtDataPosicaoTransitoria)
        GBPosicaoTransitoria.Controls.Add(txtPosicaoTransitoria)
        GBPosicaoTransitoria.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GBPosicaoTransitoria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GBPosicaoTransitoria.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        GBPosicaoTransitoria.Location = New System.Drawing.Point(322, 171)
        GBPosicaoTransitoria.Name = "GBPosicaoTransitoria"
        GBPosicaoTransitoria.Size = New System.Drawing.Size(311, 41)
        GBPosicaoTransitoria.TabIndex = 4
        GBPosicaoTransitoria.TabStop = False
        GBPosicaoTransitoria.Text = "Posição Transitória"
        '
        'cmbIntervaloRemunTransitoria
        '
        cmbIntervaloRemunTransitoria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbIntervaloRemunTransitoria.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbIntervaloRemunTransitoria.DropDownWidth = 112
        cmbIntervaloRemunTransitoria.ForeColor = System.Drawing.Color.DimGray
        cmbIntervaloRemunTransitoria.Location = New System.Drawing.Point(5, 17)
        cmbIntervaloRemunTransitoria.MaxDropDownItems = 12
        cmbIntervaloRemunTransitoria.Name = "cmbIntervaloRemunTransitoria"
        cmbIntervaloRemunTransitoria.Size = New System.Drawing.Size(112, 25)
        cmbIntervaloRemunTransitoria.TabIndex = 0
        '
        'txtIndiceRemunTransitoria
        '
        txtIndiceRemunTransitoria.AllowDrag = False
        txtIndiceRemunTransitoria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtIndiceRemunTransitoria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtIndiceRemunTransitoria.ForeColor = System.Drawing.Color.DimGray
        txtIndiceRemunTransitoria.Location = New System.Drawing.Point(124, 17)
        txtIndiceRemunTransitoria.MaxLength = 4
        txtIndiceRemunTransitoria.Name = "txtIndiceRemunTransitoria"
        txtIndiceRemunTransitoria.Size = New System.Drawing.Size(35, 20)
        txtIndiceRemunTransitoria.TabIndex = 1
        txtIndiceRemunTransitoria.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataPosicaoTransitoria
        '
        txtDataPosicaoTransitoria.AllowDrag = False
        txtDataPosicaoTransitoria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataPosicaoTransitoria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataPosicaoTransitoria.CustomStyle = "Masked"
        txtDataPosicaoTransitoria.ForeColor = System.Drawing.Color.DimGray
        txtDataPosicaoTransitoria.Location = New System.Drawing.Point(237, 17)
        txtDataPosicaoTransitoria.Mask = "##-##-####"
        txtDataPosicaoTransitoria.Name = "txtDataPosicaoTransitoria"
        txtDataPosicaoTransitoria.Size = New System.Drawing.Size(69, 20)
        txtDataPosicaoTransitoria.TabIndex = 1
        txtDataPosicaoTransitoria.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtPosicaoTransitoria
        '
        txtPosicaoTransitoria.AllowDrag = False
        txtPosicaoTransitoria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtPosicaoTransitoria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtPosicaoTransitoria.ForeColor = System.Drawing.Color.DimGray
        txtPosicaoTransitoria.Location = New System.Drawing.Point(161, 17)
        txtPosicaoTransitoria.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        txtPosicaoTransitoria.MaxLength = 9
        txtPosicaoTransitoria.Name = "txtPosicaoTransitoria"
        txtPosicaoTransitoria.Size = New System.Drawing.Size(72, 20)
        txtPosicaoTransitoria.TabIndex = 1
        txtPosicaoTransitoria.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'PAAcumulacao
        '
        PAAcumulacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        PAAcumulacao.Controls.Add(PASubstituicao)
        PAAcumulacao.Controls.Add(Label2)
        PAAcumulacao.Controls.Add(cmbSubstTemporaria)
        PAAcumulacao.Controls.Add(txtAcumulacao)
        PAAcumulacao.Controls.Add(Label3)
        PAAcumulacao.Location = New System.Drawing.Point(2, 302)
        PAAcumulacao.Name = "PAAcumulacao"
        PAAcumulacao.Size = New System.Drawing.Size(630, 56)
        PAAcumulacao.TabIndex = 2
        '
        'PASubstituicao
        '
        PASubstituicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        PASubstituicao.Controls.Add(txtSubstFim)
        PASubstituicao.Controls.Add(Label7)
        PASubstituicao.Controls.Add(txtSubstInicio)
        PASubstituicao.Controls.Add(Label6)
        PASubstituicao.Controls.Add(txtNIFSubstitui)
        PASubstituicao.Controls.Add(Label5)
        PASubstituicao.Location = New System.Drawing.Point(204, 24)
        PASubstituicao.Name = "PASubstituicao"
        PASubstituicao.Size = New System.Drawing.Size(422, 27)
        PASubstituicao.TabIndex = 2
        PASubstituicao.Visible = False
        '
        'txtSubstFim
        '
        txtSubstFim.AllowDrag = False
        txtSubstFim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtSubstFim.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtSubstFim.CustomStyle = "Masked"
        txtSubstFim.ForeColor = System.Drawing.Color.DimGray
        txtSubstFim.Location = New System.Drawing.Point(352, 2)
        txtSubstFim.Mask = "##-##-####"
        txtSubstFim.Name = "txtSubstFim"
        txtSubstFim.Size = New System.Drawing.Size(69, 20)
        txtSubstFim.TabIndex = 1
        txtSubstFim.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(325, 6)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(76, 13)
        Label7.TabIndex = 0
        Label7.Text = "até"
        '
        'txtSubstInicio
        '
        txtSubstInicio.AllowDrag = False
        txtSubstInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtSubstInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtSubstInicio.CustomStyle = "Masked"
        txtSubstInicio.ForeColor = System.Drawing.Color.DimGray
        txtSubstInicio.Location = New System.Drawing.Point(254, 3)
        txtSubstInicio.Mask = "##-##-####"
        txtSubstInicio.Name = "txtSubstInicio"
        txtSubstInicio.Size = New System.Drawing.Size(69, 20)
        txtSubstInicio.TabIndex = 1
        txtSubstInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(232, 5)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(76, 13)
        Label6.TabIndex = 0
        Label6.Text = "de"
        '
        'txtNIFSubstitui
        '
        txtNIFSubstitui.AllowDrag = False
        txtNIFSubstitui.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtNIFSubstitui.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtNIFSubstitui.ForeColor = System.Drawing.Color.DimGray
        txtNIFSubstitui.Location = New System.Drawing.Point(168, 3)
        txtNIFSubstitui.MaxLength = 9
        txtNIFSubstitui.Name = "txtNIFSubstitui"
        txtNIFSubstitui.Size = New System.Drawing.Size(62, 20)
        txtNIFSubstitui.TabIndex = 1
        txtNIFSubstitui.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(3, 5)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(76, 13)
        Label5.TabIndex = 0
        Label5.Text = "Substitui Docente com o NIF "
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 4)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(76, 13)
        Label2.TabIndex = 0
        Label2.Text = "Acumulação"
        '
        'cmbSubstTemporaria
        '
        cmbSubstTemporaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbSubstTemporaria.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbSubstTemporaria.DropDownWidth = 50
        cmbSubstTemporaria.ForeColor = System.Drawing.Color.DimGray
        cmbSubstTemporaria.Location = New System.Drawing.Point(151, 26)
        cmbSubstTemporaria.Name = "cmbSubstTemporaria"
        cmbSubstTemporaria.Size = New System.Drawing.Size(50, 25)
        cmbSubstTemporaria.TabIndex = 0
        '
        'txtAcumulacao
        '
        txtAcumulacao.AllowDrag = False
        txtAcumulacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtAcumulacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtAcumulacao.ForeColor = System.Drawing.Color.DimGray
        txtAcumulacao.Location = New System.Drawing.Point(85, 1)
        txtAcumulacao.MaxLength = 128
        txtAcumulacao.Name = "txtAcumulacao"
        txtAcumulacao.Size = New System.Drawing.Size(540, 20)
        txtAcumulacao.TabIndex = 1
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(3, 29)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(146, 13)
        Label3.TabIndex = 0
        Label3.Text = "Substituição Temporária"
        '
        'lbIndice
        '
        lbIndice.AutoSize = True
        lbIndice.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbIndice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lbIndice.Location = New System.Drawing.Point(382, 40)
        lbIndice.Name = "lbIndice"
        lbIndice.Size = New System.Drawing.Size(40, 14)
        lbIndice.TabIndex = 0
        lbIndice.Text = "Índice"
        lbIndice.Visible = False
        '
        'txtIndice
        '
        txtIndice.AllowDrag = False
        txtIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtIndice.ForeColor = System.Drawing.Color.DimGray
        txtIndice.Location = New System.Drawing.Point(424, 35)
        txtIndice.MaxLength = 4
        txtIndice.Name = "txtIndice"
        txtIndice.Size = New System.Drawing.Size(33, 20)
        txtIndice.TabIndex = 1
        txtIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        txtIndice.Visible = False
        '
        'DGTabelaRemuneratoria
        '
        DGTabelaRemuneratoria.AllowDrag = False
        DGTabelaRemuneratoria.AllowUserToAddRows = False
        DGTabelaRemuneratoria.AllowUserToDeleteRows = False
        DGTabelaRemuneratoria.AllowUserToResizeColumns = False
        DGTabelaRemuneratoria.AllowUserToResizeRows = False
        DataGridViewCellStyle78.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle78.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DGTabelaRemuneratoria.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle78
        DGTabelaRemuneratoria.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DGTabelaRemuneratoria.BackgroundColor = System.Drawing.Color.White
        DGTabelaRemuneratoria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        DGTabelaRemuneratoria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        DGTabelaRemuneratoria.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle79.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle79.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle79.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle79.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DGTabelaRemuneratoria.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle79
        DGTabelaRemuneratoria.ColumnHeadersHeight = 26
        DGTabelaRemuneratoria.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {dgtPosicaoRemun, dgtEscalao, dgtAnos, dgtIndice, dgtVencimento, dgtAlteracao, dgtModanca, dgtPK_PessoalEscaloes, dgtFK_Escalao})
        DGTabelaRemuneratoria.ItemsPerPage = 30
        DGTabelaRemuneratoria.Location = New System.Drawing.Point(325, 6)
        DGTabelaRemuneratoria.Name = "DGTabelaRemuneratoria"
        DGTabelaRemuneratoria.ReadOnly = True
        DataGridViewCellStyle80.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle80.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle80.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle80.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DGTabelaRemuneratoria.RowHeadersDefaultCellStyle = DataGridViewCellStyle80
        DGTabelaRemuneratoria.RowHeadersVisible = False
        DGTabelaRemuneratoria.RowHeadersWidth = 50
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle81.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.Color.DimGray
        DGTabelaRemuneratoria.RowsDefaultCellStyle = DataGridViewCellStyle81
        DGTabelaRemuneratoria.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DGTabelaRemuneratoria.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        DGTabelaRemuneratoria.Size = New System.Drawing.Size(309, 162)
        DGTabelaRemuneratoria.TabIndex = 0
        DGTabelaRemuneratoria.UseInternalPaging = False
        '
        'dgtPosicaoRemun
        '
        dgtPosicaoRemun.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle82.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle82.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        dgtPosicaoRemun.DefaultCellStyle = DataGridViewCellStyle82
        dgtPosicaoRemun.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtPosicaoRemun.HeaderText = "Pos."
        dgtPosicaoRemun.Name = "dgtPosicaoRemun"
        dgtPosicaoRemun.ReadOnly = True
        dgtPosicaoRemun.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtPosicaoRemun.Width = 45
        '
        'dgtEscalao
        '
        dgtEscalao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle83.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle83.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle83.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle83.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        dgtEscalao.DefaultCellStyle = DataGridViewCellStyle83
        dgtEscalao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtEscalao.HeaderText = "Nível"
        dgtEscalao.MinimumWidth = 45
        dgtEscalao.Name = "dgtEscalao"
        dgtEscalao.ReadOnly = True
        dgtEscalao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtEscalao.Width = 55
        '
        'dgtAnos
        '
        dgtAnos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle84.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtAnos.DefaultCellStyle = DataGridViewCellStyle84
        dgtAnos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtAnos.HeaderText = "Anos"
        dgtAnos.MinimumWidth = 45
        dgtAnos.Name = "dgtAnos"
        dgtAnos.ReadOnly = True
        dgtAnos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtAnos.Width = 45
        '
        'dgtIndice
        '
        dgtIndice.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle85.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle85.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle85.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle85.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        dgtIndice.DefaultCellStyle = DataGridViewCellStyle85
        dgtIndice.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtIndice.HeaderText = "Índice"
        dgtIndice.MinimumWidth = 40
        dgtIndice.Name = "dgtIndice"
        dgtIndice.ReadOnly = True
        dgtIndice.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtIndice.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.ProgrammaticSort
        dgtIndice.Width = 50
        '
        'dgtVencimento
        '
        dgtVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle86.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle86.Format = "N2"
        DataGridViewCellStyle86.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle86.NullValue = Nothing
        DataGridViewCellStyle86.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        dgtVencimento.DefaultCellStyle = DataGridViewCellStyle86
        dgtVencimento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtVencimento.HeaderText = "Vencimento"
        dgtVencimento.MinimumWidth = 70
        dgtVencimento.Name = "dgtVencimento"
        dgtVencimento.ReadOnly = True
        dgtVencimento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtVencimento.Width = 80
        '
        'dgtAlteracao
        '
        dgtAlteracao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle87.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle87.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle87.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        dgtAlteracao.DefaultCellStyle = DataGridViewCellStyle87
        dgtAlteracao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtAlteracao.HeaderText = "Alteração"
        dgtAlteracao.MinimumWidth = 70
        dgtAlteracao.Name = "dgtAlteracao"
        dgtAlteracao.ReadOnly = True
        dgtAlteracao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtModanca
        '
        dgtModanca.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        dgtModanca.DefaultCellStyle = DataGridViewCellStyle88
        dgtModanca.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtModanca.HeaderText = "Modança"
        dgtModanca.Name = "dgtModanca"
        dgtModanca.ReadOnly = True
        dgtModanca.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtModanca.Visible = False
        dgtModanca.Width = 11
        '
        'dgtPK_PessoalEscaloes
        '
        dgtPK_PessoalEscaloes.DefaultCellStyle = DataGridViewCellStyle89
        dgtPK_PessoalEscaloes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtPK_PessoalEscaloes.Name = "dgtPK_PessoalEscaloes"
        dgtPK_PessoalEscaloes.ReadOnly = True
        dgtPK_PessoalEscaloes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        dgtPK_PessoalEscaloes.Visible = False
        dgtPK_PessoalEscaloes.Width = 14
        '
        'dgtFK_Escalao
        '
        dgtFK_Escalao.DefaultCellStyle = DataGridViewCellStyle90
        dgtFK_Escalao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtFK_Escalao.Name = "dgtFK_Escalao"
        dgtFK_Escalao.ReadOnly = True
        dgtFK_Escalao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        dgtFK_Escalao.Visible = False
        dgtFK_Escalao.Width = 14
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(cmbEscReposDefin)
        GroupBox1.Controls.Add(lblDataReposicio)
        GroupBox1.Controls.Add(txtDataReposicionamento)
        GroupBox1.Controls.Add(txtDataCarreira)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.Controls.Add(CmbProvimento)
        GroupBox1.Controls.Add(cmbQZPNovo)
        GroupBox1.Controls.Add(ChkProfessorTitular)
        GroupBox1.Controls.Add(btVinculoEntidade)
        GroupBox1.Controls.Add(btGrupoMusicaDanca)
        GroupBox1.Controls.Add(lblInicioTermoContrato)
        GroupBox1.Controls.Add(FlowLayoutPanel2)
        GroupBox1.Controls.Add(flpInicioTermoContrato)
        GroupBox1.Controls.Add(lblEntradaEscola)
        GroupBox1.Controls.Add(lblVinculo)
        GroupBox1.Controls.Add(lblSituacao)
        GroupBox1.Controls.Add(lblEscolaOndeLecciona)
        GroupBox1.Controls.Add(cmbVinculo)
        GroupBox1.Controls.Add(CmbCategoriaProfissional)
        GroupBox1.Controls.Add(CmbEscolaOndeLecciona)
        GroupBox1.Controls.Add(lblCodigoGrupo)
        GroupBox1.Controls.Add(lblProvimento)
        GroupBox1.Controls.Add(CmbSituacao)
        GroupBox1.Controls.Add(lblCategoriaProfissional)
        GroupBox1.Controls.Add(btSituacao)
        GroupBox1.Controls.Add(CmbCodigoGrupo)
        GroupBox1.Controls.Add(btAdicionarEscola)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(2, 1)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(313, 296)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        '
        'cmbEscReposDefin
        '
        cmbEscReposDefin.BackColor = System.Drawing.SystemColors.Window
        cmbEscReposDefin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbEscReposDefin.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbEscReposDefin.ForeColor = System.Drawing.Color.DimGray
        cmbEscReposDefin.Location = New System.Drawing.Point(235, 262)
        cmbEscReposDefin.MaxDropDownItems = 15
        cmbEscReposDefin.Name = "cmbEscReposDefin"
        cmbEscReposDefin.Size = New System.Drawing.Size(69, 25)
        cmbEscReposDefin.TabIndex = 2
        ToolTip1.SetToolTip(cmbEscReposDefin, "Escalão que o docente tinha aquando do reposicionamento")
        '
        'lblDataReposicio
        '
        lblDataReposicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblDataReposicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDataReposicio.Location = New System.Drawing.Point(10, 263)
        lblDataReposicio.Name = "lblDataReposicio"
        lblDataReposicio.Size = New System.Drawing.Size(136, 26)
        lblDataReposicio.TabIndex = 0
        lblDataReposicio.Text = "Data Reposicionamento"
        lblDataReposicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDataReposicionamento
        '
        txtDataReposicionamento.AllowDrag = False
        txtDataReposicionamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataReposicionamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataReposicionamento.CustomStyle = "Masked"
        txtDataReposicionamento.ForeColor = System.Drawing.Color.DimGray
        txtDataReposicionamento.Location = New System.Drawing.Point(147, 266)
        txtDataReposicionamento.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
        txtDataReposicionamento.Mask = "##-##-####"
        txtDataReposicionamento.Name = "txtDataReposicionamento"
        txtDataReposicionamento.Size = New System.Drawing.Size(69, 20)
        txtDataReposicionamento.TabIndex = 1
        txtDataReposicionamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ToolTip1.SetToolTip(txtDataReposicionamento, "Data do reposicionamento definitivo nos termos da Portaria n.º 119/2018, após 01-" &
    "09-2024")
        '
        'txtDataCarreira
        '
        txtDataCarreira.AllowDrag = False
        txtDataCarreira.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataCarreira.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataCarreira.CustomStyle = "Masked"
        txtDataCarreira.ForeColor = System.Drawing.Color.DimGray
        txtDataCarreira.Location = New System.Drawing.Point(147, 239)
        txtDataCarreira.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
        txtDataCarreira.Mask = "##-##-####"
        txtDataCarreira.Name = "txtDataCarreira"
        txtDataCarreira.Size = New System.Drawing.Size(69, 20)
        txtDataCarreira.TabIndex = 1
        txtDataCarreira.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(9, 236)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(139, 26)
        Label1.TabIndex = 0
        Label1.Text = "Data ingresso carreira"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbProvimento
        '
        CmbProvimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CmbProvimento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        CmbProvimento.DropDownWidth = 500
        CmbProvimento.ForeColor = System.Drawing.Color.DimGray
        CmbProvimento.Location = New System.Drawing.Point(150, 74)
        CmbProvimento.MaxDropDownItems = 16
        CmbProvimento.Name = "CmbProvimento"
        CmbProvimento.Size = New System.Drawing.Size(157, 25)
        CmbProvimento.TabIndex = 0
        '
        'cmbQZPNovo
        '
        cmbQZPNovo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbQZPNovo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbQZPNovo.DropDownWidth = 500
        cmbQZPNovo.ForeColor = System.Drawing.Color.DimGray
        cmbQZPNovo.Location = New System.Drawing.Point(234, 74)
        cmbQZPNovo.MaxDropDownItems = 16
        cmbQZPNovo.Name = "cmbQZPNovo"
        cmbQZPNovo.Size = New System.Drawing.Size(72, 25)
        cmbQZPNovo.TabIndex = 0
        ToolTip1.SetToolTip(cmbQZPNovo, "Novo QZP")
        cmbQZPNovo.Visible = False
        '
        'ChkProfessorTitular
        '
        ChkProfessorTitular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        ChkProfessorTitular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        ChkProfessorTitular.Location = New System.Drawing.Point(25, 55)
        ChkProfessorTitular.Name = "ChkProfessorTitular"
        ChkProfessorTitular.Size = New System.Drawing.Size(120, 19)
        ChkProfessorTitular.TabIndex = 1
        ChkProfessorTitular.Text = "Professor Titular"
        '
        'btVinculoEntidade
        '
        btVinculoEntidade.BackColor = System.Drawing.Color.White
        btVinculoEntidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btVinculoEntidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btVinculoEntidade.Location = New System.Drawing.Point(58, 10)
        btVinculoEntidade.Name = "btVinculoEntidade"
        btVinculoEntidade.Size = New System.Drawing.Size(20, 21)
        btVinculoEntidade.TabIndex = 1
        btVinculoEntidade.Text = "V"
        ToolTip1.SetToolTip(btVinculoEntidade, "Vinculo com a Entidade")
        btVinculoEntidade.Visible = False
        '
        'btGrupoMusicaDanca
        '
        btGrupoMusicaDanca.BackColor = System.Drawing.Color.White
        btGrupoMusicaDanca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btGrupoMusicaDanca.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btGrupoMusicaDanca.Location = New System.Drawing.Point(129, 101)
        btGrupoMusicaDanca.Name = "btGrupoMusicaDanca"
        btGrupoMusicaDanca.Size = New System.Drawing.Size(20, 21)
        btGrupoMusicaDanca.TabIndex = 1
        btGrupoMusicaDanca.Text = "G"
        ToolTip1.SetToolTip(btGrupoMusicaDanca, "Indicar Grupo de Musica / Dança")
        btGrupoMusicaDanca.Visible = False
        '
        'FlowLayoutPanel2
        '
        FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        FlowLayoutPanel2.Controls.Add(txtDataEntrada)
        FlowLayoutPanel2.Controls.Add(txtDataEntradaFPublica)
        FlowLayoutPanel2.Location = New System.Drawing.Point(147, 180)
        FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        FlowLayoutPanel2.Size = New System.Drawing.Size(159, 24)
        FlowLayoutPanel2.TabIndex = 3
        FlowLayoutPanel2.WrapContents = False
        '
        'txtDataEntrada
        '
        txtDataEntrada.AllowDrag = False
        txtDataEntrada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataEntrada.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataEntrada.CustomStyle = "Masked"
        txtDataEntrada.ForeColor = System.Drawing.Color.DimGray
        txtDataEntrada.Location = New System.Drawing.Point(0, 0)
        txtDataEntrada.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 15, 0)
        txtDataEntrada.Mask = "##-##-####"
        txtDataEntrada.Name = "txtDataEntrada"
        txtDataEntrada.Size = New System.Drawing.Size(69, 20)
        txtDataEntrada.TabIndex = 1
        txtDataEntrada.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ToolTip1.SetToolTip(txtDataEntrada, "Data de Entrada na Escola")
        '
        'txtDataEntradaFPublica
        '
        txtDataEntradaFPublica.AllowDrag = False
        txtDataEntradaFPublica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataEntradaFPublica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataEntradaFPublica.CustomStyle = "Masked"
        txtDataEntradaFPublica.ForeColor = System.Drawing.Color.DimGray
        txtDataEntradaFPublica.Location = New System.Drawing.Point(87, 3)
        txtDataEntradaFPublica.Mask = "##-##-####"
        txtDataEntradaFPublica.Name = "txtDataEntradaFPublica"
        txtDataEntradaFPublica.Size = New System.Drawing.Size(69, 20)
        txtDataEntradaFPublica.TabIndex = 1
        txtDataEntradaFPublica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ToolTip1.SetToolTip(txtDataEntradaFPublica, "Data de Entrada na Função Pública")
        '
        'flpInicioTermoContrato
        '
        flpInicioTermoContrato.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        flpInicioTermoContrato.Controls.Add(txtDataInicioContrato)
        flpInicioTermoContrato.Controls.Add(txtDataTermoContrato)
        flpInicioTermoContrato.Location = New System.Drawing.Point(148, 209)
        flpInicioTermoContrato.Name = "flpInicioTermoContrato"
        flpInicioTermoContrato.Size = New System.Drawing.Size(159, 24)
        flpInicioTermoContrato.TabIndex = 0
        flpInicioTermoContrato.WrapContents = False
        '
        'txtDataInicioContrato
        '
        txtDataInicioContrato.AllowDrag = False
        txtDataInicioContrato.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataInicioContrato.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataInicioContrato.CustomStyle = "Masked"
        txtDataInicioContrato.ForeColor = System.Drawing.Color.DimGray
        txtDataInicioContrato.Location = New System.Drawing.Point(3, 3)
        txtDataInicioContrato.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 15, 0)
        txtDataInicioContrato.Mask = "##-##-####"
        txtDataInicioContrato.Name = "txtDataInicioContrato"
        txtDataInicioContrato.Size = New System.Drawing.Size(69, 20)
        txtDataInicioContrato.TabIndex = 1
        txtDataInicioContrato.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ToolTip1.SetToolTip(txtDataInicioContrato, "Data de Inicio do Contrato")
        '
        'txtDataTermoContrato
        '
        txtDataTermoContrato.AllowDrag = False
        txtDataTermoContrato.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        txtDataTermoContrato.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        txtDataTermoContrato.CustomStyle = "Masked"
        txtDataTermoContrato.ForeColor = System.Drawing.Color.DimGray
        txtDataTermoContrato.Location = New System.Drawing.Point(87, 3)
        txtDataTermoContrato.Mask = "##-##-####"
        txtDataTermoContrato.Name = "txtDataTermoContrato"
        txtDataTermoContrato.Size = New System.Drawing.Size(69, 20)
        txtDataTermoContrato.TabIndex = 1
        txtDataTermoContrato.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        ToolTip1.SetToolTip(txtDataTermoContrato, "Data de Termo do Contrato")
        '
        'cmbVinculo
        '
        cmbVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbVinculo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbVinculo.DropDownWidth = 530
        cmbVinculo.ForeColor = System.Drawing.Color.DimGray
        cmbVinculo.Location = New System.Drawing.Point(80, 10)
        cmbVinculo.Name = "cmbVinculo"
        cmbVinculo.Size = New System.Drawing.Size(227, 25)
        cmbVinculo.TabIndex = 4
        '
        'CmbCategoriaProfissional
        '
        CmbCategoriaProfissional.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CmbCategoriaProfissional.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        CmbCategoriaProfissional.DropDownWidth = 500
        CmbCategoriaProfissional.ForeColor = System.Drawing.Color.DimGray
        CmbCategoriaProfissional.Location = New System.Drawing.Point(150, 34)
        CmbCategoriaProfissional.MaxDropDownItems = 16
        CmbCategoriaProfissional.Name = "CmbCategoriaProfissional"
        CmbCategoriaProfissional.Size = New System.Drawing.Size(157, 25)
        CmbCategoriaProfissional.TabIndex = 0
        '
        'CmbEscolaOndeLecciona
        '
        CmbEscolaOndeLecciona.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CmbEscolaOndeLecciona.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        CmbEscolaOndeLecciona.DropDownWidth = 500
        CmbEscolaOndeLecciona.ForeColor = System.Drawing.Color.DimGray
        CmbEscolaOndeLecciona.Location = New System.Drawing.Point(149, 153)
        CmbEscolaOndeLecciona.MaxDropDownItems = 16
        CmbEscolaOndeLecciona.Name = "CmbEscolaOndeLecciona"
        CmbEscolaOndeLecciona.Size = New System.Drawing.Size(157, 25)
        CmbEscolaOndeLecciona.TabIndex = 0
        '
        'CmbSituacao
        '
        CmbSituacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CmbSituacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        CmbSituacao.DropDownWidth = 500
        CmbSituacao.ForeColor = System.Drawing.Color.DimGray
        CmbSituacao.Location = New System.Drawing.Point(149, 127)
        CmbSituacao.MaxDropDownItems = 16
        CmbSituacao.Name = "CmbSituacao"
        CmbSituacao.Size = New System.Drawing.Size(157, 25)
        CmbSituacao.TabIndex = 0
        '
        'btSituacao
        '
        btSituacao.BackColor = System.Drawing.Color.White
        btSituacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btSituacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btSituacao.Location = New System.Drawing.Point(129, 127)
        btSituacao.Name = "btSituacao"
        btSituacao.Size = New System.Drawing.Size(20, 21)
        btSituacao.TabIndex = 1
        btSituacao.Text = "S"
        ToolTip1.SetToolTip(btSituacao, "Descrição da Situação")
        btSituacao.Visible = False
        '
        'CmbCodigoGrupo
        '
        CmbCodigoGrupo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CmbCodigoGrupo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        CmbCodigoGrupo.DropDownWidth = 500
        CmbCodigoGrupo.ForeColor = System.Drawing.Color.DimGray
        CmbCodigoGrupo.Location = New System.Drawing.Point(150, 101)
        CmbCodigoGrupo.MaxDropDownItems = 16
        CmbCodigoGrupo.Name = "CmbCodigoGrupo"
        CmbCodigoGrupo.Size = New System.Drawing.Size(156, 25)
        CmbCodigoGrupo.TabIndex = 0
        '
        'btAdicionarEscola
        '
        btAdicionarEscola.BackColor = System.Drawing.Color.White
        btAdicionarEscola.CustomTemplate = "BtAdicionar_Style"
        btAdicionarEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btAdicionarEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btAdicionarEscola.Location = New System.Drawing.Point(130, 74)
        btAdicionarEscola.Name = "btAdicionarEscola"
        btAdicionarEscola.Size = New System.Drawing.Size(20, 21)
        btAdicionarEscola.TabIndex = 0
        btAdicionarEscola.Text = "+"
        ToolTip1.SetToolTip(btAdicionarEscola, "Adicionar Outra Escola á lista de Escolas")
        btAdicionarEscola.Visible = False
        '
        'DataGridView1
        '
        DataGridView1.AllowDrag = False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle91.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle91.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle91
        DataGridView1.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridView1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        DataGridView1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        DataGridView1.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle92.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle92.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle92.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle92.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle92.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle92.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle92.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle92
        DataGridView1.ColumnHeadersHeight = 26
        DataGridView1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn1, DataGridViewTextBoxColumn2, DataGridViewTextBoxColumn3, DataGridViewTextBoxColumn4, DataGridViewTextBoxColumn5})
        DataGridView1.ItemsPerPage = 30
        DataGridView1.Location = New System.Drawing.Point(0, 0)
        DataGridView1.Name = "DataGridView1"
        DataGridView1.ReadOnly = True
        DataGridViewCellStyle93.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle93.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle93.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle93.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle93.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle93
        DataGridView1.RowHeadersVisible = False
        DataGridView1.RowHeadersWidth = 50
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle94.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle94.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.Color.Gray
        DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle94
        DataGridView1.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridView1.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        DataGridView1.Size = New System.Drawing.Size(311, 156)
        DataGridView1.TabIndex = 0
        DataGridView1.UseInternalPaging = False
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle95.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle95.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle95.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle95.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle95
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = "Escalão"
        DataGridViewTextBoxColumn1.MinimumWidth = 45
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn1.Width = 56
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle96.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle96.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle96
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = "Anos"
        DataGridViewTextBoxColumn2.MinimumWidth = 45
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn2.Width = 45
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle97.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle97.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle97.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle97.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle97
        DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn3.HeaderText = "Índice"
        DataGridViewTextBoxColumn3.MinimumWidth = 40
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn3.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.ProgrammaticSort
        DataGridViewTextBoxColumn3.Width = 51
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewTextBoxColumn4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle98.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle98.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle98.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle98
        DataGridViewTextBoxColumn4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn4.HeaderText = "Vencimento"
        DataGridViewTextBoxColumn4.MinimumWidth = 70
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.ReadOnly = True
        DataGridViewTextBoxColumn4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle99.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle99.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle99.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle99
        DataGridViewTextBoxColumn5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn5.HeaderText = "Alt."
        DataGridViewTextBoxColumn5.MinimumWidth = 70
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.ReadOnly = True
        DataGridViewTextBoxColumn5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn5.Width = 73
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(3, 78)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(112, 23)
        Label4.TabIndex = 0
        Label4.Text = "Situação:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(0, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(112, 23)
        Label9.TabIndex = 0
        Label9.Text = "Código do Grupo:"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbEstagioInstituicao
        '
        cmbEstagioInstituicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        cmbEstagioInstituicao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbEstagioInstituicao.DropDownWidth = 700
        cmbEstagioInstituicao.ForeColor = System.Drawing.Color.DimGray
        cmbEstagioInstituicao.Location = New System.Drawing.Point(74, 25)
        cmbEstagioInstituicao.MaxDropDownItems = 20
        cmbEstagioInstituicao.Name = "cmbEstagioInstituicao"
        cmbEstagioInstituicao.Size = New System.Drawing.Size(323, 25)
        cmbEstagioInstituicao.TabIndex = 0
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(3, 27)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(70, 23)
        Label10.TabIndex = 0
        Label10.Text = "Instituição"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSituacao
        '
        lblSituacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblSituacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblSituacao.Location = New System.Drawing.Point(9, 127)
        lblSituacao.Name = "lblSituacao"
        lblSituacao.Size = New System.Drawing.Size(82, 23)
        lblSituacao.TabIndex = 0
        lblSituacao.Text = "Situação"
        lblSituacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEntradaEscola
        '
        lblEntradaEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblEntradaEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEntradaEscola.Location = New System.Drawing.Point(7, 180)
        lblEntradaEscola.Name = "lblEntradaEscola"
        lblEntradaEscola.Size = New System.Drawing.Size(134, 25)
        lblEntradaEscola.TabIndex = 0
        lblEntradaEscola.Text = "Entrada Escola/F. Pub."
        lblEntradaEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvimento
        '
        lblProvimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblProvimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblProvimento.Location = New System.Drawing.Point(10, 74)
        lblProvimento.Name = "lblProvimento"
        lblProvimento.Size = New System.Drawing.Size(82, 23)
        lblProvimento.TabIndex = 0
        lblProvimento.Text = "Provimento"
        lblProvimento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCategoriaProfissional
        '
        lblCategoriaProfissional.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblCategoriaProfissional.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblCategoriaProfissional.Location = New System.Drawing.Point(10, 34)
        lblCategoriaProfissional.Name = "lblCategoriaProfissional"
        lblCategoriaProfissional.Size = New System.Drawing.Size(132, 23)
        lblCategoriaProfissional.TabIndex = 0
        lblCategoriaProfissional.Text = "Categoria Profissional"
        lblCategoriaProfissional.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVinculo
        '
        lblVinculo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblVinculo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblVinculo.Location = New System.Drawing.Point(9, 7)
        lblVinculo.Name = "lblVinculo"
        lblVinculo.Size = New System.Drawing.Size(48, 23)
        lblVinculo.TabIndex = 3
        lblVinculo.Text = "Vínculo"
        lblVinculo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DadosIrsPosicaoRemuneratoria
        '
        Controls.Add(Panel2)
        Size = New System.Drawing.Size(640, 570)
        Panel2.ResumeLayout(False)
        grpSIOE.ResumeLayout(False)
        GBEstagiario.ResumeLayout(False)
        CType(DGProfEstagiario, System.ComponentModel.ISupportInitialize).EndInit()
        GBPosicaoTransitoria.ResumeLayout(False)
        PAAcumulacao.ResumeLayout(False)
        PASubstituicao.ResumeLayout(False)
        CType(DGTabelaRemuneratoria, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        FlowLayoutPanel2.ResumeLayout(False)
        flpInicioTermoContrato.ResumeLayout(False)
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub
End Class
