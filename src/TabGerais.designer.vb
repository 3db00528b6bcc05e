Partial Class TabGerais
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim lblSituacao As Gizmox.WebGUI.Forms.Label
        Dim lblCodigoGrupo As Gizmox.WebGUI.Forms.Label
        Dim lblCategoriaProfissional As Gizmox.WebGUI.Forms.Label
        Dim lblEscolaOndeLecciona As Gizmox.WebGUI.Forms.Label
        Dim lblVinculo As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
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
        Me.lblNoturno_2D = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiurno_1D = New Gizmox.WebGUI.Forms.Label()
        Me.lblNoturno_1D = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiurno_2D = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiurno_1N = New Gizmox.WebGUI.Forms.Label()
        Me.lblNoturno_1N = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiurno_2N = New Gizmox.WebGUI.Forms.Label()
        Me.lblNoturno_2N = New Gizmox.WebGUI.Forms.Label()
        Me.DadosHabilitacoesProfissionalizacao1 = New Pessoal.DadosHabilitacoesProfissionalizacao()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.txtAbonoParaFalhas = New Pessoal.TextBoxComVirgula()
        Me.txtIndice100HorasExtraordinarias = New Pessoal.TextBoxComVirgula()
        Me.txtIndice100NaoDocentes = New Pessoal.TextBoxComVirgula()
        Me.txtIndice100Docentes = New Pessoal.TextBoxComVirgula()
        Me.txtSubRefeicao = New Pessoal.TextBoxComVirgula()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtAbonoFalhasIsentoIRS = New Pessoal.TextBoxComVirgula()
        Me.DGSubsidioFamiliar = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtEscalao_SF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRendimentosDe = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRendimentosAte = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAte12Meses = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEntre12e36 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMaior12Meses = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMajorMonoParental = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TabHorasExtraordinarias = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabDocentes = New Gizmox.WebGUI.Forms.TabPage()
        Me.TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.CmbTotalHorasDocente = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtCoef2HoraExtraordinario_Nocturno_D = New Pessoal.TextBoxComVirgula()
        Me.txtCoef1HoraExtraordinario_Nocturno_D = New Pessoal.TextBoxComVirgula()
        Me.txtCoef2HoraExtraordinario_Diurno_D = New Pessoal.TextBoxComVirgula()
        Me.txtCoef1HoraExtraordinario_Diurno_D = New Pessoal.TextBoxComVirgula()
        Me.tabNaoDocentes = New Gizmox.WebGUI.Forms.TabPage()
        Me.TableLayoutPanel5 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.txtCoef2HoraExtraordinario_Nocturno_ND = New Pessoal.TextBoxComVirgula()
        Me.txtCoef1HoraExtraordinario_Nocturno_ND = New Pessoal.TextBoxComVirgula()
        Me.txtCoef2HoraExtraordinario_Diurno_ND = New Pessoal.TextBoxComVirgula()
        Me.txtCoef1HoraExtraordinario_Diurno_ND = New Pessoal.TextBoxComVirgula()
        Me.lblHorarioNaoDocente = New Gizmox.WebGUI.Forms.Label()
        Me.CmbTotalHorasNaoDocente = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TableLayoutPanel7 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.DGBonificacoesDeficiencia = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtGrupoEtario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMontante = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtMajoracaoFamiliasMonoparentais = New Pessoal.TextBoxComVirgula()
        Me.TableLayoutPanel3 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.DataGridView1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        lblSituacao = New Gizmox.WebGUI.Forms.Label()
        lblCodigoGrupo = New Gizmox.WebGUI.Forms.Label()
        lblCategoriaProfissional = New Gizmox.WebGUI.Forms.Label()
        lblEscolaOndeLecciona = New Gizmox.WebGUI.Forms.Label()
        lblVinculo = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGSubsidioFamiliar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TabHorasExtraordinarias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHorasExtraordinarias.SuspendLayout()
        Me.tabDocentes.SuspendLayout()
        Me.tabNaoDocentes.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGBonificacoesDeficiencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Label1.Location = New System.Drawing.Point(6, 12)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(62, 23)
        Label1.TabIndex = 0
        Label1.Text = "Ano Civil"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSituacao
        '
        lblSituacao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        lblSituacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblSituacao.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        lblSituacao.Location = New System.Drawing.Point(8, 75)
        lblSituacao.Name = "lblSituacao"
        lblSituacao.Size = New System.Drawing.Size(301, 23)
        lblSituacao.TabIndex = 0
        lblSituacao.Text = "Índice 100 (Horas Extraordinárias)"
        lblSituacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCodigoGrupo
        '
        lblCodigoGrupo.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        lblCodigoGrupo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblCodigoGrupo.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        lblCodigoGrupo.Location = New System.Drawing.Point(8, 50)
        lblCodigoGrupo.Name = "lblCodigoGrupo"
        lblCodigoGrupo.Size = New System.Drawing.Size(301, 23)
        lblCodigoGrupo.TabIndex = 0
        lblCodigoGrupo.Text = "Índice 100 (Não Docentes)"
        lblCodigoGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCategoriaProfissional
        '
        lblCategoriaProfissional.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        lblCategoriaProfissional.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblCategoriaProfissional.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        lblCategoriaProfissional.Location = New System.Drawing.Point(8, 25)
        lblCategoriaProfissional.Name = "lblCategoriaProfissional"
        lblCategoriaProfissional.Size = New System.Drawing.Size(301, 23)
        lblCategoriaProfissional.TabIndex = 0
        lblCategoriaProfissional.Text = "Índice 100 (Docentes)"
        lblCategoriaProfissional.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEscolaOndeLecciona
        '
        lblEscolaOndeLecciona.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        lblEscolaOndeLecciona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblEscolaOndeLecciona.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        lblEscolaOndeLecciona.Location = New System.Drawing.Point(8, 100)
        lblEscolaOndeLecciona.Name = "lblEscolaOndeLecciona"
        lblEscolaOndeLecciona.Size = New System.Drawing.Size(301, 23)
        lblEscolaOndeLecciona.TabIndex = 0
        lblEscolaOndeLecciona.Text = "Abono Para Falhas (Valor Dia)"
        lblEscolaOndeLecciona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVinculo
        '
        lblVinculo.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        lblVinculo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblVinculo.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        lblVinculo.Location = New System.Drawing.Point(8, 1)
        lblVinculo.Name = "lblVinculo"
        lblVinculo.Size = New System.Drawing.Size(301, 23)
        lblVinculo.TabIndex = 3
        lblVinculo.Text = "Subsídio de Refeição"
        lblVinculo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoturno_2D
        '
        Me.lblNoturno_2D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblNoturno_2D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturno_2D.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblNoturno_2D.Location = New System.Drawing.Point(10, 75)
        Me.lblNoturno_2D.Name = "lblNoturno_2D"
        Me.lblNoturno_2D.Size = New System.Drawing.Size(217, 20)
        Me.lblNoturno_2D.TabIndex = 0
        Me.lblNoturno_2D.Text = "Coef. 2ª Hora Extr. (Nocturno)"
        Me.lblNoturno_2D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiurno_1D
        '
        Me.lblDiurno_1D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblDiurno_1D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiurno_1D.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblDiurno_1D.Location = New System.Drawing.Point(10, 3)
        Me.lblDiurno_1D.Name = "lblDiurno_1D"
        Me.lblDiurno_1D.Size = New System.Drawing.Size(217, 20)
        Me.lblDiurno_1D.TabIndex = 3
        Me.lblDiurno_1D.Text = "Coef. 1ª Hora Extr. (Diurno)"
        Me.lblDiurno_1D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoturno_1D
        '
        Me.lblNoturno_1D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblNoturno_1D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturno_1D.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblNoturno_1D.Location = New System.Drawing.Point(10, 51)
        Me.lblNoturno_1D.Name = "lblNoturno_1D"
        Me.lblNoturno_1D.Size = New System.Drawing.Size(217, 20)
        Me.lblNoturno_1D.TabIndex = 0
        Me.lblNoturno_1D.Text = "Coef. 1ª Hora Extr. (Nocturno)"
        Me.lblNoturno_1D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiurno_2D
        '
        Me.lblDiurno_2D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblDiurno_2D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiurno_2D.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblDiurno_2D.Location = New System.Drawing.Point(10, 27)
        Me.lblDiurno_2D.Name = "lblDiurno_2D"
        Me.lblDiurno_2D.Size = New System.Drawing.Size(217, 20)
        Me.lblDiurno_2D.TabIndex = 0
        Me.lblDiurno_2D.Text = "Coef. 2ª Hora Extr. (Diurno)"
        Me.lblDiurno_2D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label6.Location = New System.Drawing.Point(36, 70)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(36, 14)
        Label6.TabIndex = 0
        Label6.Text = "Índice 100 (Horas Extraordinárias)"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label7.Location = New System.Drawing.Point(8, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(36, 23)
        Label7.TabIndex = 3
        Label7.Text = "Coef. 1ª Hora Extr. (Diurno)"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label8.Location = New System.Drawing.Point(36, 56)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(36, 14)
        Label8.TabIndex = 0
        Label8.Text = "Índice 100 (Não Docentes)"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label9.Location = New System.Drawing.Point(36, 98)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(36, 14)
        Label9.TabIndex = 0
        Label9.Text = "Índice 100 (Docentes)"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiurno_1N
        '
        Me.lblDiurno_1N.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblDiurno_1N.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiurno_1N.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblDiurno_1N.Location = New System.Drawing.Point(7, 3)
        Me.lblDiurno_1N.Name = "lblDiurno_1N"
        Me.lblDiurno_1N.Size = New System.Drawing.Size(200, 22)
        Me.lblDiurno_1N.TabIndex = 3
        Me.lblDiurno_1N.Text = "Coef. 1ª Hora Extr. (Diurno)"
        Me.lblDiurno_1N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoturno_1N
        '
        Me.lblNoturno_1N.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblNoturno_1N.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturno_1N.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblNoturno_1N.Location = New System.Drawing.Point(7, 47)
        Me.lblNoturno_1N.Name = "lblNoturno_1N"
        Me.lblNoturno_1N.Size = New System.Drawing.Size(206, 22)
        Me.lblNoturno_1N.TabIndex = 0
        Me.lblNoturno_1N.Text = "Coef. 1ª Hora Extr. (Nocturno)"
        Me.lblNoturno_1N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiurno_2N
        '
        Me.lblDiurno_2N.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblDiurno_2N.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiurno_2N.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblDiurno_2N.Location = New System.Drawing.Point(7, 25)
        Me.lblDiurno_2N.Name = "lblDiurno_2N"
        Me.lblDiurno_2N.Size = New System.Drawing.Size(206, 22)
        Me.lblDiurno_2N.TabIndex = 0
        Me.lblDiurno_2N.Text = "Coef. 2ª Hora Extr. (Diurno)"
        Me.lblDiurno_2N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label14.Location = New System.Drawing.Point(10, 99)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(217, 20)
        Label14.TabIndex = 0
        Label14.Text = "Horário (Total de Horas)"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label15.Location = New System.Drawing.Point(7, 1)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(339, 23)
        Label15.TabIndex = 0
        Label15.Text = "Majoração Famílias Monoparentais (Pré-Natal)"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label16.Location = New System.Drawing.Point(438, 1)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(23, 25)
        Label16.TabIndex = 0
        Label16.Text = "%"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoturno_2N
        '
        Me.lblNoturno_2N.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblNoturno_2N.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoturno_2N.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblNoturno_2N.Location = New System.Drawing.Point(7, 69)
        Me.lblNoturno_2N.Name = "lblNoturno_2N"
        Me.lblNoturno_2N.Size = New System.Drawing.Size(206, 22)
        Me.lblNoturno_2N.TabIndex = 0
        Me.lblNoturno_2N.Text = "Coef. 2ª Hora Extr. (Nocturno)"
        Me.lblNoturno_2N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label10.Location = New System.Drawing.Point(8, 124)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(301, 23)
        Label10.TabIndex = 0
        Label10.Text = "Abono Falhas (Isento Tributação)"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label18.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label18.Location = New System.Drawing.Point(65, 1)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(20, 23)
        Label18.TabIndex = 0
        Label18.Text = "%"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DadosHabilitacoesProfissionalizacao1
        '
        Me.DadosHabilitacoesProfissionalizacao1.AnoCivil = 0
        Me.DadosHabilitacoesProfissionalizacao1.Anolectivo = 0
        Me.DadosHabilitacoesProfissionalizacao1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DadosHabilitacoesProfissionalizacao1.Location = New System.Drawing.Point(3, 5)
        Me.DadosHabilitacoesProfissionalizacao1.Name = "DadosHabilitacoesProfissionalizacao1"
        Me.DadosHabilitacoesProfissionalizacao1.Size = New System.Drawing.Size(644, 127)
        Me.DadosHabilitacoesProfissionalizacao1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(475, 170)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(101, 147, 207)
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 301.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtAbonoParaFalhas, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtIndice100HorasExtraordinarias, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtIndice100NaoDocentes, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtIndice100Docentes, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSubRefeicao, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(lblSituacao, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(lblVinculo, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(lblCodigoGrupo, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(lblCategoriaProfissional, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(lblEscolaOndeLecciona, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Label10, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 3, 6)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 16.32653!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 17.0068!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 17.0068!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 17.0068!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 16.32653!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 16.32653!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(469, 151)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtAbonoParaFalhas
        '
        Me.txtAbonoParaFalhas.AllowDrag = False
        Me.txtAbonoParaFalhas.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtAbonoParaFalhas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbonoParaFalhas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbonoParaFalhas.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbonoParaFalhas.Location = New System.Drawing.Point(375, 103)
        Me.txtAbonoParaFalhas.MaxLength = 8
        Me.txtAbonoParaFalhas.Name = "txtAbonoParaFalhas"
        Me.txtAbonoParaFalhas.Size = New System.Drawing.Size(83, 18)
        Me.txtAbonoParaFalhas.TabIndex = 0
        Me.txtAbonoParaFalhas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtIndice100HorasExtraordinarias
        '
        Me.txtIndice100HorasExtraordinarias.AllowDrag = False
        Me.txtIndice100HorasExtraordinarias.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtIndice100HorasExtraordinarias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndice100HorasExtraordinarias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndice100HorasExtraordinarias.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndice100HorasExtraordinarias.Location = New System.Drawing.Point(375, 78)
        Me.txtIndice100HorasExtraordinarias.MaxLength = 8
        Me.txtIndice100HorasExtraordinarias.Name = "txtIndice100HorasExtraordinarias"
        Me.txtIndice100HorasExtraordinarias.Size = New System.Drawing.Size(83, 19)
        Me.txtIndice100HorasExtraordinarias.TabIndex = 0
        Me.txtIndice100HorasExtraordinarias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtIndice100NaoDocentes
        '
        Me.txtIndice100NaoDocentes.AllowDrag = False
        Me.txtIndice100NaoDocentes.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtIndice100NaoDocentes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndice100NaoDocentes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndice100NaoDocentes.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndice100NaoDocentes.Location = New System.Drawing.Point(375, 53)
        Me.txtIndice100NaoDocentes.MaxLength = 8
        Me.txtIndice100NaoDocentes.Name = "txtIndice100NaoDocentes"
        Me.txtIndice100NaoDocentes.Size = New System.Drawing.Size(83, 19)
        Me.txtIndice100NaoDocentes.TabIndex = 0
        Me.txtIndice100NaoDocentes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtIndice100Docentes
        '
        Me.txtIndice100Docentes.AllowDrag = False
        Me.txtIndice100Docentes.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtIndice100Docentes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndice100Docentes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndice100Docentes.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndice100Docentes.Location = New System.Drawing.Point(375, 28)
        Me.txtIndice100Docentes.MaxLength = 8
        Me.txtIndice100Docentes.Name = "txtIndice100Docentes"
        Me.txtIndice100Docentes.Size = New System.Drawing.Size(83, 19)
        Me.txtIndice100Docentes.TabIndex = 0
        Me.txtIndice100Docentes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubRefeicao
        '
        Me.txtSubRefeicao.AllowDrag = False
        Me.txtSubRefeicao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtSubRefeicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubRefeicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubRefeicao.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubRefeicao.Location = New System.Drawing.Point(375, 4)
        Me.txtSubRefeicao.MaxLength = 8
        Me.txtSubRefeicao.Name = "txtSubRefeicao"
        Me.txtSubRefeicao.Size = New System.Drawing.Size(83, 18)
        Me.txtSubRefeicao.TabIndex = 0
        Me.txtSubRefeicao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Label18)
        Me.Panel2.Controls.Add(Me.txtAbonoFalhasIsentoIRS)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(372, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(89, 27)
        Me.Panel2.TabIndex = 0
        '
        'txtAbonoFalhasIsentoIRS
        '
        Me.txtAbonoFalhasIsentoIRS.AllowDrag = False
        Me.txtAbonoFalhasIsentoIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbonoFalhasIsentoIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbonoFalhasIsentoIRS.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbonoFalhasIsentoIRS.Location = New System.Drawing.Point(3, 3)
        Me.txtAbonoFalhasIsentoIRS.MaxLength = 8
        Me.txtAbonoFalhasIsentoIRS.Name = "txtAbonoFalhasIsentoIRS"
        Me.txtAbonoFalhasIsentoIRS.Size = New System.Drawing.Size(59, 20)
        Me.txtAbonoFalhasIsentoIRS.TabIndex = 0
        Me.txtAbonoFalhasIsentoIRS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DGSubsidioFamiliar
        '
        Me.DGSubsidioFamiliar.AllowDrag = False
        Me.DGSubsidioFamiliar.AllowUserToAddRows = False
        Me.DGSubsidioFamiliar.AllowUserToDeleteRows = False
        Me.DGSubsidioFamiliar.AllowUserToResizeColumns = False
        Me.DGSubsidioFamiliar.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSubsidioFamiliar.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGSubsidioFamiliar.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGSubsidioFamiliar.BackgroundColor = System.Drawing.Color.White
        Me.DGSubsidioFamiliar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGSubsidioFamiliar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGSubsidioFamiliar.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGSubsidioFamiliar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGSubsidioFamiliar.ColumnHeadersHeight = 26
        Me.DGSubsidioFamiliar.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtEscalao_SF, Me.dgtRendimentosDe, Me.dgtRendimentosAte, Me.dgtAte12Meses, Me.dgtEntre12e36, Me.dgtMaior12Meses, Me.dgtMajorMonoParental})
        Me.DGSubsidioFamiliar.ItemsPerPage = 30
        Me.DGSubsidioFamiliar.Location = New System.Drawing.Point(3, 16)
        Me.DGSubsidioFamiliar.Name = "DGSubsidioFamiliar"
        Me.DGSubsidioFamiliar.ReadOnly = True
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGSubsidioFamiliar.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGSubsidioFamiliar.RowHeadersVisible = False
        Me.DGSubsidioFamiliar.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGSubsidioFamiliar.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGSubsidioFamiliar.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSubsidioFamiliar.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGSubsidioFamiliar.Size = New System.Drawing.Size(467, 155)
        Me.DGSubsidioFamiliar.TabIndex = 0
        Me.DGSubsidioFamiliar.UseInternalPaging = False
        '
        'dgtEscalao_SF
        '
        Me.dgtEscalao_SF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtEscalao_SF.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtEscalao_SF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscalao_SF.HeaderText = "Esc."
        Me.dgtEscalao_SF.Name = "dgtEscalao_SF"
        Me.dgtEscalao_SF.ReadOnly = True
        Me.dgtEscalao_SF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEscalao_SF.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtEscalao_SF.Width = 40
        '
        'dgtRendimentosDe
        '
        Me.dgtRendimentosDe.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtRendimentosDe.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtRendimentosDe.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRendimentosDe.HeaderText = "De"
        Me.dgtRendimentosDe.MinimumWidth = 45
        Me.dgtRendimentosDe.Name = "dgtRendimentosDe"
        Me.dgtRendimentosDe.ReadOnly = True
        Me.dgtRendimentosDe.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRendimentosDe.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtRendimentosDe.Width = 65
        '
        'dgtRendimentosAte
        '
        Me.dgtRendimentosAte.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRendimentosAte.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtRendimentosAte.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRendimentosAte.HeaderText = "Até"
        Me.dgtRendimentosAte.MinimumWidth = 45
        Me.dgtRendimentosAte.Name = "dgtRendimentosAte"
        Me.dgtRendimentosAte.ReadOnly = True
        Me.dgtRendimentosAte.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRendimentosAte.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtRendimentosAte.Width = 65
        '
        'dgtAte12Meses
        '
        Me.dgtAte12Meses.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtAte12Meses.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtAte12Meses.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAte12Meses.HeaderText = "Até 12 M"
        Me.dgtAte12Meses.MinimumWidth = 65
        Me.dgtAte12Meses.Name = "dgtAte12Meses"
        Me.dgtAte12Meses.ReadOnly = True
        Me.dgtAte12Meses.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAte12Meses.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAte12Meses.Width = 65
        '
        'dgtEntre12e36
        '
        Me.dgtEntre12e36.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtEntre12e36.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtEntre12e36.HeaderText = "12 - 36"
        Me.dgtEntre12e36.Name = "dgtEntre12e36"
        Me.dgtEntre12e36.ReadOnly = True
        Me.dgtEntre12e36.Width = 60
        '
        'dgtMaior12Meses
        '
        Me.dgtMaior12Meses.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtMaior12Meses.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtMaior12Meses.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMaior12Meses.HeaderText = "> 36 M"
        Me.dgtMaior12Meses.MinimumWidth = 65
        Me.dgtMaior12Meses.Name = "dgtMaior12Meses"
        Me.dgtMaior12Meses.ReadOnly = True
        Me.dgtMaior12Meses.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMaior12Meses.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtMaior12Meses.Width = 65
        '
        'dgtMajorMonoParental
        '
        Me.dgtMajorMonoParental.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtMajorMonoParental.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtMajorMonoParental.HeaderText = "Major. MonoP."
        Me.dgtMajorMonoParental.Name = "dgtMajorMonoParental"
        Me.dgtMajorMonoParental.ReadOnly = True
        Me.dgtMajorMonoParental.ToolTipText = "Majoração por família monoparental"
        Me.dgtMajorMonoParental.Width = 99
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TabHorasExtraordinarias)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GroupBox2.Location = New System.Drawing.Point(549, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(313, 170)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Horas Extraordinárias"
        '
        'TabHorasExtraordinarias
        '
        Me.TabHorasExtraordinarias.Controls.Add(Me.tabDocentes)
        Me.TabHorasExtraordinarias.Controls.Add(Me.tabNaoDocentes)
        Me.TabHorasExtraordinarias.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabHorasExtraordinarias.Location = New System.Drawing.Point(3, 16)
        Me.TabHorasExtraordinarias.Name = "TabHorasExtraordinarias"
        Me.TabHorasExtraordinarias.SelectedIndex = 0
        Me.TabHorasExtraordinarias.Size = New System.Drawing.Size(307, 151)
        Me.TabHorasExtraordinarias.TabIndex = 0
        '
        'tabDocentes
        '
        Me.tabDocentes.BackColor = System.Drawing.Color.White
        Me.tabDocentes.Controls.Add(Me.TableLayoutPanel2)
        Me.tabDocentes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabDocentes.Location = New System.Drawing.Point(4, 22)
        Me.tabDocentes.Name = "tabDocentes"
        Me.tabDocentes.Size = New System.Drawing.Size(299, 117)
        Me.tabDocentes.TabIndex = 0
        Me.tabDocentes.Text = "Docentes"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BorderColor = System.Drawing.Color.FromArgb(101, 147, 207)
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 7.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 217.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.CmbTotalHorasDocente, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Label14, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCoef2HoraExtraordinario_Nocturno_D, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCoef1HoraExtraordinario_Nocturno_D, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCoef2HoraExtraordinario_Diurno_D, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCoef1HoraExtraordinario_Diurno_D, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNoturno_2D, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDiurno_1D, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNoturno_1D, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDiurno_2D, 1, 2)
        Me.TableLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 3.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(299, 125)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'CmbTotalHorasDocente
        '
        Me.CmbTotalHorasDocente.BackColor = System.Drawing.Color.White
        Me.CmbTotalHorasDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbTotalHorasDocente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTotalHorasDocente.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTotalHorasDocente.Location = New System.Drawing.Point(229, 91)
        Me.CmbTotalHorasDocente.Name = "CmbTotalHorasDocente"
        Me.CmbTotalHorasDocente.Size = New System.Drawing.Size(54, 25)
        Me.CmbTotalHorasDocente.TabIndex = 0
        '
        'txtCoef2HoraExtraordinario_Nocturno_D
        '
        Me.txtCoef2HoraExtraordinario_Nocturno_D.AllowDrag = False
        Me.txtCoef2HoraExtraordinario_Nocturno_D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef2HoraExtraordinario_Nocturno_D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef2HoraExtraordinario_Nocturno_D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef2HoraExtraordinario_Nocturno_D.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef2HoraExtraordinario_Nocturno_D.Location = New System.Drawing.Point(232, 72)
        Me.txtCoef2HoraExtraordinario_Nocturno_D.MaxLength = 8
        Me.txtCoef2HoraExtraordinario_Nocturno_D.Name = "txtCoef2HoraExtraordinario_Nocturno_D"
        Me.txtCoef2HoraExtraordinario_Nocturno_D.Size = New System.Drawing.Size(56, 16)
        Me.txtCoef2HoraExtraordinario_Nocturno_D.TabIndex = 0
        Me.txtCoef2HoraExtraordinario_Nocturno_D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoef1HoraExtraordinario_Nocturno_D
        '
        Me.txtCoef1HoraExtraordinario_Nocturno_D.AllowDrag = False
        Me.txtCoef1HoraExtraordinario_Nocturno_D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef1HoraExtraordinario_Nocturno_D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef1HoraExtraordinario_Nocturno_D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef1HoraExtraordinario_Nocturno_D.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef1HoraExtraordinario_Nocturno_D.Location = New System.Drawing.Point(232, 50)
        Me.txtCoef1HoraExtraordinario_Nocturno_D.MaxLength = 8
        Me.txtCoef1HoraExtraordinario_Nocturno_D.Name = "txtCoef1HoraExtraordinario_Nocturno_D"
        Me.txtCoef1HoraExtraordinario_Nocturno_D.Size = New System.Drawing.Size(56, 16)
        Me.txtCoef1HoraExtraordinario_Nocturno_D.TabIndex = 0
        Me.txtCoef1HoraExtraordinario_Nocturno_D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoef2HoraExtraordinario_Diurno_D
        '
        Me.txtCoef2HoraExtraordinario_Diurno_D.AllowDrag = False
        Me.txtCoef2HoraExtraordinario_Diurno_D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef2HoraExtraordinario_Diurno_D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef2HoraExtraordinario_Diurno_D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef2HoraExtraordinario_Diurno_D.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef2HoraExtraordinario_Diurno_D.Location = New System.Drawing.Point(232, 28)
        Me.txtCoef2HoraExtraordinario_Diurno_D.MaxLength = 8
        Me.txtCoef2HoraExtraordinario_Diurno_D.Name = "txtCoef2HoraExtraordinario_Diurno_D"
        Me.txtCoef2HoraExtraordinario_Diurno_D.Size = New System.Drawing.Size(56, 16)
        Me.txtCoef2HoraExtraordinario_Diurno_D.TabIndex = 0
        Me.txtCoef2HoraExtraordinario_Diurno_D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoef1HoraExtraordinario_Diurno_D
        '
        Me.txtCoef1HoraExtraordinario_Diurno_D.AllowDrag = False
        Me.txtCoef1HoraExtraordinario_Diurno_D.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef1HoraExtraordinario_Diurno_D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef1HoraExtraordinario_Diurno_D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef1HoraExtraordinario_Diurno_D.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef1HoraExtraordinario_Diurno_D.Location = New System.Drawing.Point(232, 6)
        Me.txtCoef1HoraExtraordinario_Diurno_D.MaxLength = 8
        Me.txtCoef1HoraExtraordinario_Diurno_D.Name = "txtCoef1HoraExtraordinario_Diurno_D"
        Me.txtCoef1HoraExtraordinario_Diurno_D.Size = New System.Drawing.Size(56, 16)
        Me.txtCoef1HoraExtraordinario_Diurno_D.TabIndex = 0
        Me.txtCoef1HoraExtraordinario_Diurno_D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'tabNaoDocentes
        '
        Me.tabNaoDocentes.BackColor = System.Drawing.Color.White
        Me.tabNaoDocentes.Controls.Add(Me.TableLayoutPanel5)
        Me.tabNaoDocentes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabNaoDocentes.Location = New System.Drawing.Point(4, 22)
        Me.tabNaoDocentes.Name = "tabNaoDocentes"
        Me.tabNaoDocentes.Size = New System.Drawing.Size(299, 117)
        Me.tabNaoDocentes.TabIndex = 1
        Me.tabNaoDocentes.Text = "Não Docentes"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BorderColor = System.Drawing.Color.FromArgb(101, 147, 207)
        Me.TableLayoutPanel5.ColumnCount = 5
        Me.TableLayoutPanel5.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 7.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 206.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 7.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoef2HoraExtraordinario_Nocturno_ND, 3, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoef1HoraExtraordinario_Nocturno_ND, 3, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoef2HoraExtraordinario_Diurno_ND, 3, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoef1HoraExtraordinario_Diurno_ND, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblDiurno_1N, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblNoturno_1N, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.lblDiurno_2N, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.lblNoturno_2N, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.lblHorarioNaoDocente, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.CmbTotalHorasNaoDocente, 3, 5)
        Me.TableLayoutPanel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 6
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 3.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(299, 117)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'txtCoef2HoraExtraordinario_Nocturno_ND
        '
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.AllowDrag = False
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.Location = New System.Drawing.Point(221, 72)
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.MaxLength = 8
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.Name = "txtCoef2HoraExtraordinario_Nocturno_ND"
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.Size = New System.Drawing.Size(54, 16)
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.TabIndex = 0
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoef1HoraExtraordinario_Nocturno_ND
        '
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.AllowDrag = False
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.Location = New System.Drawing.Point(221, 50)
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.MaxLength = 8
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.Name = "txtCoef1HoraExtraordinario_Nocturno_ND"
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.Size = New System.Drawing.Size(54, 16)
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.TabIndex = 0
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoef2HoraExtraordinario_Diurno_ND
        '
        Me.txtCoef2HoraExtraordinario_Diurno_ND.AllowDrag = False
        Me.txtCoef2HoraExtraordinario_Diurno_ND.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef2HoraExtraordinario_Diurno_ND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef2HoraExtraordinario_Diurno_ND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef2HoraExtraordinario_Diurno_ND.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef2HoraExtraordinario_Diurno_ND.Location = New System.Drawing.Point(221, 28)
        Me.txtCoef2HoraExtraordinario_Diurno_ND.MaxLength = 8
        Me.txtCoef2HoraExtraordinario_Diurno_ND.Name = "txtCoef2HoraExtraordinario_Diurno_ND"
        Me.txtCoef2HoraExtraordinario_Diurno_ND.Size = New System.Drawing.Size(54, 16)
        Me.txtCoef2HoraExtraordinario_Diurno_ND.TabIndex = 0
        Me.txtCoef2HoraExtraordinario_Diurno_ND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoef1HoraExtraordinario_Diurno_ND
        '
        Me.txtCoef1HoraExtraordinario_Diurno_ND.AllowDrag = False
        Me.txtCoef1HoraExtraordinario_Diurno_ND.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.txtCoef1HoraExtraordinario_Diurno_ND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoef1HoraExtraordinario_Diurno_ND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoef1HoraExtraordinario_Diurno_ND.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoef1HoraExtraordinario_Diurno_ND.Location = New System.Drawing.Point(221, 6)
        Me.txtCoef1HoraExtraordinario_Diurno_ND.MaxLength = 8
        Me.txtCoef1HoraExtraordinario_Diurno_ND.Name = "txtCoef1HoraExtraordinario_Diurno_ND"
        Me.txtCoef1HoraExtraordinario_Diurno_ND.Size = New System.Drawing.Size(54, 16)
        Me.txtCoef1HoraExtraordinario_Diurno_ND.TabIndex = 0
        Me.txtCoef1HoraExtraordinario_Diurno_ND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblHorarioNaoDocente
        '
        Me.lblHorarioNaoDocente.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblHorarioNaoDocente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHorarioNaoDocente.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblHorarioNaoDocente.Location = New System.Drawing.Point(7, 91)
        Me.lblHorarioNaoDocente.Name = "lblHorarioNaoDocente"
        Me.lblHorarioNaoDocente.Size = New System.Drawing.Size(206, 20)
        Me.lblHorarioNaoDocente.TabIndex = 0
        Me.lblHorarioNaoDocente.Text = "Horário (Total de Horas)"
        Me.lblHorarioNaoDocente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHorarioNaoDocente.Visible = False
        '
        'CmbTotalHorasNaoDocente
        '
        Me.CmbTotalHorasNaoDocente.BackColor = System.Drawing.Color.White
        Me.CmbTotalHorasNaoDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbTotalHorasNaoDocente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTotalHorasNaoDocente.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTotalHorasNaoDocente.Location = New System.Drawing.Point(218, 91)
        Me.CmbTotalHorasNaoDocente.Name = "CmbTotalHorasNaoDocente"
        Me.CmbTotalHorasNaoDocente.Size = New System.Drawing.Size(54, 25)
        Me.CmbTotalHorasNaoDocente.TabIndex = 0
        Me.CmbTotalHorasNaoDocente.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GroupBox3.Location = New System.Drawing.Point(549, 182)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(313, 219)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bonificações por Deficiência"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BorderColor = System.Drawing.Color.FromArgb(101, 147, 207)
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 297.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.DGBonificacoesDeficiencia, 1, 1)
        Me.TableLayoutPanel7.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(307, 200)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'DGBonificacoesDeficiencia
        '
        Me.DGBonificacoesDeficiencia.AllowDrag = False
        Me.DGBonificacoesDeficiencia.AllowUserToAddRows = False
        Me.DGBonificacoesDeficiencia.AllowUserToDeleteRows = False
        Me.DGBonificacoesDeficiencia.AllowUserToResizeColumns = False
        Me.DGBonificacoesDeficiencia.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBonificacoesDeficiencia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGBonificacoesDeficiencia.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGBonificacoesDeficiencia.BackgroundColor = System.Drawing.Color.White
        Me.DGBonificacoesDeficiencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGBonificacoesDeficiencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGBonificacoesDeficiencia.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGBonificacoesDeficiencia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGBonificacoesDeficiencia.ColumnHeadersHeight = 26
        Me.DGBonificacoesDeficiencia.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtGrupoEtario, Me.dgtMontante})
        Me.DGBonificacoesDeficiencia.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGBonificacoesDeficiencia.ItemsPerPage = 30
        Me.DGBonificacoesDeficiencia.Location = New System.Drawing.Point(8, 8)
        Me.DGBonificacoesDeficiencia.Name = "DGBonificacoesDeficiencia"
        Me.DGBonificacoesDeficiencia.ReadOnly = True
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGBonificacoesDeficiencia.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGBonificacoesDeficiencia.RowHeadersVisible = False
        Me.DGBonificacoesDeficiencia.RowHeadersWidth = 50
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGBonificacoesDeficiencia.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGBonificacoesDeficiencia.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBonificacoesDeficiencia.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGBonificacoesDeficiencia.Size = New System.Drawing.Size(291, 184)
        Me.DGBonificacoesDeficiencia.TabIndex = 0
        Me.DGBonificacoesDeficiencia.UseInternalPaging = False
        '
        'dgtGrupoEtario
        '
        Me.dgtGrupoEtario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtGrupoEtario.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtGrupoEtario.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtGrupoEtario.HeaderText = "Grupo Etário"
        Me.dgtGrupoEtario.Name = "dgtGrupoEtario"
        Me.dgtGrupoEtario.ReadOnly = True
        Me.dgtGrupoEtario.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtGrupoEtario.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtGrupoEtario.Width = 200
        '
        'dgtMontante
        '
        Me.dgtMontante.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.NullValue = Nothing
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtMontante.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtMontante.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMontante.HeaderText = "Montante"
        Me.dgtMontante.MinimumWidth = 45
        Me.dgtMontante.Name = "dgtMontante"
        Me.dgtMontante.ReadOnly = True
        Me.dgtMontante.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMontante.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtMontante.Width = 96
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Controls.Add(Me.DGSubsidioFamiliar)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(120, 173, 95)
        Me.GroupBox4.Location = New System.Drawing.Point(24, 182)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(475, 219)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Subsídio Familiar"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Controls.Add(Label16)
        Me.Panel1.Controls.Add(Label15)
        Me.Panel1.Controls.Add(Me.txtMajoracaoFamiliasMonoparentais)
        Me.Panel1.Location = New System.Drawing.Point(6, 176)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 40)
        Me.Panel1.TabIndex = 0
        '
        'txtMajoracaoFamiliasMonoparentais
        '
        Me.txtMajoracaoFamiliasMonoparentais.AllowDrag = False
        Me.txtMajoracaoFamiliasMonoparentais.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMajoracaoFamiliasMonoparentais.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMajoracaoFamiliasMonoparentais.ForeColor = System.Drawing.Color.DimGray
        Me.txtMajoracaoFamiliasMonoparentais.Location = New System.Drawing.Point(349, 4)
        Me.txtMajoracaoFamiliasMonoparentais.MaxLength = 8
        Me.txtMajoracaoFamiliasMonoparentais.Name = "txtMajoracaoFamiliasMonoparentais"
        Me.txtMajoracaoFamiliasMonoparentais.Size = New System.Drawing.Size(85, 20)
        Me.txtMajoracaoFamiliasMonoparentais.TabIndex = 0
        Me.txtMajoracaoFamiliasMonoparentais.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BorderColor = System.Drawing.Color.FromArgb(101, 147, 207)
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 210.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.Controls.Add(Label6, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Label7, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Label8, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Label9, 1, 5)
        Me.TableLayoutPanel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(293, 112)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrag = False
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView1.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DataGridView1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.DataGridView1.ItemsPerPage = 30
        Me.DataGridView1.Location = New System.Drawing.Point(0, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 50
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridView1.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridView1.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(313, 156)
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.UseInternalPaging = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Pos."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 45
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nível"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 45
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 55
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "Anos"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 45
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 45
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn4.HeaderText = "Índice"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.NullValue = Nothing
        DataGridViewCellStyle26.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn5.HeaderText = "Vencimento"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn6.HeaderText = "Alteração"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn7.HeaderText = "Modança"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 11
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn8.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 14
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 14
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.CmdGravar.Location = New System.Drawing.Point(872, 365)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'TabGerais
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Location = New System.Drawing.Point(144, 106)
        Me.Size = New System.Drawing.Size(931, 422)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGSubsidioFamiliar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TabHorasExtraordinarias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabHorasExtraordinarias.ResumeLayout(False)
        Me.tabDocentes.ResumeLayout(False)
        Me.tabNaoDocentes.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGBonificacoesDeficiencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    '''<summary>
    '''lblNoturno_2D control.
    '''</summary>
    Friend WithEvents lblNoturno_2D As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''lblDiurno_1D control.
    '''</summary>
    Friend WithEvents lblDiurno_1D As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''lblNoturno_1D control.
    '''</summary>
    Friend WithEvents lblNoturno_1D As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''lblDiurno_2D control.
    '''</summary>
    Friend WithEvents lblDiurno_2D As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''lblDiurno_1N control.
    '''</summary>
    Friend WithEvents lblDiurno_1N As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''lblNoturno_1N control.
    '''</summary>
    Friend WithEvents lblNoturno_1N As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''lblDiurno_2N control.
    '''</summary>
    Friend WithEvents lblDiurno_2N As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''lblNoturno_2N control.
    '''</summary>
    Friend WithEvents lblNoturno_2N As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''DadosHabilitacoesProfissionalizacao1 control.
    '''</summary>
    Friend WithEvents DadosHabilitacoesProfissionalizacao1 As Pessoal.DadosHabilitacoesProfissionalizacao

    '''<summary>
    '''GroupBox1 control.
    '''</summary>
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox

    '''<summary>
    '''TableLayoutPanel1 control.
    '''</summary>
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel

    '''<summary>
    '''txtAbonoParaFalhas control.
    '''</summary>
    Friend WithEvents txtAbonoParaFalhas As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtIndice100HorasExtraordinarias control.
    '''</summary>
    Friend WithEvents txtIndice100HorasExtraordinarias As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtIndice100NaoDocentes control.
    '''</summary>
    Friend WithEvents txtIndice100NaoDocentes As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtIndice100Docentes control.
    '''</summary>
    Friend WithEvents txtIndice100Docentes As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtSubRefeicao control.
    '''</summary>
    Friend WithEvents txtSubRefeicao As Pessoal.TextBoxComVirgula

    '''<summary>
    '''Panel2 control.
    '''</summary>
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel

    '''<summary>
    '''txtAbonoFalhasIsentoIRS control.
    '''</summary>
    Friend WithEvents txtAbonoFalhasIsentoIRS As Pessoal.TextBoxComVirgula

    '''<summary>
    '''DGSubsidioFamiliar control.
    '''</summary>
    Friend WithEvents DGSubsidioFamiliar As Gizmox.WebGUI.Forms.DataGridView

    '''<summary>
    '''dgtEscalao_SF control.
    '''</summary>
    Friend WithEvents dgtEscalao_SF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''dgtRendimentosDe control.
    '''</summary>
    Friend WithEvents dgtRendimentosDe As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''dgtRendimentosAte control.
    '''</summary>
    Friend WithEvents dgtRendimentosAte As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''dgtAte12Meses control.
    '''</summary>
    Friend WithEvents dgtAte12Meses As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''dgtEntre12e36 control.
    '''</summary>
    Friend WithEvents dgtEntre12e36 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''dgtMaior12Meses control.
    '''</summary>
    Friend WithEvents dgtMaior12Meses As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''dgtMajorMonoParental control.
    '''</summary>
    Friend WithEvents dgtMajorMonoParental As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''GroupBox2 control.
    '''</summary>
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox

    '''<summary>
    '''TabHorasExtraordinarias control.
    '''</summary>
    Friend WithEvents TabHorasExtraordinarias As Gizmox.WebGUI.Forms.TabControl

    '''<summary>
    '''tabDocentes control.
    '''</summary>
    Friend WithEvents tabDocentes As Gizmox.WebGUI.Forms.TabPage

    '''<summary>
    '''TableLayoutPanel2 control.
    '''</summary>
    Friend WithEvents TableLayoutPanel2 As Gizmox.WebGUI.Forms.TableLayoutPanel

    '''<summary>
    '''CmbTotalHorasDocente control.
    '''</summary>
    Friend WithEvents CmbTotalHorasDocente As Gizmox.WebGUI.Forms.ComboBox

    '''<summary>
    '''txtCoef2HoraExtraordinario_Nocturno_D control.
    '''</summary>
    Friend WithEvents txtCoef2HoraExtraordinario_Nocturno_D As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtCoef1HoraExtraordinario_Nocturno_D control.
    '''</summary>
    Friend WithEvents txtCoef1HoraExtraordinario_Nocturno_D As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtCoef2HoraExtraordinario_Diurno_D control.
    '''</summary>
    Friend WithEvents txtCoef2HoraExtraordinario_Diurno_D As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtCoef1HoraExtraordinario_Diurno_D control.
    '''</summary>
    Friend WithEvents txtCoef1HoraExtraordinario_Diurno_D As Pessoal.TextBoxComVirgula

    '''<summary>
    '''tabNaoDocentes control.
    '''</summary>
    Friend WithEvents tabNaoDocentes As Gizmox.WebGUI.Forms.TabPage

    '''<summary>
    '''TableLayoutPanel5 control.
    '''</summary>
    Friend WithEvents TableLayoutPanel5 As Gizmox.WebGUI.Forms.TableLayoutPanel

    '''<summary>
    '''txtCoef2HoraExtraordinario_Nocturno_ND control.
    '''</summary>
    Friend WithEvents txtCoef2HoraExtraordinario_Nocturno_ND As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtCoef1HoraExtraordinario_Nocturno_ND control.
    '''</summary>
    Friend WithEvents txtCoef1HoraExtraordinario_Nocturno_ND As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtCoef2HoraExtraordinario_Diurno_ND control.
    '''</summary>
    Friend WithEvents txtCoef2HoraExtraordinario_Diurno_ND As Pessoal.TextBoxComVirgula

    '''<summary>
    '''txtCoef1HoraExtraordinario_Diurno_ND control.
    '''</summary>
    Friend WithEvents txtCoef1HoraExtraordinario_Diurno_ND As Pessoal.TextBoxComVirgula

    '''<summary>
    '''lblHorarioNaoDocente control.
    '''</summary>
    Friend WithEvents lblHorarioNaoDocente As Gizmox.WebGUI.Forms.Label

    '''<summary>
    '''CmbTotalHorasNaoDocente control.
    '''</summary>
    Friend WithEvents CmbTotalHorasNaoDocente As Gizmox.WebGUI.Forms.ComboBox

    '''<summary>
    '''GroupBox3 control.
    '''</summary>
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox

    '''<summary>
    '''TableLayoutPanel7 control.
    '''</summary>
    Friend WithEvents TableLayoutPanel7 As Gizmox.WebGUI.Forms.TableLayoutPanel

    '''<summary>
    '''DGBonificacoesDeficiencia control.
    '''</summary>
    Friend WithEvents DGBonificacoesDeficiencia As Gizmox.WebGUI.Forms.DataGridView

    '''<summary>
    '''dgtGrupoEtario control.
    '''</summary>
    Friend WithEvents dgtGrupoEtario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''dgtMontante control.
    '''</summary>
    Friend WithEvents dgtMontante As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''GroupBox4 control.
    '''</summary>
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox

    '''<summary>
    '''Panel1 control.
    '''</summary>
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel

    '''<summary>
    '''txtMajoracaoFamiliasMonoparentais control.
    '''</summary>
    Friend WithEvents txtMajoracaoFamiliasMonoparentais As Pessoal.TextBoxComVirgula

    '''<summary>
    '''TableLayoutPanel3 control.
    '''</summary>
    Friend WithEvents TableLayoutPanel3 As Gizmox.WebGUI.Forms.TableLayoutPanel

    '''<summary>
    '''DataGridView1 control.
    '''</summary>
    Friend WithEvents DataGridView1 As Gizmox.WebGUI.Forms.DataGridView

    '''<summary>
    '''DataGridViewTextBoxColumn1 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn2 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn3 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn4 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn5 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn6 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn7 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn8 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''DataGridViewTextBoxColumn9 control.
    '''</summary>
    Friend WithEvents DataGridViewTextBoxColumn9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    '''<summary>
    '''CmdGravar control.
    '''</summary>
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    '''<summary>
    '''ToolTip1 control.
    '''</summary>
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
