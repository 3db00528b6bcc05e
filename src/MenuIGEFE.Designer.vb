<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuIGEFE
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuIGEFE))
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.flpExportacaoLOG = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.GBGesEdu = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtLoginGesEdu = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSenhaGesEdu = New Gizmox.WebGUI.Forms.TextBox()
        Me.btValidador = New Gizmox.WebGUI.Forms.Button()
        Me.chkVencimentosProcessados = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btListaFuncionarios = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnoInicioCessacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.btValidacao = New Gizmox.WebGUI.Forms.Button()
        Me.chkFichCessacaoFuncoes = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkCessacao = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTempoServico = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkVencimentos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAssiduidade = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPessoal = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbExportar = New Gizmox.WebGUI.Forms.CheckBox()
        Me.BtEnviar = New Gizmox.WebGUI.Forms.Button()
        Me.txtCodigoEscola_Agrupamento = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GBGesEdu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 369.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 13.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 600.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Me.GroupBox1, 3, 4)
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 4)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 8
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 11.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 63.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 570)
        TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox1.Controls.Add(Me.flpExportacaoLOG)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(387, 46)
        Me.GroupBox1.Name = "GroupBox1"
        TableLayoutPanel1.SetRowSpan(Me.GroupBox1, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(600, 519)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Relatório da Exportação "
        '
        'flpExportacaoLOG
        '
        Me.flpExportacaoLOG.AutoScroll = True
        Me.flpExportacaoLOG.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.flpExportacaoLOG.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.flpExportacaoLOG.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.TopDown
        Me.flpExportacaoLOG.Location = New System.Drawing.Point(3, 17)
        Me.flpExportacaoLOG.Name = "flpExportacaoLOG"
        Me.flpExportacaoLOG.Size = New System.Drawing.Size(594, 496)
        Me.flpExportacaoLOG.TabIndex = 0
        Me.flpExportacaoLOG.WrapContents = False
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(976, 24)
        Panel2.TabIndex = 0
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(166, 2)
        Me.cmbMes.MaxDropDownItems = 15
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(107, 25)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(39, 3)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(63, 25)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(125, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(47, 23)
        Label3.TabIndex = 0
        Label3.Text = "Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(36, 23)
        Label2.TabIndex = 0
        Label2.Text = "Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 46)
        Me.GroupBox2.Name = "GroupBox2"
        TableLayoutPanel1.SetRowSpan(Me.GroupBox2, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(369, 519)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Label5)
        Me.Panel4.Controls.Add(Me.GBGesEdu)
        Me.Panel4.Controls.Add(Me.btValidador)
        Me.Panel4.Controls.Add(Me.chkVencimentosProcessados)
        Me.Panel4.Controls.Add(Me.btListaFuncionarios)
        Me.Panel4.Controls.Add(Me.txtAnoInicioCessacao)
        Me.Panel4.Controls.Add(Me.btValidacao)
        Me.Panel4.Controls.Add(Me.chkFichCessacaoFuncoes)
        Me.Panel4.Controls.Add(Me.chkCessacao)
        Me.Panel4.Controls.Add(Me.chkTempoServico)
        Me.Panel4.Controls.Add(Me.chkVencimentos)
        Me.Panel4.Controls.Add(Me.chkAssiduidade)
        Me.Panel4.Controls.Add(Me.chkPessoal)
        Me.Panel4.Controls.Add(Me.ckbExportar)
        Me.Panel4.Controls.Add(Me.BtEnviar)
        Me.Panel4.Controls.Add(Label4)
        Me.Panel4.Controls.Add(Me.txtCodigoEscola_Agrupamento)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(363, 496)
        Me.Panel4.TabIndex = 0
        '
        'GBGesEdu
        '
        Me.GBGesEdu.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GBGesEdu.Controls.Add(Label1)
        Me.GBGesEdu.Controls.Add(Me.txtLoginGesEdu)
        Me.GBGesEdu.Controls.Add(Me.txtSenhaGesEdu)
        Me.GBGesEdu.Controls.Add(Label7)
        Me.GBGesEdu.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBGesEdu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBGesEdu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBGesEdu.Location = New System.Drawing.Point(15, 266)
        Me.GBGesEdu.Name = "GBGesEdu"
        Me.GBGesEdu.Size = New System.Drawing.Size(340, 78)
        Me.GBGesEdu.TabIndex = 2
        Me.GBGesEdu.TabStop = False
        Me.GBGesEdu.Text = " Acesso GesEdu (para efeitos de validação) "
        Me.GBGesEdu.Visible = False
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(9, 20)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(49, 23)
        Label1.TabIndex = 0
        Label1.Text = "Login"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLoginGesEdu
        '
        Me.txtLoginGesEdu.AllowDrag = False
        Me.txtLoginGesEdu.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtLoginGesEdu.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtLoginGesEdu.Location = New System.Drawing.Point(64, 24)
        Me.txtLoginGesEdu.Name = "txtLoginGesEdu"
        Me.txtLoginGesEdu.Size = New System.Drawing.Size(267, 20)
        Me.txtLoginGesEdu.TabIndex = 0
        Me.txtLoginGesEdu.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtSenhaGesEdu
        '
        Me.txtSenhaGesEdu.AllowDrag = False
        Me.txtSenhaGesEdu.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtSenhaGesEdu.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtSenhaGesEdu.Location = New System.Drawing.Point(64, 47)
        Me.txtSenhaGesEdu.Name = "txtSenhaGesEdu"
        Me.txtSenhaGesEdu.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaGesEdu.Size = New System.Drawing.Size(267, 20)
        Me.txtSenhaGesEdu.TabIndex = 0
        Me.txtSenhaGesEdu.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(9, 45)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(49, 23)
        Label7.TabIndex = 0
        Label7.Text = "Senha"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btValidador
        '
        Me.btValidador.BackColor = System.Drawing.Color.White
        Me.btValidador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btValidador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btValidador.Location = New System.Drawing.Point(302, 352)
        Me.btValidador.Name = "btValidador"
        Me.btValidador.Size = New System.Drawing.Size(23, 25)
        Me.btValidador.TabIndex = 1
        Me.btValidador.Text = "V"
        Me.ToolTip1.SetToolTip(Me.btValidador, "Validador dados pré-exportação")
        '
        'chkVencimentosProcessados
        '
        Me.chkVencimentosProcessados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVencimentosProcessados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVencimentosProcessados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkVencimentosProcessados.Location = New System.Drawing.Point(17, 199)
        Me.chkVencimentosProcessados.Name = "chkVencimentosProcessados"
        Me.chkVencimentosProcessados.Size = New System.Drawing.Size(283, 25)
        Me.chkVencimentosProcessados.TabIndex = 0
        Me.chkVencimentosProcessados.Text = "» Apenas com vencimentos processados"
        Me.ToolTip1.SetToolTip(Me.chkVencimentosProcessados, "Exportar apenas pessoal com vencimento processado no ano e mês indicados")
        '
        'btListaFuncionarios
        '
        Me.btListaFuncionarios.BackColor = System.Drawing.Color.White
        Me.btListaFuncionarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListaFuncionarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListaFuncionarios.Location = New System.Drawing.Point(19, 422)
        Me.btListaFuncionarios.Name = "btListaFuncionarios"
        Me.btListaFuncionarios.Size = New System.Drawing.Size(333, 25)
        Me.btListaFuncionarios.TabIndex = 1
        Me.btListaFuncionarios.Text = "Lista de pessoal a exportar"
        '
        'txtAnoInicioCessacao
        '
        Me.txtAnoInicioCessacao.AllowDrag = False
        Me.txtAnoInicioCessacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtAnoInicioCessacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtAnoInicioCessacao.Location = New System.Drawing.Point(19, 362)
        Me.txtAnoInicioCessacao.Name = "txtAnoInicioCessacao"
        Me.txtAnoInicioCessacao.Size = New System.Drawing.Size(58, 20)
        Me.txtAnoInicioCessacao.TabIndex = 0
        Me.txtAnoInicioCessacao.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtAnoInicioCessacao, "Para situações de anos de cessação")
        Me.txtAnoInicioCessacao.Visible = False
        '
        'btValidacao
        '
        Me.btValidacao.BackColor = System.Drawing.Color.White
        Me.btValidacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btValidacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btValidacao.Location = New System.Drawing.Point(19, 394)
        Me.btValidacao.Name = "btValidacao"
        Me.btValidacao.Size = New System.Drawing.Size(333, 25)
        Me.btValidacao.TabIndex = 1
        Me.btValidacao.Text = "Validação de dados (Portal IGEFE)"
        Me.ToolTip1.SetToolTip(Me.btValidacao, "Verificação de dados através de consulta ao IGEFE")
        '
        'chkFichCessacaoFuncoes
        '
        Me.chkFichCessacaoFuncoes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFichCessacaoFuncoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFichCessacaoFuncoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFichCessacaoFuncoes.Location = New System.Drawing.Point(19, 159)
        Me.chkFichCessacaoFuncoes.Name = "chkFichCessacaoFuncoes"
        Me.chkFichCessacaoFuncoes.Size = New System.Drawing.Size(283, 20)
        Me.chkFichCessacaoFuncoes.TabIndex = 0
        Me.chkFichCessacaoFuncoes.Text = "» Ficheiro - Cessação de Funções"
        '
        'chkCessacao
        '
        Me.chkCessacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Groove
        Me.chkCessacao.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCessacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCessacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkCessacao.Location = New System.Drawing.Point(358, 160)
        Me.chkCessacao.Name = "chkCessacao"
        Me.chkCessacao.Size = New System.Drawing.Size(353, 84)
        Me.chkCessacao.TabIndex = 0
        Me.chkCessacao.Text = resources.GetString("chkCessacao.Text")
        Me.chkCessacao.Visible = False
        '
        'chkTempoServico
        '
        Me.chkTempoServico.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTempoServico.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTempoServico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTempoServico.Location = New System.Drawing.Point(19, 130)
        Me.chkTempoServico.Name = "chkTempoServico"
        Me.chkTempoServico.Size = New System.Drawing.Size(283, 20)
        Me.chkTempoServico.TabIndex = 0
        Me.chkTempoServico.Text = "» Ficheiro - Tempo de Serviço"
        '
        'chkVencimentos
        '
        Me.chkVencimentos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVencimentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVencimentos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkVencimentos.Location = New System.Drawing.Point(19, 100)
        Me.chkVencimentos.Name = "chkVencimentos"
        Me.chkVencimentos.Size = New System.Drawing.Size(283, 20)
        Me.chkVencimentos.TabIndex = 0
        Me.chkVencimentos.Text = "» Ficheiro - Vencimentos"
        '
        'chkAssiduidade
        '
        Me.chkAssiduidade.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAssiduidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssiduidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAssiduidade.Location = New System.Drawing.Point(19, 72)
        Me.chkAssiduidade.Name = "chkAssiduidade"
        Me.chkAssiduidade.Size = New System.Drawing.Size(283, 20)
        Me.chkAssiduidade.TabIndex = 0
        Me.chkAssiduidade.Text = "» Ficheiro - Assiduidade"
        '
        'chkPessoal
        '
        Me.chkPessoal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPessoal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPessoal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPessoal.Location = New System.Drawing.Point(19, 44)
        Me.chkPessoal.Name = "chkPessoal"
        Me.chkPessoal.Size = New System.Drawing.Size(283, 20)
        Me.chkPessoal.TabIndex = 0
        Me.chkPessoal.Text = "» Ficheiro - Pessoal"
        '
        'ckbExportar
        '
        Me.ckbExportar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbExportar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbExportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.ckbExportar.Location = New System.Drawing.Point(145, 238)
        Me.ckbExportar.Name = "ckbExportar"
        Me.ckbExportar.Size = New System.Drawing.Size(154, 20)
        Me.ckbExportar.TabIndex = 0
        Me.ckbExportar.Text = "Gerar e Enviar Ficheiro"
        '
        'BtEnviar
        '
        Me.BtEnviar.BackColor = System.Drawing.Color.White
        Me.BtEnviar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtEnviar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtEnviar.Location = New System.Drawing.Point(328, 352)
        Me.BtEnviar.Name = "BtEnviar"
        Me.BtEnviar.Size = New System.Drawing.Size(23, 25)
        Me.BtEnviar.TabIndex = 1
        Me.BtEnviar.Text = "E"
        Me.ToolTip1.SetToolTip(Me.BtEnviar, "Gravar/Enviar Ficheiro")
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(27, 6)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(157, 23)
        Label4.TabIndex = 0
        Label4.Text = "Cód. Escola/ Agrupamento"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoEscola_Agrupamento
        '
        Me.txtCodigoEscola_Agrupamento.AllowDrag = False
        Me.txtCodigoEscola_Agrupamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtCodigoEscola_Agrupamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtCodigoEscola_Agrupamento.Enabled = False
        Me.txtCodigoEscola_Agrupamento.Location = New System.Drawing.Point(200, 9)
        Me.txtCodigoEscola_Agrupamento.Name = "txtCodigoEscola_Agrupamento"
        Me.txtCodigoEscola_Agrupamento.Size = New System.Drawing.Size(102, 20)
        Me.txtCodigoEscola_Agrupamento.TabIndex = 0
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(18, 456)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(332, 34)
        Label5.TabIndex = 0
        Label5.Text = "(Os docentes inativos devem ser exportados no ano/mês em que estavam ativos.)"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(TableLayoutPanel1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 570)
        Me.Panel1.TabIndex = 1
        '
        'MenuIGEFE
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(992, 570)
        Me.GroupBox1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GBGesEdu.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents flpExportacaoLOG As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtCodigoEscola_Agrupamento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BtEnviar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkPessoal As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbExportar As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAssiduidade As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkVencimentos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkTempoServico As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkCessacao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFichCessacaoFuncoes As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btValidacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAnoInicioCessacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btListaFuncionarios As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkVencimentosProcessados As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btValidador As Gizmox.WebGUI.Forms.Button
    Friend WithEvents GBGesEdu As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtLoginGesEdu As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSenhaGesEdu As Gizmox.WebGUI.Forms.TextBox
End Class
