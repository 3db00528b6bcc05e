Partial Class MenuAuxilios
    Inherits InovarMais.Core.Web.UserControlBase

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btGravarGuia = New Gizmox.WebGUI.Forms.Button()
        Me.btGravarProcessos = New Gizmox.WebGUI.Forms.Button()
        Me.btCodigo00CGA = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btAtivar = New Gizmox.WebGUI.Forms.Button()
        Me.txtProcessoAtual = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtProcessoAntigo = New Gizmox.WebGUI.Forms.TextBox()
        Me.btGravarGrupo = New Gizmox.WebGUI.Forms.Button()
        Me.txtProcessoGrupo = New Gizmox.WebGUI.Forms.TextBox()
        Me.btDuplicarFicha = New Gizmox.WebGUI.Forms.Button()
        Me.txtProcessoDuplicarFicha = New Gizmox.WebGUI.Forms.TextBox()
        Me.btCodigosPostais = New Gizmox.WebGUI.Forms.Button()
        Me.btCriarAnoLetivo = New Gizmox.WebGUI.Forms.Button()
        Me.cmbAnoLetivoEmFalta = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btFeriasConcedidas = New Gizmox.WebGUI.Forms.Button()
        Me.btIBAN = New Gizmox.WebGUI.Forms.Button()
        Me.btExportaIdentificacoes = New Gizmox.WebGUI.Forms.Button()
        Me.btImportarIdentificacoes = New Gizmox.WebGUI.Forms.Button()
        Me.btRecuperarIndices = New Gizmox.WebGUI.Forms.Button()
        Me.txtPasswordIndices = New Gizmox.WebGUI.Forms.TextBox()
        Me.btImportarDoc = New Gizmox.WebGUI.Forms.Button()
        Me.btVencFev2017 = New Gizmox.WebGUI.Forms.Button()
        Me.btFicheiroEVVOTOR = New Gizmox.WebGUI.Forms.Button()
        Me.btIRSImportacoes = New Gizmox.WebGUI.Forms.Button()
        Me.btFeriasConcedidasRetif = New Gizmox.WebGUI.Forms.Button()
        Me.txtCP3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCP4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCPLocalidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.btNomesMinusculos = New Gizmox.WebGUI.Forms.Button()
        Me.btPrimeiraLetraMaiuscula = New Gizmox.WebGUI.Forms.Button()
        Me.btNomesMaisculos = New Gizmox.WebGUI.Forms.Button()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.gbDiversos = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btMunicipios = New Gizmox.WebGUI.Forms.Button()
        Me.btDiferencaTaxaJaneiro2015 = New Gizmox.WebGUI.Forms.Button()
        Me.btCargos = New Gizmox.WebGUI.Forms.Button()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.gbVencimentos = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btRecalcularVencParaRetroativos = New Gizmox.WebGUI.Forms.Button()
        Me.btAlterarAtividade519 = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcularIRSMesAdicionalExames = New Gizmox.WebGUI.Forms.Button()
        Me.btIGEFEHorasExtras = New Gizmox.WebGUI.Forms.Button()
        Me.btRetroSRJunho2023 = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcularCGA = New Gizmox.WebGUI.Forms.Button()
        Me.btDifIRS_DL10B = New Gizmox.WebGUI.Forms.Button()
        Me.btValidarVencimentos_DL26B = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcularVencimentos_DL26B = New Gizmox.WebGUI.Forms.Button()
        Me.btCGA_Codigo58 = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalculaSubRef = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcularVencimentos = New Gizmox.WebGUI.Forms.Button()
        Me.btCodigoCGA25 = New Gizmox.WebGUI.Forms.Button()
        Me.btVerificarFicheiroIRSMensal = New Gizmox.WebGUI.Forms.Button()
        Me.btVencJan2015 = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarEntidadePatronalADSEJaneiro2015 = New Gizmox.WebGUI.Forms.Button()
        Me.btTaxaADSE = New Gizmox.WebGUI.Forms.Button()
        Me.btObsVencJunho = New Gizmox.WebGUI.Forms.Button()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.btApagarVencimentos = New Gizmox.WebGUI.Forms.Button()
        Me.btCGAEntidade = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcularTributavelIRS = New Gizmox.WebGUI.Forms.Button()
        Me.btVencJan2013 = New Gizmox.WebGUI.Forms.Button()
        Me.pnlGuias = New Gizmox.WebGUI.Forms.Panel()
        Me.txtNGuiaNova = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNGuiaAntiga = New Gizmox.WebGUI.Forms.TextBox()
        Me.gbEscaloes = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btRecalcVencIGEFENotaInf_5 = New Gizmox.WebGUI.Forms.Button()
        Me.btCorrigirEscaloes = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.pnlDocumentos = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlRecuperarIndices = New Gizmox.WebGUI.Forms.Panel()
        Me.btRegistosBiograficos = New Gizmox.WebGUI.Forms.Button()
        Me.pnlImportaExportaIdentificacoes = New Gizmox.WebGUI.Forms.Panel()
        Me.btQUALATIA = New Gizmox.WebGUI.Forms.Button()
        Me.pnlCodigoPostal = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlDuplicarFicha = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlApagaGrupo = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlProcessoApagado = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlAlterarProcessos = New Gizmox.WebGUI.Forms.Panel()
        Me.OpenFileDialogImpPessoal = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label11 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label12 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label13 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label14 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.gbDiversos.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gbVencimentos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlGuias.SuspendLayout()
        Me.gbEscaloes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlDocumentos.SuspendLayout()
        Me.pnlRecuperarIndices.SuspendLayout()
        Me.pnlImportaExportaIdentificacoes.SuspendLayout()
        Me.pnlCodigoPostal.SuspendLayout()
        Me.pnlDuplicarFicha.SuspendLayout()
        Me.pnlApagaGrupo.SuspendLayout()
        Me.pnlProcessoApagado.SuspendLayout()
        Me.pnlAlterarProcessos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(9, 7)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(129, 23)
        Label2.TabIndex = 0
        Label2.Text = "Alterar Guia Número"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(202, 7)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(98, 23)
        Label1.TabIndex = 0
        Label1.Text = "Para o Número"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(211, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(98, 23)
        Label3.TabIndex = 0
        Label3.Text = "Para o Número"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(9, 1)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(150, 23)
        Label4.TabIndex = 0
        Label4.Text = "Alterar Processo Número"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(9, 7)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(146, 23)
        Label6.TabIndex = 0
        Label6.Text = "Colocar Código CGA '00'"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(2, 2)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(89, 23)
        Label5.TabIndex = 0
        Label5.Text = "Apagar Grupo"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(1, 2)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(128, 23)
        Label8.TabIndex = 0
        Label8.Text = "Duplicar Ficha (AEC's)"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(9, -1)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(121, 23)
        Label10.TabIndex = 0
        Label10.Text = "Criar Código Postal"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(4, 2)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(100, 23)
        Label11.TabIndex = 0
        Label11.Text = "Criar Ano Letivo"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(5, 5)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(351, 23)
        Label9.TabIndex = 0
        Label9.Text = "Exportar Fichas Identificação (p/ programa Inovar Pessoal)"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(5, 31)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(354, 23)
        Label12.TabIndex = 0
        Label12.Text = "Importar Fichas Identificação (de programa Inovar Pessoal)"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(1, 2)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(179, 23)
        Label13.TabIndex = 0
        Label13.Text = "Recuperar Indices Docentes"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(1, 2)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(187, 23)
        Label14.TabIndex = 0
        Label14.Text = "Importar Documentos Pessoal"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btGravarGuia
        '
        Me.btGravarGuia.BackColor = System.Drawing.Color.White
        Me.btGravarGuia.CustomTemplate = "BtGravar_Style"
        Me.btGravarGuia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravarGuia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravarGuia.Location = New System.Drawing.Point(365, 7)
        Me.btGravarGuia.Name = "btGravarGuia"
        Me.btGravarGuia.Size = New System.Drawing.Size(23, 25)
        Me.btGravarGuia.TabIndex = 0
        Me.btGravarGuia.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravarGuia, "Gravar")
        '
        'btGravarProcessos
        '
        Me.btGravarProcessos.BackColor = System.Drawing.Color.White
        Me.btGravarProcessos.CustomTemplate = "BtGravar_Style"
        Me.btGravarProcessos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravarProcessos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravarProcessos.Location = New System.Drawing.Point(365, 1)
        Me.btGravarProcessos.Name = "btGravarProcessos"
        Me.btGravarProcessos.Size = New System.Drawing.Size(23, 25)
        Me.btGravarProcessos.TabIndex = 0
        Me.btGravarProcessos.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravarProcessos, "Gravar")
        '
        'btCodigo00CGA
        '
        Me.btCodigo00CGA.BackColor = System.Drawing.Color.White
        Me.btCodigo00CGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCodigo00CGA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCodigo00CGA.Location = New System.Drawing.Point(365, 7)
        Me.btCodigo00CGA.Name = "btCodigo00CGA"
        Me.btCodigo00CGA.Size = New System.Drawing.Size(23, 25)
        Me.btCodigo00CGA.TabIndex = 0
        Me.btCodigo00CGA.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btCodigo00CGA, "Procurar Vencimentos para alterar")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(233, 9)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(120, 25)
        Me.cmbMes.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbMes, "Mês do Vencimento")
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(155, 9)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(66, 25)
        Me.cmbAno.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAno, "Ano do Vencimento")
        '
        'btAtivar
        '
        Me.btAtivar.BackColor = System.Drawing.Color.White
        Me.btAtivar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtivar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAtivar.Location = New System.Drawing.Point(8, 2)
        Me.btAtivar.Name = "btAtivar"
        Me.btAtivar.Size = New System.Drawing.Size(216, 25)
        Me.btAtivar.TabIndex = 0
        Me.btAtivar.Text = "Reativar Processos Apagados"
        Me.ToolTip1.SetToolTip(Me.btAtivar, "Ativar")
        '
        'txtProcessoAtual
        '
        Me.txtProcessoAtual.AllowDrag = False
        Me.txtProcessoAtual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcessoAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtProcessoAtual.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcessoAtual.Location = New System.Drawing.Point(312, 4)
        Me.txtProcessoAtual.Name = "txtProcessoAtual"
        Me.txtProcessoAtual.Size = New System.Drawing.Size(46, 20)
        Me.txtProcessoAtual.TabIndex = 0
        Me.txtProcessoAtual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtProcessoAtual, "Número de Processo")
        '
        'txtProcessoAntigo
        '
        Me.txtProcessoAntigo.AllowDrag = False
        Me.txtProcessoAntigo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcessoAntigo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtProcessoAntigo.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcessoAntigo.Location = New System.Drawing.Point(159, 4)
        Me.txtProcessoAntigo.Name = "txtProcessoAntigo"
        Me.txtProcessoAntigo.Size = New System.Drawing.Size(47, 20)
        Me.txtProcessoAntigo.TabIndex = 0
        Me.txtProcessoAntigo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtProcessoAntigo, "Número de Processo")
        '
        'btGravarGrupo
        '
        Me.btGravarGrupo.BackColor = System.Drawing.Color.White
        Me.btGravarGrupo.CustomTemplate = "BtGravar_Style"
        Me.btGravarGrupo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravarGrupo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravarGrupo.Location = New System.Drawing.Point(141, 2)
        Me.btGravarGrupo.Name = "btGravarGrupo"
        Me.btGravarGrupo.Size = New System.Drawing.Size(23, 25)
        Me.btGravarGrupo.TabIndex = 0
        Me.btGravarGrupo.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravarGrupo, "Gravar")
        '
        'txtProcessoGrupo
        '
        Me.txtProcessoGrupo.AllowDrag = False
        Me.txtProcessoGrupo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcessoGrupo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtProcessoGrupo.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcessoGrupo.Location = New System.Drawing.Point(91, 5)
        Me.txtProcessoGrupo.Name = "txtProcessoGrupo"
        Me.txtProcessoGrupo.Size = New System.Drawing.Size(47, 20)
        Me.txtProcessoGrupo.TabIndex = 0
        Me.txtProcessoGrupo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtProcessoGrupo, "Número de Processo")
        '
        'btDuplicarFicha
        '
        Me.btDuplicarFicha.BackColor = System.Drawing.Color.White
        Me.btDuplicarFicha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDuplicarFicha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btDuplicarFicha.Location = New System.Drawing.Point(191, 3)
        Me.btDuplicarFicha.Name = "btDuplicarFicha"
        Me.btDuplicarFicha.Size = New System.Drawing.Size(23, 25)
        Me.btDuplicarFicha.TabIndex = 0
        Me.btDuplicarFicha.Text = "D"
        Me.ToolTip1.SetToolTip(Me.btDuplicarFicha, "Copiar a Ficha do Processo Indicado (Docentes de AEC's)")
        '
        'txtProcessoDuplicarFicha
        '
        Me.txtProcessoDuplicarFicha.AllowDrag = False
        Me.txtProcessoDuplicarFicha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcessoDuplicarFicha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtProcessoDuplicarFicha.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcessoDuplicarFicha.Location = New System.Drawing.Point(132, 5)
        Me.txtProcessoDuplicarFicha.Name = "txtProcessoDuplicarFicha"
        Me.txtProcessoDuplicarFicha.Size = New System.Drawing.Size(47, 20)
        Me.txtProcessoDuplicarFicha.TabIndex = 0
        Me.txtProcessoDuplicarFicha.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtProcessoDuplicarFicha, "Número de Processo")
        '
        'btCodigosPostais
        '
        Me.btCodigosPostais.BackColor = System.Drawing.Color.White
        Me.btCodigosPostais.CustomTemplate = "BtGravar_Style"
        Me.btCodigosPostais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCodigosPostais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCodigosPostais.Location = New System.Drawing.Point(365, -1)
        Me.btCodigosPostais.Name = "btCodigosPostais"
        Me.btCodigosPostais.Size = New System.Drawing.Size(23, 25)
        Me.btCodigosPostais.TabIndex = 0
        Me.btCodigosPostais.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btCodigosPostais, "Gravar")
        '
        'btCriarAnoLetivo
        '
        Me.btCriarAnoLetivo.BackColor = System.Drawing.Color.White
        Me.btCriarAnoLetivo.CustomTemplate = "BtGravar_Style"
        Me.btCriarAnoLetivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCriarAnoLetivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCriarAnoLetivo.Location = New System.Drawing.Point(198, 1)
        Me.btCriarAnoLetivo.Name = "btCriarAnoLetivo"
        Me.btCriarAnoLetivo.Size = New System.Drawing.Size(23, 25)
        Me.btCriarAnoLetivo.TabIndex = 0
        Me.btCriarAnoLetivo.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btCriarAnoLetivo, "Gravar")
        '
        'cmbAnoLetivoEmFalta
        '
        Me.cmbAnoLetivoEmFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAnoLetivoEmFalta.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbAnoLetivoEmFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnoLetivoEmFalta.Location = New System.Drawing.Point(104, 4)
        Me.cmbAnoLetivoEmFalta.Name = "cmbAnoLetivoEmFalta"
        Me.cmbAnoLetivoEmFalta.Size = New System.Drawing.Size(84, 25)
        Me.cmbAnoLetivoEmFalta.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAnoLetivoEmFalta, "Ano do Vencimento")
        '
        'btFeriasConcedidas
        '
        Me.btFeriasConcedidas.BackColor = System.Drawing.Color.White
        Me.btFeriasConcedidas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFeriasConcedidas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFeriasConcedidas.Location = New System.Drawing.Point(180, 97)
        Me.btFeriasConcedidas.Name = "btFeriasConcedidas"
        Me.btFeriasConcedidas.Size = New System.Drawing.Size(127, 25)
        Me.btFeriasConcedidas.TabIndex = 0
        Me.btFeriasConcedidas.Text = "Férias Concedidas"
        Me.ToolTip1.SetToolTip(Me.btFeriasConcedidas, "Atualizar Férias Concedidas (quando valor é zero)")
        '
        'btIBAN
        '
        Me.btIBAN.BackColor = System.Drawing.Color.White
        Me.btIBAN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIBAN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btIBAN.Location = New System.Drawing.Point(1015, 53)
        Me.btIBAN.Name = "btIBAN"
        Me.btIBAN.Size = New System.Drawing.Size(45, 30)
        Me.btIBAN.TabIndex = 0
        Me.btIBAN.Text = "IBAN"
        Me.ToolTip1.SetToolTip(Me.btIBAN, "Atualizar IBAN")
        Me.btIBAN.Visible = False
        '
        'btExportaIdentificacoes
        '
        Me.btExportaIdentificacoes.BackColor = System.Drawing.Color.White
        Me.btExportaIdentificacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportaIdentificacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExportaIdentificacoes.Location = New System.Drawing.Point(365, 3)
        Me.btExportaIdentificacoes.Name = "btExportaIdentificacoes"
        Me.btExportaIdentificacoes.Size = New System.Drawing.Size(23, 25)
        Me.btExportaIdentificacoes.TabIndex = 0
        Me.btExportaIdentificacoes.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExportaIdentificacoes, "Exportar Identificações")
        '
        'btImportarIdentificacoes
        '
        Me.btImportarIdentificacoes.BackColor = System.Drawing.Color.White
        Me.btImportarIdentificacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImportarIdentificacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImportarIdentificacoes.Location = New System.Drawing.Point(365, 29)
        Me.btImportarIdentificacoes.Name = "btImportarIdentificacoes"
        Me.btImportarIdentificacoes.Size = New System.Drawing.Size(23, 25)
        Me.btImportarIdentificacoes.TabIndex = 0
        Me.btImportarIdentificacoes.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImportarIdentificacoes, "Importar Identificações")
        '
        'btRecuperarIndices
        '
        Me.btRecuperarIndices.BackColor = System.Drawing.Color.White
        Me.btRecuperarIndices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecuperarIndices.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecuperarIndices.Location = New System.Drawing.Point(365, 3)
        Me.btRecuperarIndices.Name = "btRecuperarIndices"
        Me.btRecuperarIndices.Size = New System.Drawing.Size(23, 25)
        Me.btRecuperarIndices.TabIndex = 0
        Me.btRecuperarIndices.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecuperarIndices, "Recuperrar")
        '
        'txtPasswordIndices
        '
        Me.txtPasswordIndices.AllowDrag = False
        Me.txtPasswordIndices.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPasswordIndices.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtPasswordIndices.ForeColor = System.Drawing.Color.DimGray
        Me.txtPasswordIndices.Location = New System.Drawing.Point(170, 5)
        Me.txtPasswordIndices.Name = "txtPasswordIndices"
        Me.txtPasswordIndices.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswordIndices.Size = New System.Drawing.Size(186, 20)
        Me.txtPasswordIndices.TabIndex = 0
        Me.txtPasswordIndices.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPasswordIndices, "Password para correr o Auxilio")
        '
        'btImportarDoc
        '
        Me.btImportarDoc.BackColor = System.Drawing.Color.White
        Me.btImportarDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImportarDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImportarDoc.Location = New System.Drawing.Point(201, 2)
        Me.btImportarDoc.Name = "btImportarDoc"
        Me.btImportarDoc.Size = New System.Drawing.Size(23, 25)
        Me.btImportarDoc.TabIndex = 0
        Me.btImportarDoc.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImportarDoc, "Importar")
        '
        'btVencFev2017
        '
        Me.btVencFev2017.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btVencFev2017.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVencFev2017.ForeColor = System.Drawing.Color.White
        Me.btVencFev2017.Location = New System.Drawing.Point(436, 88)
        Me.btVencFev2017.Name = "btVencFev2017"
        Me.btVencFev2017.Size = New System.Drawing.Size(322, 25)
        Me.btVencFev2017.TabIndex = 0
        Me.btVencFev2017.Text = "Recalcular IRS (Vencimentos fevereiro de 2023)"
        Me.ToolTip1.SetToolTip(Me.btVencFev2017, "Recalcular o valor do IRS dos vencimentos de janeiro para poder corrigir nos venc" & _
        "imentos de fevereiro")
        Me.btVencFev2017.Visible = False
        '
        'btFicheiroEVVOTOR
        '
        Me.btFicheiroEVVOTOR.BackColor = System.Drawing.Color.White
        Me.btFicheiroEVVOTOR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFicheiroEVVOTOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFicheiroEVVOTOR.Location = New System.Drawing.Point(696, 21)
        Me.btFicheiroEVVOTOR.Name = "btFicheiroEVVOTOR"
        Me.btFicheiroEVVOTOR.Size = New System.Drawing.Size(83, 25)
        Me.btFicheiroEVVOTOR.TabIndex = 0
        Me.btFicheiroEVVOTOR.Text = "C.M.V.E."
        Me.ToolTip1.SetToolTip(Me.btFicheiroEVVOTOR, "Criar ficheiro para a Cãmara Municipal de Vila Exemplo")
        Me.btFicheiroEVVOTOR.Visible = False
        '
        'btIRSImportacoes
        '
        Me.btIRSImportacoes.BackColor = System.Drawing.Color.White
        Me.btIRSImportacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIRSImportacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btIRSImportacoes.Location = New System.Drawing.Point(874, 17)
        Me.btIRSImportacoes.Name = "btIRSImportacoes"
        Me.btIRSImportacoes.Size = New System.Drawing.Size(91, 64)
        Me.btIRSImportacoes.TabIndex = 0
        Me.btIRSImportacoes.Text = "Corrigir Tributável IRS - Importações"
        Me.ToolTip1.SetToolTip(Me.btIRSImportacoes, "Corrigir Tributável IRS - Importações QUALATIA")
        Me.btIRSImportacoes.Visible = False
        '
        'btFeriasConcedidasRetif
        '
        Me.btFeriasConcedidasRetif.BackColor = System.Drawing.Color.Red
        Me.btFeriasConcedidasRetif.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFeriasConcedidasRetif.ForeColor = System.Drawing.Color.White
        Me.btFeriasConcedidasRetif.Location = New System.Drawing.Point(309, 97)
        Me.btFeriasConcedidasRetif.Name = "btFeriasConcedidasRetif"
        Me.btFeriasConcedidasRetif.Size = New System.Drawing.Size(127, 25)
        Me.btFeriasConcedidasRetif.TabIndex = 0
        Me.btFeriasConcedidasRetif.Text = "Férias Tempos (Retif.)"
        Me.ToolTip1.SetToolTip(Me.btFeriasConcedidasRetif, "Verificar férias de docentes com faltas por tempos")
        '
        'txtCP3
        '
        Me.txtCP3.AllowDrag = False
        Me.txtCP3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCP3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCP3.ForeColor = System.Drawing.Color.DimGray
        Me.txtCP3.Location = New System.Drawing.Point(183, 2)
        Me.txtCP3.MaxLength = 3
        Me.txtCP3.Name = "txtCP3"
        Me.txtCP3.Size = New System.Drawing.Size(31, 20)
        Me.txtCP3.TabIndex = 0
        Me.txtCP3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCP4
        '
        Me.txtCP4.AllowDrag = False
        Me.txtCP4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCP4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCP4.ForeColor = System.Drawing.Color.DimGray
        Me.txtCP4.Location = New System.Drawing.Point(133, 2)
        Me.txtCP4.MaxLength = 4
        Me.txtCP4.Name = "txtCP4"
        Me.txtCP4.Size = New System.Drawing.Size(47, 20)
        Me.txtCP4.TabIndex = 0
        Me.txtCP4.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCPLocalidade
        '
        Me.txtCPLocalidade.AllowDrag = False
        Me.txtCPLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCPLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCPLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtCPLocalidade.Location = New System.Drawing.Point(220, 2)
        Me.txtCPLocalidade.MaxLength = 255
        Me.txtCPLocalidade.Name = "txtCPLocalidade"
        Me.txtCPLocalidade.Size = New System.Drawing.Size(138, 20)
        Me.txtCPLocalidade.TabIndex = 0
        '
        'btNomesMinusculos
        '
        Me.btNomesMinusculos.BackColor = System.Drawing.Color.White
        Me.btNomesMinusculos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNomesMinusculos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNomesMinusculos.Location = New System.Drawing.Point(11, 42)
        Me.btNomesMinusculos.Name = "btNomesMinusculos"
        Me.btNomesMinusculos.Size = New System.Drawing.Size(422, 25)
        Me.btNomesMinusculos.TabIndex = 0
        Me.btNomesMinusculos.Text = "Colocar Nomes com todas as Letras em Minúsculas"
        '
        'btPrimeiraLetraMaiuscula
        '
        Me.btPrimeiraLetraMaiuscula.BackColor = System.Drawing.Color.White
        Me.btPrimeiraLetraMaiuscula.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrimeiraLetraMaiuscula.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btPrimeiraLetraMaiuscula.Location = New System.Drawing.Point(11, 69)
        Me.btPrimeiraLetraMaiuscula.Name = "btPrimeiraLetraMaiuscula"
        Me.btPrimeiraLetraMaiuscula.Size = New System.Drawing.Size(422, 25)
        Me.btPrimeiraLetraMaiuscula.TabIndex = 0
        Me.btPrimeiraLetraMaiuscula.Text = "Colocar Nomes com primeiras Letras em Maiúsculas"
        '
        'btNomesMaisculos
        '
        Me.btNomesMaisculos.BackColor = System.Drawing.Color.White
        Me.btNomesMaisculos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNomesMaisculos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNomesMaisculos.Location = New System.Drawing.Point(11, 16)
        Me.btNomesMaisculos.Name = "btNomesMaisculos"
        Me.btNomesMaisculos.Size = New System.Drawing.Size(422, 25)
        Me.btNomesMaisculos.TabIndex = 0
        Me.btNomesMaisculos.Text = "Colocar Nomes com todas as Letras em Maiúsculas"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbDiversos)
        Me.Panel1.Controls.Add(Me.gbVencimentos)
        Me.Panel1.Controls.Add(Me.gbEscaloes)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1067, 457)
        Me.Panel1.TabIndex = 1
        '
        'gbDiversos
        '
        Me.gbDiversos.Controls.Add(Me.btFicheiroEVVOTOR)
        Me.gbDiversos.Controls.Add(Me.btMunicipios)
        Me.gbDiversos.Controls.Add(Me.btDiferencaTaxaJaneiro2015)
        Me.gbDiversos.Controls.Add(Me.btCargos)
        Me.gbDiversos.Controls.Add(Me.Panel4)
        Me.gbDiversos.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.gbDiversos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbDiversos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDiversos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.gbDiversos.Location = New System.Drawing.Point(0, 368)
        Me.gbDiversos.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 0)
        Me.gbDiversos.Name = "gbDiversos"
        Me.gbDiversos.Size = New System.Drawing.Size(1067, 54)
        Me.gbDiversos.TabIndex = 1
        Me.gbDiversos.TabStop = False
        Me.gbDiversos.Text = " Diversos"
        '
        'btMunicipios
        '
        Me.btMunicipios.BackColor = System.Drawing.Color.White
        Me.btMunicipios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMunicipios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btMunicipios.Location = New System.Drawing.Point(436, 21)
        Me.btMunicipios.Name = "btMunicipios"
        Me.btMunicipios.Size = New System.Drawing.Size(257, 25)
        Me.btMunicipios.TabIndex = 0
        Me.btMunicipios.Text = "Criar ficheiros de dados para os Municípios"
        '
        'btDiferencaTaxaJaneiro2015
        '
        Me.btDiferencaTaxaJaneiro2015.BackColor = System.Drawing.Color.White
        Me.btDiferencaTaxaJaneiro2015.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDiferencaTaxaJaneiro2015.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btDiferencaTaxaJaneiro2015.Location = New System.Drawing.Point(786, 17)
        Me.btDiferencaTaxaJaneiro2015.Name = "btDiferencaTaxaJaneiro2015"
        Me.btDiferencaTaxaJaneiro2015.Size = New System.Drawing.Size(172, 34)
        Me.btDiferencaTaxaJaneiro2015.TabIndex = 0
        Me.btDiferencaTaxaJaneiro2015.Text = "Diferenças Taxas Redução (Janeiro de 2015)"
        Me.btDiferencaTaxaJaneiro2015.Visible = False
        '
        'btCargos
        '
        Me.btCargos.BackColor = System.Drawing.Color.White
        Me.btCargos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCargos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCargos.Location = New System.Drawing.Point(245, 21)
        Me.btCargos.Name = "btCargos"
        Me.btCargos.Size = New System.Drawing.Size(168, 25)
        Me.btCargos.TabIndex = 0
        Me.btCargos.Text = "Corrigir Anos Civis Cargos"
        Me.btCargos.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Panel4.Controls.Add(Me.cmbAnoLetivoEmFalta)
        Me.Panel4.Controls.Add(Me.btCriarAnoLetivo)
        Me.Panel4.Controls.Add(Label11)
        Me.Panel4.Location = New System.Drawing.Point(11, 18)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(226, 31)
        Me.Panel4.TabIndex = 0
        '
        'gbVencimentos
        '
        Me.gbVencimentos.Controls.Add(Me.btRecalcularVencParaRetroativos)
        Me.gbVencimentos.Controls.Add(Me.btAlterarAtividade519)
        Me.gbVencimentos.Controls.Add(Me.btRecalcularIRSMesAdicionalExames)
        Me.gbVencimentos.Controls.Add(Me.btIGEFEHorasExtras)
        Me.gbVencimentos.Controls.Add(Me.btRetroSRJunho2023)
        Me.gbVencimentos.Controls.Add(Me.btRecalcularCGA)
        Me.gbVencimentos.Controls.Add(Me.btDifIRS_DL10B)
        Me.gbVencimentos.Controls.Add(Me.btValidarVencimentos_DL26B)
        Me.gbVencimentos.Controls.Add(Me.btRecalcularVencimentos_DL26B)
        Me.gbVencimentos.Controls.Add(Me.btCGA_Codigo58)
        Me.gbVencimentos.Controls.Add(Me.btRecalculaSubRef)
        Me.gbVencimentos.Controls.Add(Me.btIRSImportacoes)
        Me.gbVencimentos.Controls.Add(Me.btRecalcularVencimentos)
        Me.gbVencimentos.Controls.Add(Me.btCodigoCGA25)
        Me.gbVencimentos.Controls.Add(Me.btVencFev2017)
        Me.gbVencimentos.Controls.Add(Me.btVerificarFicheiroIRSMensal)
        Me.gbVencimentos.Controls.Add(Me.btVencJan2015)
        Me.gbVencimentos.Controls.Add(Me.btApagarEntidadePatronalADSEJaneiro2015)
        Me.gbVencimentos.Controls.Add(Me.btTaxaADSE)
        Me.gbVencimentos.Controls.Add(Me.btObsVencJunho)
        Me.gbVencimentos.Controls.Add(Me.Panel2)
        Me.gbVencimentos.Controls.Add(Me.btApagarVencimentos)
        Me.gbVencimentos.Controls.Add(Me.btCGAEntidade)
        Me.gbVencimentos.Controls.Add(Me.btRecalcularTributavelIRS)
        Me.gbVencimentos.Controls.Add(Me.btVencJan2013)
        Me.gbVencimentos.Controls.Add(Me.pnlGuias)
        Me.gbVencimentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.gbVencimentos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbVencimentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbVencimentos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.gbVencimentos.Location = New System.Drawing.Point(0, 221)
        Me.gbVencimentos.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 0)
        Me.gbVencimentos.Name = "gbVencimentos"
        Me.gbVencimentos.Size = New System.Drawing.Size(1067, 180)
        Me.gbVencimentos.TabIndex = 1
        Me.gbVencimentos.TabStop = False
        Me.gbVencimentos.Text = " Vencimentos "
        '
        'btRecalcularVencParaRetroativos
        '
        Me.btRecalcularVencParaRetroativos.BackColor = System.Drawing.Color.DarkGray
        Me.btRecalcularVencParaRetroativos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcularVencParaRetroativos.ForeColor = System.Drawing.Color.White
        Me.btRecalcularVencParaRetroativos.Location = New System.Drawing.Point(221, 114)
        Me.btRecalcularVencParaRetroativos.Name = "btRecalcularVencParaRetroativos"
        Me.btRecalcularVencParaRetroativos.Size = New System.Drawing.Size(224, 25)
        Me.btRecalcularVencParaRetroativos.TabIndex = 0
        Me.btRecalcularVencParaRetroativos.Text = "Calcular Retroativos (Janeiro 2026)"
        Me.btRecalcularVencParaRetroativos.Visible = False
        '
        'btAlterarAtividade519
        '
        Me.btAlterarAtividade519.BackColor = System.Drawing.Color.DarkGray
        Me.btAlterarAtividade519.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAlterarAtividade519.ForeColor = System.Drawing.Color.White
        Me.btAlterarAtividade519.Location = New System.Drawing.Point(11, 144)
        Me.btAlterarAtividade519.Name = "btAlterarAtividade519"
        Me.btAlterarAtividade519.Size = New System.Drawing.Size(208, 25)
        Me.btAlterarAtividade519.TabIndex = 0
        Me.btAlterarAtividade519.Text = "Alterar atividade 519"
        Me.btAlterarAtividade519.Visible = False
        '
        'btRecalcularIRSMesAdicionalExames
        '
        Me.btRecalcularIRSMesAdicionalExames.BackColor = System.Drawing.Color.DarkGray
        Me.btRecalcularIRSMesAdicionalExames.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcularIRSMesAdicionalExames.ForeColor = System.Drawing.Color.White
        Me.btRecalcularIRSMesAdicionalExames.Location = New System.Drawing.Point(231, 144)
        Me.btRecalcularIRSMesAdicionalExames.Name = "btRecalcularIRSMesAdicionalExames"
        Me.btRecalcularIRSMesAdicionalExames.Size = New System.Drawing.Size(320, 25)
        Me.btRecalcularIRSMesAdicionalExames.TabIndex = 0
        Me.btRecalcularIRSMesAdicionalExames.Text = "Recalcular IRS (Rubrica Exames - mês adicional)"
        Me.btRecalcularIRSMesAdicionalExames.Visible = True
        '
        'btIGEFEHorasExtras
        '
        Me.btIGEFEHorasExtras.BackColor = System.Drawing.Color.LimeGreen
        Me.btIGEFEHorasExtras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIGEFEHorasExtras.ForeColor = System.Drawing.Color.White
        Me.btIGEFEHorasExtras.Location = New System.Drawing.Point(645, 114)
        Me.btIGEFEHorasExtras.Name = "btIGEFEHorasExtras"
        Me.btIGEFEHorasExtras.Size = New System.Drawing.Size(326, 25)
        Me.btIGEFEHorasExtras.TabIndex = 0
        Me.btIGEFEHorasExtras.Text = "Retroativo Horas Extras - IGEFE (Dez./2025)"
        Me.btIGEFEHorasExtras.Visible = False
        '
        'btRetroSRJunho2023
        '
        Me.btRetroSRJunho2023.BackColor = System.Drawing.Color.White
        Me.btRetroSRJunho2023.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRetroSRJunho2023.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRetroSRJunho2023.Location = New System.Drawing.Point(457, 114)
        Me.btRetroSRJunho2023.Name = "btRetroSRJunho2023"
        Me.btRetroSRJunho2023.Size = New System.Drawing.Size(188, 25)
        Me.btRetroSRJunho2023.TabIndex = 0
        Me.btRetroSRJunho2023.Text = "Retroativo Sub. Ref. (2026)"
        Me.btRetroSRJunho2023.Visible = False
        '
        'btRecalcularCGA
        '
        Me.btRecalcularCGA.BackColor = System.Drawing.Color.White
        Me.btRecalcularCGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcularCGA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcularCGA.Location = New System.Drawing.Point(436, 56)
        Me.btRecalcularCGA.Name = "btRecalcularCGA"
        Me.btRecalcularCGA.Size = New System.Drawing.Size(322, 25)
        Me.btRecalcularCGA.TabIndex = 0
        Me.btRecalcularCGA.Text = "Recalcular Desconto CGA (Maio / 2023)"
        Me.btRecalcularCGA.Visible = False
        '
        'btDifIRS_DL10B
        '
        Me.btDifIRS_DL10B.BackColor = System.Drawing.Color.DarkGray
        Me.btDifIRS_DL10B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDifIRS_DL10B.ForeColor = System.Drawing.Color.White
        Me.btDifIRS_DL10B.Location = New System.Drawing.Point(1109, 108)
        Me.btDifIRS_DL10B.Name = "btDifIRS_DL10B"
        Me.btDifIRS_DL10B.Size = New System.Drawing.Size(177, 35)
        Me.btDifIRS_DL10B.TabIndex = 0
        Me.btDifIRS_DL10B.Text = "Alterações Salariais (Dec. Lei 10-B/2020) - Dif. IRS"
        Me.btDifIRS_DL10B.Visible = False
        '
        'btValidarVencimentos_DL26B
        '
        Me.btValidarVencimentos_DL26B.BackColor = System.Drawing.Color.DarkGray
        Me.btValidarVencimentos_DL26B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btValidarVencimentos_DL26B.ForeColor = System.Drawing.Color.White
        Me.btValidarVencimentos_DL26B.Location = New System.Drawing.Point(436, 23)
        Me.btValidarVencimentos_DL26B.Name = "btValidarVencimentos_DL26B"
        Me.btValidarVencimentos_DL26B.Size = New System.Drawing.Size(322, 25)
        Me.btValidarVencimentos_DL26B.TabIndex = 0
        Me.btValidarVencimentos_DL26B.Text = "Validar Vencimentos (Dec. Lei 26-B/2023)"
        Me.btValidarVencimentos_DL26B.Visible = False
        '
        'btRecalcularVencimentos_DL26B
        '
        Me.btRecalcularVencimentos_DL26B.BackColor = System.Drawing.Color.White
        Me.btRecalcularVencimentos_DL26B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcularVencimentos_DL26B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcularVencimentos_DL26B.Location = New System.Drawing.Point(1410, 105)
        Me.btRecalcularVencimentos_DL26B.Name = "btRecalcularVencimentos_DL26B"
        Me.btRecalcularVencimentos_DL26B.Size = New System.Drawing.Size(160, 38)
        Me.btRecalcularVencimentos_DL26B.TabIndex = 0
        Me.btRecalcularVencimentos_DL26B.Text = "Recalcular Vencimentos (Dec. Lei 26-B/2023)"
        Me.btRecalcularVencimentos_DL26B.Visible = False
        '
        'btCGA_Codigo58
        '
        Me.btCGA_Codigo58.BackColor = System.Drawing.Color.DarkGray
        Me.btCGA_Codigo58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCGA_Codigo58.ForeColor = System.Drawing.Color.White
        Me.btCGA_Codigo58.Location = New System.Drawing.Point(762, 82)
        Me.btCGA_Codigo58.Name = "btCGA_Codigo58"
        Me.btCGA_Codigo58.Size = New System.Drawing.Size(203, 28)
        Me.btCGA_Codigo58.TabIndex = 0
        Me.btCGA_Codigo58.Text = "Retificar vencimentos CGA (cod. 58 - Greve)"
        Me.btCGA_Codigo58.Visible = False
        '
        'btRecalculaSubRef
        '
        Me.btRecalculaSubRef.BackColor = System.Drawing.Color.White
        Me.btRecalculaSubRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalculaSubRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalculaSubRef.Location = New System.Drawing.Point(1188, 17)
        Me.btRecalculaSubRef.Name = "btRecalculaSubRef"
        Me.btRecalculaSubRef.Size = New System.Drawing.Size(131, 64)
        Me.btRecalculaSubRef.TabIndex = 0
        Me.btRecalculaSubRef.Text = "Recalcular Subsídio de Refeição (portaria 280/2022)"
        Me.btRecalculaSubRef.Visible = False
        '
        'btRecalcularVencimentos
        '
        Me.btRecalcularVencimentos.BackColor = System.Drawing.Color.DarkGray
        Me.btRecalcularVencimentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcularVencimentos.ForeColor = System.Drawing.Color.White
        Me.btRecalcularVencimentos.Location = New System.Drawing.Point(971, 108)
        Me.btRecalcularVencimentos.Name = "btRecalcularVencimentos"
        Me.btRecalcularVencimentos.Size = New System.Drawing.Size(133, 35)
        Me.btRecalcularVencimentos.TabIndex = 0
        Me.btRecalcularVencimentos.Text = "Alterações Salariais (Dec. Lei 10/2021)"
        Me.btRecalcularVencimentos.Visible = False
        '
        'btCodigoCGA25
        '
        Me.btCodigoCGA25.BackColor = System.Drawing.Color.White
        Me.btCodigoCGA25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCodigoCGA25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCodigoCGA25.Location = New System.Drawing.Point(971, 83)
        Me.btCodigoCGA25.Name = "btCodigoCGA25"
        Me.btCodigoCGA25.Size = New System.Drawing.Size(194, 25)
        Me.btCodigoCGA25.TabIndex = 0
        Me.btCodigoCGA25.Text = "Verificar Código CGA - 25 (Agosto 2017)"
        '
        'btVerificarFicheiroIRSMensal
        '
        Me.btVerificarFicheiroIRSMensal.BackColor = System.Drawing.Color.White
        Me.btVerificarFicheiroIRSMensal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerificarFicheiroIRSMensal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVerificarFicheiroIRSMensal.Location = New System.Drawing.Point(11, 114)
        Me.btVerificarFicheiroIRSMensal.Name = "btVerificarFicheiroIRSMensal"
        Me.btVerificarFicheiroIRSMensal.Size = New System.Drawing.Size(208, 25)
        Me.btVerificarFicheiroIRSMensal.TabIndex = 0
        Me.btVerificarFicheiroIRSMensal.Text = "Verificar Ficheiro IRS Mensal"
        '
        'btVencJan2015
        '
        Me.btVencJan2015.BackColor = System.Drawing.Color.White
        Me.btVencJan2015.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVencJan2015.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVencJan2015.Location = New System.Drawing.Point(971, 17)
        Me.btVencJan2015.Name = "btVencJan2015"
        Me.btVencJan2015.Size = New System.Drawing.Size(99, 64)
        Me.btVencJan2015.TabIndex = 0
        Me.btVencJan2015.Text = "Recalcular IRS (Vencimentos Janeiro de 2018)"
        Me.btVencJan2015.Visible = False
        '
        'btApagarEntidadePatronalADSEJaneiro2015
        '
        Me.btApagarEntidadePatronalADSEJaneiro2015.BackColor = System.Drawing.Color.White
        Me.btApagarEntidadePatronalADSEJaneiro2015.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarEntidadePatronalADSEJaneiro2015.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarEntidadePatronalADSEJaneiro2015.Location = New System.Drawing.Point(1076, 17)
        Me.btApagarEntidadePatronalADSEJaneiro2015.Name = "btApagarEntidadePatronalADSEJaneiro2015"
        Me.btApagarEntidadePatronalADSEJaneiro2015.Size = New System.Drawing.Size(106, 64)
        Me.btApagarEntidadePatronalADSEJaneiro2015.TabIndex = 0
        Me.btApagarEntidadePatronalADSEJaneiro2015.Text = "Apagar Entidade Patronal ADSE - Janeiro/2015"
        Me.btApagarEntidadePatronalADSEJaneiro2015.Visible = False
        '
        'btTaxaADSE
        '
        Me.btTaxaADSE.BackColor = System.Drawing.Color.White
        Me.btTaxaADSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTaxaADSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btTaxaADSE.Location = New System.Drawing.Point(1410, 69)
        Me.btTaxaADSE.Name = "btTaxaADSE"
        Me.btTaxaADSE.Size = New System.Drawing.Size(160, 36)
        Me.btTaxaADSE.TabIndex = 0
        Me.btTaxaADSE.Text = "Atualizar Taxa ADSE de 2.5% para 3.5%"
        '
        'btObsVencJunho
        '
        Me.btObsVencJunho.BackColor = System.Drawing.Color.White
        Me.btObsVencJunho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btObsVencJunho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btObsVencJunho.Location = New System.Drawing.Point(1323, 17)
        Me.btObsVencJunho.Name = "btObsVencJunho"
        Me.btObsVencJunho.Size = New System.Drawing.Size(144, 48)
        Me.btObsVencJunho.TabIndex = 0
        Me.btObsVencJunho.Text = "Atualizar Observações Vencimentos Jan/2018"
        Me.btObsVencJunho.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Panel2.Controls.Add(Me.cmbAno)
        Me.Panel2.Controls.Add(Me.cmbMes)
        Me.Panel2.Controls.Add(Me.btCodigo00CGA)
        Me.Panel2.Controls.Add(Label6)
        Me.Panel2.Location = New System.Drawing.Point(11, 69)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(402, 39)
        Me.Panel2.TabIndex = 0
        '
        'btApagarVencimentos
        '
        Me.btApagarVencimentos.BackColor = System.Drawing.Color.White
        Me.btApagarVencimentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarVencimentos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarVencimentos.Location = New System.Drawing.Point(762, 17)
        Me.btApagarVencimentos.Name = "btApagarVencimentos"
        Me.btApagarVencimentos.Size = New System.Drawing.Size(99, 64)
        Me.btApagarVencimentos.TabIndex = 0
        Me.btApagarVencimentos.Text = "Apagar Registos Vencimentos do Mês"
        Me.btApagarVencimentos.Visible = False
        '
        'btCGAEntidade
        '
        Me.btCGAEntidade.BackColor = System.Drawing.Color.White
        Me.btCGAEntidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCGAEntidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCGAEntidade.Location = New System.Drawing.Point(1467, 17)
        Me.btCGAEntidade.Name = "btCGAEntidade"
        Me.btCGAEntidade.Size = New System.Drawing.Size(103, 48)
        Me.btCGAEntidade.TabIndex = 0
        Me.btCGAEntidade.Text = "Colocar Entidade Patronal CGA"
        Me.btCGAEntidade.Visible = False
        '
        'btRecalcularTributavelIRS
        '
        Me.btRecalcularTributavelIRS.BackColor = System.Drawing.Color.White
        Me.btRecalcularTributavelIRS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcularTributavelIRS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcularTributavelIRS.Location = New System.Drawing.Point(1570, 23)
        Me.btRecalcularTributavelIRS.Name = "btRecalcularTributavelIRS"
        Me.btRecalcularTributavelIRS.Size = New System.Drawing.Size(203, 25)
        Me.btRecalcularTributavelIRS.TabIndex = 0
        Me.btRecalcularTributavelIRS.Text = "Recalcular Tributavel IRS (2012)"
        Me.btRecalcularTributavelIRS.Visible = False
        '
        'btVencJan2013
        '
        Me.btVencJan2013.BackColor = System.Drawing.Color.White
        Me.btVencJan2013.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVencJan2013.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVencJan2013.Location = New System.Drawing.Point(1323, 69)
        Me.btVencJan2013.Name = "btVencJan2013"
        Me.btVencJan2013.Size = New System.Drawing.Size(87, 74)
        Me.btVencJan2013.TabIndex = 0
        Me.btVencJan2013.Text = "Recalcular IRS (Vencimentos Janeiro de 2013)"
        Me.btVencJan2013.Visible = False
        '
        'pnlGuias
        '
        Me.pnlGuias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlGuias.Controls.Add(Me.btGravarGuia)
        Me.pnlGuias.Controls.Add(Label1)
        Me.pnlGuias.Controls.Add(Me.txtNGuiaNova)
        Me.pnlGuias.Controls.Add(Me.txtNGuiaAntiga)
        Me.pnlGuias.Controls.Add(Label2)
        Me.pnlGuias.Location = New System.Drawing.Point(11, 26)
        Me.pnlGuias.Name = "pnlGuias"
        Me.pnlGuias.Size = New System.Drawing.Size(402, 39)
        Me.pnlGuias.TabIndex = 0
        '
        'txtNGuiaNova
        '
        Me.txtNGuiaNova.AllowDrag = False
        Me.txtNGuiaNova.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNGuiaNova.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNGuiaNova.ForeColor = System.Drawing.Color.DimGray
        Me.txtNGuiaNova.Location = New System.Drawing.Point(307, 10)
        Me.txtNGuiaNova.Name = "txtNGuiaNova"
        Me.txtNGuiaNova.Size = New System.Drawing.Size(46, 20)
        Me.txtNGuiaNova.TabIndex = 0
        Me.txtNGuiaNova.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNGuiaAntiga
        '
        Me.txtNGuiaAntiga.AllowDrag = False
        Me.txtNGuiaAntiga.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNGuiaAntiga.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNGuiaAntiga.ForeColor = System.Drawing.Color.DimGray
        Me.txtNGuiaAntiga.Location = New System.Drawing.Point(141, 10)
        Me.txtNGuiaAntiga.Name = "txtNGuiaAntiga"
        Me.txtNGuiaAntiga.Size = New System.Drawing.Size(47, 20)
        Me.txtNGuiaAntiga.TabIndex = 0
        Me.txtNGuiaAntiga.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'gbEscaloes
        '
        Me.gbEscaloes.Controls.Add(Me.btRecalcVencIGEFENotaInf_5)
        Me.gbEscaloes.Controls.Add(Me.btCorrigirEscaloes)
        Me.gbEscaloes.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.gbEscaloes.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbEscaloes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEscaloes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.gbEscaloes.Location = New System.Drawing.Point(0, 167)
        Me.gbEscaloes.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 0)
        Me.gbEscaloes.Name = "gbEscaloes"
        Me.gbEscaloes.Size = New System.Drawing.Size(1067, 54)
        Me.gbEscaloes.TabIndex = 1
        Me.gbEscaloes.TabStop = False
        Me.gbEscaloes.Text = " Escalões "
        '
        'btRecalcVencIGEFENotaInf_5
        '
        Me.btRecalcVencIGEFENotaInf_5.BackColor = System.Drawing.Color.DarkGray
        Me.btRecalcVencIGEFENotaInf_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcVencIGEFENotaInf_5.ForeColor = System.Drawing.Color.White
        Me.btRecalcVencIGEFENotaInf_5.Location = New System.Drawing.Point(349, 17)
        Me.btRecalcVencIGEFENotaInf_5.Name = "btRecalcVencIGEFENotaInf_5"
        Me.btRecalcVencIGEFENotaInf_5.Size = New System.Drawing.Size(322, 25)
        Me.btRecalcVencIGEFENotaInf_5.TabIndex = 0
        Me.btRecalcVencIGEFENotaInf_5.Text = "Vencimentos (Nota informativa nº5/IGEFE)"
        Me.btRecalcVencIGEFENotaInf_5.Visible = False
        '
        'btCorrigirEscaloes
        '
        Me.btCorrigirEscaloes.BackColor = System.Drawing.Color.White
        Me.btCorrigirEscaloes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCorrigirEscaloes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCorrigirEscaloes.Location = New System.Drawing.Point(11, 19)
        Me.btCorrigirEscaloes.Name = "btCorrigirEscaloes"
        Me.btCorrigirEscaloes.Size = New System.Drawing.Size(322, 25)
        Me.btCorrigirEscaloes.TabIndex = 0
        Me.btCorrigirEscaloes.Text = "Corrigir Escalões Com Indices Errados"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btFeriasConcedidasRetif)
        Me.GroupBox1.Controls.Add(Me.pnlDocumentos)
        Me.GroupBox1.Controls.Add(Me.pnlRecuperarIndices)
        Me.GroupBox1.Controls.Add(Me.btRegistosBiograficos)
        Me.GroupBox1.Controls.Add(Me.pnlImportaExportaIdentificacoes)
        Me.GroupBox1.Controls.Add(Me.btFeriasConcedidas)
        Me.GroupBox1.Controls.Add(Me.btIBAN)
        Me.GroupBox1.Controls.Add(Me.btQUALATIA)
        Me.GroupBox1.Controls.Add(Me.pnlCodigoPostal)
        Me.GroupBox1.Controls.Add(Me.pnlDuplicarFicha)
        Me.GroupBox1.Controls.Add(Me.pnlApagaGrupo)
        Me.GroupBox1.Controls.Add(Me.pnlProcessoApagado)
        Me.GroupBox1.Controls.Add(Me.pnlAlterarProcessos)
        Me.GroupBox1.Controls.Add(Me.btPrimeiraLetraMaiuscula)
        Me.GroupBox1.Controls.Add(Me.btNomesMaisculos)
        Me.GroupBox1.Controls.Add(Me.btNomesMinusculos)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1067, 167)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Identificações "
        '
        'pnlDocumentos
        '
        Me.pnlDocumentos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlDocumentos.Controls.Add(Me.btImportarDoc)
        Me.pnlDocumentos.Controls.Add(Label14)
        Me.pnlDocumentos.Location = New System.Drawing.Point(836, 126)
        Me.pnlDocumentos.Name = "pnlDocumentos"
        Me.pnlDocumentos.Size = New System.Drawing.Size(228, 32)
        Me.pnlDocumentos.TabIndex = 0
        '
        'pnlRecuperarIndices
        '
        Me.pnlRecuperarIndices.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlRecuperarIndices.Controls.Add(Me.btRecuperarIndices)
        Me.pnlRecuperarIndices.Controls.Add(Me.txtPasswordIndices)
        Me.pnlRecuperarIndices.Controls.Add(Label13)
        Me.pnlRecuperarIndices.Location = New System.Drawing.Point(438, 126)
        Me.pnlRecuperarIndices.Name = "pnlRecuperarIndices"
        Me.pnlRecuperarIndices.Size = New System.Drawing.Size(395, 32)
        Me.pnlRecuperarIndices.TabIndex = 0
        '
        'btRegistosBiograficos
        '
        Me.btRegistosBiograficos.BackColor = System.Drawing.Color.White
        Me.btRegistosBiograficos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRegistosBiograficos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRegistosBiograficos.Location = New System.Drawing.Point(11, 126)
        Me.btRegistosBiograficos.Name = "btRegistosBiograficos"
        Me.btRegistosBiograficos.Size = New System.Drawing.Size(422, 25)
        Me.btRegistosBiograficos.TabIndex = 0
        Me.btRegistosBiograficos.Text = "Verificar Escolas dos Registos Biográficos"
        '
        'pnlImportaExportaIdentificacoes
        '
        Me.pnlImportaExportaIdentificacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlImportaExportaIdentificacoes.Controls.Add(Label12)
        Me.pnlImportaExportaIdentificacoes.Controls.Add(Me.btImportarIdentificacoes)
        Me.pnlImportaExportaIdentificacoes.Controls.Add(Me.btExportaIdentificacoes)
        Me.pnlImportaExportaIdentificacoes.Controls.Add(Label9)
        Me.pnlImportaExportaIdentificacoes.Location = New System.Drawing.Point(438, 65)
        Me.pnlImportaExportaIdentificacoes.Name = "pnlImportaExportaIdentificacoes"
        Me.pnlImportaExportaIdentificacoes.Size = New System.Drawing.Size(395, 57)
        Me.pnlImportaExportaIdentificacoes.TabIndex = 0
        '
        'btQUALATIA
        '
        Me.btQUALATIA.BackColor = System.Drawing.Color.White
        Me.btQUALATIA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btQUALATIA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btQUALATIA.Location = New System.Drawing.Point(11, 97)
        Me.btQUALATIA.Name = "btQUALATIA"
        Me.btQUALATIA.Size = New System.Drawing.Size(167, 25)
        Me.btQUALATIA.TabIndex = 0
        Me.btQUALATIA.Text = "Gerar Ficheiro Cartões QUALATIA"
        '
        'pnlCodigoPostal
        '
        Me.pnlCodigoPostal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlCodigoPostal.Controls.Add(Me.txtCPLocalidade)
        Me.pnlCodigoPostal.Controls.Add(Me.btCodigosPostais)
        Me.pnlCodigoPostal.Controls.Add(Me.txtCP3)
        Me.pnlCodigoPostal.Controls.Add(Me.txtCP4)
        Me.pnlCodigoPostal.Controls.Add(Label10)
        Me.pnlCodigoPostal.Location = New System.Drawing.Point(438, 40)
        Me.pnlCodigoPostal.Name = "pnlCodigoPostal"
        Me.pnlCodigoPostal.Size = New System.Drawing.Size(395, 26)
        Me.pnlCodigoPostal.TabIndex = 0
        '
        'pnlDuplicarFicha
        '
        Me.pnlDuplicarFicha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlDuplicarFicha.Controls.Add(Me.btDuplicarFicha)
        Me.pnlDuplicarFicha.Controls.Add(Me.txtProcessoDuplicarFicha)
        Me.pnlDuplicarFicha.Controls.Add(Label8)
        Me.pnlDuplicarFicha.Location = New System.Drawing.Point(845, 12)
        Me.pnlDuplicarFicha.Name = "pnlDuplicarFicha"
        Me.pnlDuplicarFicha.Size = New System.Drawing.Size(218, 35)
        Me.pnlDuplicarFicha.TabIndex = 0
        '
        'pnlApagaGrupo
        '
        Me.pnlApagaGrupo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlApagaGrupo.Controls.Add(Me.btGravarGrupo)
        Me.pnlApagaGrupo.Controls.Add(Me.txtProcessoGrupo)
        Me.pnlApagaGrupo.Controls.Add(Label5)
        Me.pnlApagaGrupo.Location = New System.Drawing.Point(845, 53)
        Me.pnlApagaGrupo.Name = "pnlApagaGrupo"
        Me.pnlApagaGrupo.Size = New System.Drawing.Size(170, 30)
        Me.pnlApagaGrupo.TabIndex = 0
        '
        'pnlProcessoApagado
        '
        Me.pnlProcessoApagado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlProcessoApagado.Controls.Add(Me.btAtivar)
        Me.pnlProcessoApagado.Location = New System.Drawing.Point(836, 90)
        Me.pnlProcessoApagado.Name = "pnlProcessoApagado"
        Me.pnlProcessoApagado.Size = New System.Drawing.Size(228, 32)
        Me.pnlProcessoApagado.TabIndex = 0
        '
        'pnlAlterarProcessos
        '
        Me.pnlAlterarProcessos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.pnlAlterarProcessos.Controls.Add(Me.btGravarProcessos)
        Me.pnlAlterarProcessos.Controls.Add(Label4)
        Me.pnlAlterarProcessos.Controls.Add(Me.txtProcessoAtual)
        Me.pnlAlterarProcessos.Controls.Add(Me.txtProcessoAntigo)
        Me.pnlAlterarProcessos.Controls.Add(Label3)
        Me.pnlAlterarProcessos.Location = New System.Drawing.Point(438, 12)
        Me.pnlAlterarProcessos.Name = "pnlAlterarProcessos"
        Me.pnlAlterarProcessos.Size = New System.Drawing.Size(395, 29)
        Me.pnlAlterarProcessos.TabIndex = 0
        '
        'OpenFileDialogImpPessoal
        '
        Me.OpenFileDialogImpPessoal.Theme = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'MenuAuxilios
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(1067, 457)
        Me.Panel1.ResumeLayout(False)
        Me.gbDiversos.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.gbVencimentos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlGuias.ResumeLayout(False)
        Me.gbEscaloes.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlDocumentos.ResumeLayout(False)
        Me.pnlRecuperarIndices.ResumeLayout(False)
        Me.pnlImportaExportaIdentificacoes.ResumeLayout(False)
        Me.pnlCodigoPostal.ResumeLayout(False)
        Me.pnlDuplicarFicha.ResumeLayout(False)
        Me.pnlApagaGrupo.ResumeLayout(False)
        Me.pnlProcessoApagado.ResumeLayout(False)
        Me.pnlAlterarProcessos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
