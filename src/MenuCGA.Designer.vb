Partial Class MenuCGA
    Inherits InovarMais.Core.Web.UserControlBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel5 As Gizmox.WebGUI.Forms.Panel
        Dim Panel4 As Gizmox.WebGUI.Forms.Panel
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btNotasMensais = New Gizmox.WebGUI.Forms.Button()
        Me.btCodigos00Setembro2014 = New Gizmox.WebGUI.Forms.Button()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.btGerarFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btnFolhaVencimentosGuia = New Gizmox.WebGUI.Forms.Button()
        Me.cmbNumCGA = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbDataEfeito = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNome = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbCodigo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbMovimento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btNovoFicheiroCGA = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarFicheiroCGA = New Gizmox.WebGUI.Forms.Button()
        Me.DGFicheirosCGA = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNCGA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCodigo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataEfeito = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMov = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFonteFinanciamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemuneracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtQuota = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtContribuicao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtDescontosFolhas123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblDescFolhasFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.btErros = New Gizmox.WebGUI.Forms.Button()
        Me.lbDescFolhasFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDescontosFolhas111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblDescFolhasFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDescontoFolhas242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtValorTotalDescontosFolhas = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDiferenca = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtTotalRemun123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalQuota123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalQuota111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalRemuneracao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalRemun111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalQuota = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalContribuicao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalQuota242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalRemun242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Panel4 = New Gizmox.WebGUI.Forms.Panel()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Panel5.SuspendLayout()
        CType(Me.DGFicheirosCGA, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 414!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Panel1, 1, 4)
        TableLayoutPanel1.Controls.Add(Panel5, 1, 3)
        TableLayoutPanel1.Controls.Add(Panel4, 3, 6)
        TableLayoutPanel1.Controls.Add(GroupBox1, 1, 5)
        TableLayoutPanel1.Controls.Add(Me.Panel6, 3, 5)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 7
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 3!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 100!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 414)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(Me.btNotasMensais)
        Panel2.Controls.Add(Me.btCodigos00Setembro2014)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Controls.Add(Me.btGerarFicheiro)
        Panel2.Controls.Add(Me.btRecalcular)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(976, 24)
        Panel2.TabIndex = 0
        '
        'btNotasMensais
        '
        Me.btNotasMensais.BackColor = System.Drawing.Color.White
        Me.btNotasMensais.CustomTemplate = "BtNotas_Style"
        Me.btNotasMensais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNotasMensais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNotasMensais.Location = New System.Drawing.Point(338, 0)
        Me.btNotasMensais.Name = "btNotasMensais"
        Me.btNotasMensais.Size = New System.Drawing.Size(23, 25)
        Me.btNotasMensais.TabIndex = 2
        Me.btNotasMensais.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNotasMensais, "Notas")
        '
        'btCodigos00Setembro2014
        '
        Me.btCodigos00Setembro2014.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btCodigos00Setembro2014.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCodigos00Setembro2014.ForeColor = System.Drawing.Color.White
        Me.btCodigos00Setembro2014.Location = New System.Drawing.Point(315, 0)
        Me.btCodigos00Setembro2014.Name = "btCodigos00Setembro2014"
        Me.btCodigos00Setembro2014.Size = New System.Drawing.Size(23, 25)
        Me.btCodigos00Setembro2014.TabIndex = 2
        Me.btCodigos00Setembro2014.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btCodigos00Setembro2014, "Colocar Códigos ""00""")
        Me.btCodigos00Setembro2014.Visible = False
        '
        'lbLog
        '
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(370, 2)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(603, 19)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "Log"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btGerarFicheiro
        '
        Me.btGerarFicheiro.BackColor = System.Drawing.Color.White
        Me.btGerarFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGerarFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGerarFicheiro.Location = New System.Drawing.Point(247, 0)
        Me.btGerarFicheiro.Name = "btGerarFicheiro"
        Me.btGerarFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btGerarFicheiro.TabIndex = 2
        Me.btGerarFicheiro.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btGerarFicheiro, "Gerar Ficheiro para a CGA")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(269, 0)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 1
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular Valores")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(147, 2)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(97, 21)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(39, 3)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(63, 21)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(106, 1)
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
        Label2.Size = New System.Drawing.Size(47, 23)
        Label2.TabIndex = 0
        Label2.Text = "Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel1, 3)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(5, 303)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(982, 3)
        Panel1.TabIndex = 0
        '
        'Panel5
        '
        Panel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel5, 3)
        Panel5.Controls.Add(Me.btnFolhaVencimentosGuia)
        Panel5.Controls.Add(Me.cmbNumCGA)
        Panel5.Controls.Add(Me.cmbDataEfeito)
        Panel5.Controls.Add(Me.cmbFF)
        Panel5.Controls.Add(Me.cmbNome)
        Panel5.Controls.Add(Me.cmbCodigo)
        Panel5.Controls.Add(Me.cmbMovimento)
        Panel5.Controls.Add(Me.btNovoFicheiroCGA)
        Panel5.Controls.Add(Me.btApagarFicheiroCGA)
        Panel5.Controls.Add(Me.DGFicheirosCGA)
        Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel5.Location = New System.Drawing.Point(8, 38)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(982, 268)
        Panel5.TabIndex = 0
        '
        'btnFolhaVencimentosGuia
        '
        Me.btnFolhaVencimentosGuia.BackColor = System.Drawing.Color.White
        Me.btnFolhaVencimentosGuia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFolhaVencimentosGuia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnFolhaVencimentosGuia.Location = New System.Drawing.Point(701, 0)
        Me.btnFolhaVencimentosGuia.Name = "btnFolhaVencimentosGuia"
        Me.btnFolhaVencimentosGuia.Size = New System.Drawing.Size(192, 25)
        Me.btnFolhaVencimentosGuia.TabIndex = 2
        Me.btnFolhaVencimentosGuia.Text = "Folha de vencimentos e Guia"
        Me.ToolTip1.SetToolTip(Me.btnFolhaVencimentosGuia, "Corrigir valor a pagar Folhas e Guias")
        '
        'cmbNumCGA
        '
        Me.cmbNumCGA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNumCGA.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCGA.Location = New System.Drawing.Point(0, 4)
        Me.cmbNumCGA.Name = "cmbNumCGA"
        Me.cmbNumCGA.Size = New System.Drawing.Size(88, 21)
        Me.cmbNumCGA.TabIndex = 1
        '
        'cmbDataEfeito
        '
        Me.cmbDataEfeito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbDataEfeito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataEfeito.Location = New System.Drawing.Point(457, 4)
        Me.cmbDataEfeito.Name = "cmbDataEfeito"
        Me.cmbDataEfeito.Size = New System.Drawing.Size(77, 21)
        Me.cmbDataEfeito.TabIndex = 1
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(608, 4)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(72, 21)
        Me.cmbFF.TabIndex = 1
        '
        'cmbNome
        '
        Me.cmbNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNome.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNome.Location = New System.Drawing.Point(88, 4)
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.Size = New System.Drawing.Size(309, 21)
        Me.cmbNome.TabIndex = 1
        '
        'cmbCodigo
        '
        Me.cmbCodigo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbCodigo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodigo.DropDownWidth = 250
        Me.cmbCodigo.Location = New System.Drawing.Point(402, 4)
        Me.cmbCodigo.Name = "cmbCodigo"
        Me.cmbCodigo.Size = New System.Drawing.Size(56, 21)
        Me.cmbCodigo.TabIndex = 1
        '
        'cmbMovimento
        '
        Me.cmbMovimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMovimento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMovimento.DropDownWidth = 55
        Me.cmbMovimento.Location = New System.Drawing.Point(535, 4)
        Me.cmbMovimento.Name = "cmbMovimento"
        Me.cmbMovimento.Size = New System.Drawing.Size(47, 21)
        Me.cmbMovimento.TabIndex = 1
        '
        'btNovoFicheiroCGA
        '
        Me.btNovoFicheiroCGA.BackColor = System.Drawing.Color.White
        Me.btNovoFicheiroCGA.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoFicheiroCGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoFicheiroCGA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoFicheiroCGA.Location = New System.Drawing.Point(947, 26)
        Me.btNovoFicheiroCGA.Name = "btNovoFicheiroCGA"
        Me.btNovoFicheiroCGA.Size = New System.Drawing.Size(23, 25)
        Me.btNovoFicheiroCGA.TabIndex = 1
        Me.btNovoFicheiroCGA.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoFicheiroCGA, "Novo registo")
        '
        'btApagarFicheiroCGA
        '
        Me.btApagarFicheiroCGA.BackColor = System.Drawing.Color.White
        Me.btApagarFicheiroCGA.CustomTemplate = "BtApagar_Style"
        Me.btApagarFicheiroCGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarFicheiroCGA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarFicheiroCGA.Location = New System.Drawing.Point(969, 26)
        Me.btApagarFicheiroCGA.Name = "btApagarFicheiroCGA"
        Me.btApagarFicheiroCGA.Size = New System.Drawing.Size(23, 25)
        Me.btApagarFicheiroCGA.TabIndex = 2
        Me.btApagarFicheiroCGA.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarFicheiroCGA, "Apagar registo do Ficheiro da CGA")
        '
        'DGFicheirosCGA
        '
        Me.DGFicheirosCGA.AllowDrag = False
        Me.DGFicheirosCGA.AllowUserToAddRows = False
        Me.DGFicheirosCGA.AllowUserToResizeColumns = False
        Me.DGFicheirosCGA.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFicheirosCGA.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGFicheirosCGA.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGFicheirosCGA.BackgroundColor = System.Drawing.Color.White
        Me.DGFicheirosCGA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGFicheirosCGA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGFicheirosCGA.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFicheirosCGA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGFicheirosCGA.ColumnHeadersHeight = 26
        Me.DGFicheirosCGA.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNCGA, Me.dgtNome, Me.dgtCodigo, Me.dgtDataEfeito, Me.dgtMov, Me.dgtDataPagamento, Me.dgtFonteFinanciamento, Me.dgtRemuneracao, Me.dgtQuota, Me.dgtContribuicao, Me.DataGridViewTextBoxColumn2})
        Me.DGFicheirosCGA.Location = New System.Drawing.Point(0, 25)
        Me.DGFicheirosCGA.Name = "DGFicheirosCGA"
        Me.DGFicheirosCGA.ReadOnly = True
        Me.DGFicheirosCGA.RowHeadersVisible = False
        Me.DGFicheirosCGA.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFicheirosCGA.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFicheirosCGA.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFicheirosCGA.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFicheirosCGA.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGFicheirosCGA.Size = New System.Drawing.Size(982, 243)
        Me.DGFicheirosCGA.TabIndex = 0
        Me.DGFicheirosCGA.UseInternalPaging = False
        '
        'dgtNCGA
        '
        Me.dgtNCGA.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNCGA.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNCGA.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNCGA.HeaderText = "NCGA"
        Me.dgtNCGA.Name = "dgtNCGA"
        Me.dgtNCGA.ReadOnly = True
        Me.dgtNCGA.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNCGA.Width = 85
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 315
        '
        'dgtCodigo
        '
        Me.dgtCodigo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCodigo.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtCodigo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodigo.HeaderText = "Código"
        Me.dgtCodigo.Name = "dgtCodigo"
        Me.dgtCodigo.ReadOnly = True
        Me.dgtCodigo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCodigo.Width = 55
        '
        'dgtDataEfeito
        '
        Me.dgtDataEfeito.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataEfeito.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDataEfeito.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataEfeito.HeaderText = "Data Efeito"
        Me.dgtDataEfeito.Name = "dgtDataEfeito"
        Me.dgtDataEfeito.ReadOnly = True
        Me.dgtDataEfeito.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataEfeito.Width = 75
        '
        'dgtMov
        '
        Me.dgtMov.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMov.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtMov.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMov.HeaderText = "Mov"
        Me.dgtMov.Name = "dgtMov"
        Me.dgtMov.ReadOnly = True
        Me.dgtMov.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMov.Width = 40
        '
        'dgtDataPagamento
        '
        Me.dgtDataPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataPagamento.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDataPagamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataPagamento.HeaderText = "Dias"
        Me.dgtDataPagamento.Name = "dgtDataPagamento"
        Me.dgtDataPagamento.ReadOnly = True
        Me.dgtDataPagamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataPagamento.Width = 40
        '
        'dgtFonteFinanciamento
        '
        Me.dgtFonteFinanciamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFonteFinanciamento.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtFonteFinanciamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFonteFinanciamento.HeaderText = "F. Financ."
        Me.dgtFonteFinanciamento.Name = "dgtFonteFinanciamento"
        Me.dgtFonteFinanciamento.ReadOnly = True
        Me.dgtFonteFinanciamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFonteFinanciamento.Width = 70
        '
        'dgtRemuneracao
        '
        Me.dgtRemuneracao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRemuneracao.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtRemuneracao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemuneracao.HeaderText = "Remuneração"
        Me.dgtRemuneracao.Name = "dgtRemuneracao"
        Me.dgtRemuneracao.ReadOnly = True
        Me.dgtRemuneracao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtQuota
        '
        Me.dgtQuota.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtQuota.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtQuota.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtQuota.HeaderText = "Quota"
        Me.dgtQuota.Name = "dgtQuota"
        Me.dgtQuota.ReadOnly = True
        Me.dgtQuota.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtQuota.Width = 80
        '
        'dgtContribuicao
        '
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtContribuicao.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtContribuicao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtContribuicao.HeaderText = "Contribuição"
        Me.dgtContribuicao.Name = "dgtContribuicao"
        Me.dgtContribuicao.ReadOnly = True
        Me.dgtContribuicao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 46
        '
        'Panel4
        '
        Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel4.Location = New System.Drawing.Point(427, 406)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(560, 8)
        Panel4.TabIndex = 0
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.txtDescontosFolhas123)
        GroupBox1.Controls.Add(Me.lblDescFolhasFF123)
        GroupBox1.Controls.Add(Me.btErros)
        GroupBox1.Controls.Add(Me.lbDescFolhasFF111)
        GroupBox1.Controls.Add(Me.txtDescontosFolhas111)
        GroupBox1.Controls.Add(Me.lblDescFolhasFF242)
        GroupBox1.Controls.Add(Me.txtDescontoFolhas242)
        GroupBox1.Controls.Add(Me.txtValorTotalDescontosFolhas)
        GroupBox1.Controls.Add(Label5)
        GroupBox1.Controls.Add(Me.txtDiferenca)
        GroupBox1.Controls.Add(Label6)
        GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Location = New System.Drawing.Point(5, 306)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(414, 100)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        '
        'txtDescontosFolhas123
        '
        Me.txtDescontosFolhas123.AllowDrag = False
        Me.txtDescontosFolhas123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosFolhas123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontosFolhas123.CustomStyle = "Masked"
        Me.txtDescontosFolhas123.Enabled = False
        Me.txtDescontosFolhas123.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosFolhas123.Location = New System.Drawing.Point(186, 33)
        Me.txtDescontosFolhas123.Name = "txtDescontosFolhas123"
        Me.txtDescontosFolhas123.ReadOnly = True
        Me.txtDescontosFolhas123.Size = New System.Drawing.Size(86, 20)
        Me.txtDescontosFolhas123.TabIndex = 1
        Me.txtDescontosFolhas123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblDescFolhasFF123
        '
        Me.lblDescFolhasFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescFolhasFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescFolhasFF123.Location = New System.Drawing.Point(5, 30)
        Me.lblDescFolhasFF123.Name = "lblDescFolhasFF123"
        Me.lblDescFolhasFF123.Size = New System.Drawing.Size(178, 23)
        Me.lblDescFolhasFF123.TabIndex = 0
        Me.lblDescFolhasFF123.Text = "Descontos Folhas (F.F. 123_)"
        Me.lblDescFolhasFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btErros
        '
        Me.btErros.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btErros.BackColor = System.Drawing.Color.White
        Me.btErros.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btErros.ForeColor = System.Drawing.Color.Red
        Me.btErros.Location = New System.Drawing.Point(383, 49)
        Me.btErros.Name = "btErros"
        Me.btErros.Size = New System.Drawing.Size(23, 25)
        Me.btErros.TabIndex = 1
        Me.btErros.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btErros, "Filtrar Erros")
        Me.btErros.Visible = False
        '
        'lbDescFolhasFF111
        '
        Me.lbDescFolhasFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbDescFolhasFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbDescFolhasFF111.Location = New System.Drawing.Point(5, 8)
        Me.lbDescFolhasFF111.Name = "lbDescFolhasFF111"
        Me.lbDescFolhasFF111.Size = New System.Drawing.Size(178, 23)
        Me.lbDescFolhasFF111.TabIndex = 0
        Me.lbDescFolhasFF111.Text = "Descontos Folhas (F.F. 111)"
        Me.lbDescFolhasFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescontosFolhas111
        '
        Me.txtDescontosFolhas111.AllowDrag = False
        Me.txtDescontosFolhas111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosFolhas111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontosFolhas111.CustomStyle = "Masked"
        Me.txtDescontosFolhas111.Enabled = False
        Me.txtDescontosFolhas111.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosFolhas111.Location = New System.Drawing.Point(186, 11)
        Me.txtDescontosFolhas111.Name = "txtDescontosFolhas111"
        Me.txtDescontosFolhas111.ReadOnly = True
        Me.txtDescontosFolhas111.Size = New System.Drawing.Size(86, 20)
        Me.txtDescontosFolhas111.TabIndex = 1
        Me.txtDescontosFolhas111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblDescFolhasFF242
        '
        Me.lblDescFolhasFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescFolhasFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescFolhasFF242.Location = New System.Drawing.Point(5, 53)
        Me.lblDescFolhasFF242.Name = "lblDescFolhasFF242"
        Me.lblDescFolhasFF242.Size = New System.Drawing.Size(178, 23)
        Me.lblDescFolhasFF242.TabIndex = 0
        Me.lblDescFolhasFF242.Text = "Descontos Folhas (F.F. 242)"
        Me.lblDescFolhasFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescontoFolhas242
        '
        Me.txtDescontoFolhas242.AllowDrag = False
        Me.txtDescontoFolhas242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontoFolhas242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontoFolhas242.CustomStyle = "Masked"
        Me.txtDescontoFolhas242.Enabled = False
        Me.txtDescontoFolhas242.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontoFolhas242.Location = New System.Drawing.Point(186, 56)
        Me.txtDescontoFolhas242.Name = "txtDescontoFolhas242"
        Me.txtDescontoFolhas242.ReadOnly = True
        Me.txtDescontoFolhas242.Size = New System.Drawing.Size(86, 20)
        Me.txtDescontoFolhas242.TabIndex = 1
        Me.txtDescontoFolhas242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotalDescontosFolhas
        '
        Me.txtValorTotalDescontosFolhas.AllowDrag = False
        Me.txtValorTotalDescontosFolhas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotalDescontosFolhas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotalDescontosFolhas.CustomStyle = "Masked"
        Me.txtValorTotalDescontosFolhas.Enabled = False
        Me.txtValorTotalDescontosFolhas.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotalDescontosFolhas.Location = New System.Drawing.Point(186, 77)
        Me.txtValorTotalDescontosFolhas.Name = "txtValorTotalDescontosFolhas"
        Me.txtValorTotalDescontosFolhas.ReadOnly = True
        Me.txtValorTotalDescontosFolhas.Size = New System.Drawing.Size(86, 20)
        Me.txtValorTotalDescontosFolhas.TabIndex = 1
        Me.txtValorTotalDescontosFolhas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(5, 74)
        Label5.Name = "Label7"
        Label5.Size = New System.Drawing.Size(178, 23)
        Label5.TabIndex = 0
        Label5.Text = "Valor Total Descontos Folhas"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDiferenca
        '
        Me.txtDiferenca.AllowDrag = False
        Me.txtDiferenca.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiferenca.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiferenca.CustomStyle = "Masked"
        Me.txtDiferenca.Enabled = False
        Me.txtDiferenca.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiferenca.Location = New System.Drawing.Point(344, 77)
        Me.txtDiferenca.Name = "txtDiferenca"
        Me.txtDiferenca.ReadOnly = True
        Me.txtDiferenca.Size = New System.Drawing.Size(62, 20)
        Me.txtDiferenca.TabIndex = 1
        Me.txtDiferenca.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(271, 74)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(67, 23)
        Label6.TabIndex = 0
        Label6.Text = "Diferença"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtTotalRemun123)
        Me.Panel6.Controls.Add(Me.lblFF123)
        Me.Panel6.Controls.Add(Me.txtTotalQuota123)
        Me.Panel6.Controls.Add(Me.txtTotalContribuicao123)
        Me.Panel6.Controls.Add(Me.txtTotalContribuicao111)
        Me.Panel6.Controls.Add(Me.txtTotalQuota111)
        Me.Panel6.Controls.Add(Me.txtTotalRemuneracao)
        Me.Panel6.Controls.Add(Me.lblFF111)
        Me.Panel6.Controls.Add(Label1)
        Me.Panel6.Controls.Add(Me.txtTotalRemun111)
        Me.Panel6.Controls.Add(Me.txtTotalQuota)
        Me.Panel6.Controls.Add(Me.txtTotalContribuicao242)
        Me.Panel6.Controls.Add(Me.txtTotalContribuicao)
        Me.Panel6.Controls.Add(Me.txtTotalQuota242)
        Me.Panel6.Controls.Add(Me.lblFF242)
        Me.Panel6.Controls.Add(Me.txtTotalRemun242)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(427, 306)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(560, 100)
        Me.Panel6.TabIndex = 0
        '
        'txtTotalRemun123
        '
        Me.txtTotalRemun123.AllowDrag = False
        Me.txtTotalRemun123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemun123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemun123.CustomStyle = "Masked"
        Me.txtTotalRemun123.Enabled = False
        Me.txtTotalRemun123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemun123.Location = New System.Drawing.Point(254, 30)
        Me.txtTotalRemun123.Name = "txtTotalRemun123"
        Me.txtTotalRemun123.ReadOnly = True
        Me.txtTotalRemun123.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalRemun123.TabIndex = 1
        Me.txtTotalRemun123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFF123
        '
        Me.lblFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF123.Location = New System.Drawing.Point(33, 30)
        Me.lblFF123.Name = "lblFF123"
        Me.lblFF123.Size = New System.Drawing.Size(214, 23)
        Me.lblFF123.TabIndex = 0
        Me.lblFF123.Text = "Fonte de Financiamento 123_"
        Me.lblFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalQuota123
        '
        Me.txtTotalQuota123.AllowDrag = False
        Me.txtTotalQuota123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalQuota123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalQuota123.CustomStyle = "Masked"
        Me.txtTotalQuota123.Enabled = False
        Me.txtTotalQuota123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalQuota123.Location = New System.Drawing.Point(355, 30)
        Me.txtTotalQuota123.Name = "txtTotalQuota123"
        Me.txtTotalQuota123.ReadOnly = True
        Me.txtTotalQuota123.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalQuota123.TabIndex = 1
        Me.txtTotalQuota123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalContribuicao123
        '
        Me.txtTotalContribuicao123.AllowDrag = False
        Me.txtTotalContribuicao123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao123.CustomStyle = "Masked"
        Me.txtTotalContribuicao123.Enabled = False
        Me.txtTotalContribuicao123.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao123.Location = New System.Drawing.Point(440, 30)
        Me.txtTotalContribuicao123.Name = "txtTotalContribuicao123"
        Me.txtTotalContribuicao123.ReadOnly = True
        Me.txtTotalContribuicao123.Size = New System.Drawing.Size(101, 20)
        Me.txtTotalContribuicao123.TabIndex = 1
        Me.txtTotalContribuicao123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalContribuicao111
        '
        Me.txtTotalContribuicao111.AllowDrag = False
        Me.txtTotalContribuicao111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao111.CustomStyle = "Masked"
        Me.txtTotalContribuicao111.Enabled = False
        Me.txtTotalContribuicao111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao111.Location = New System.Drawing.Point(440, 7)
        Me.txtTotalContribuicao111.Name = "txtTotalContribuicao111"
        Me.txtTotalContribuicao111.ReadOnly = True
        Me.txtTotalContribuicao111.Size = New System.Drawing.Size(101, 20)
        Me.txtTotalContribuicao111.TabIndex = 1
        Me.txtTotalContribuicao111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalQuota111
        '
        Me.txtTotalQuota111.AllowDrag = False
        Me.txtTotalQuota111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalQuota111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalQuota111.CustomStyle = "Masked"
        Me.txtTotalQuota111.Enabled = False
        Me.txtTotalQuota111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalQuota111.Location = New System.Drawing.Point(355, 7)
        Me.txtTotalQuota111.Name = "txtTotalQuota111"
        Me.txtTotalQuota111.ReadOnly = True
        Me.txtTotalQuota111.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalQuota111.TabIndex = 1
        Me.txtTotalQuota111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalRemuneracao
        '
        Me.txtTotalRemuneracao.AllowDrag = False
        Me.txtTotalRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemuneracao.CustomStyle = "Masked"
        Me.txtTotalRemuneracao.Enabled = False
        Me.txtTotalRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemuneracao.Location = New System.Drawing.Point(254, 77)
        Me.txtTotalRemuneracao.Name = "txtTotalRemuneracao"
        Me.txtTotalRemuneracao.ReadOnly = True
        Me.txtTotalRemuneracao.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalRemuneracao.TabIndex = 1
        Me.txtTotalRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFF111
        '
        Me.lblFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF111.Location = New System.Drawing.Point(33, 7)
        Me.lblFF111.Name = "lblFF111"
        Me.lblFF111.Size = New System.Drawing.Size(214, 23)
        Me.lblFF111.TabIndex = 0
        Me.lblFF111.Text = "Fonte de Financiamento 111"
        Me.lblFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(187, 77)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(58, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalRemun111
        '
        Me.txtTotalRemun111.AllowDrag = False
        Me.txtTotalRemun111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemun111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemun111.CustomStyle = "Masked"
        Me.txtTotalRemun111.Enabled = False
        Me.txtTotalRemun111.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemun111.Location = New System.Drawing.Point(254, 7)
        Me.txtTotalRemun111.Name = "txtTotalRemun111"
        Me.txtTotalRemun111.ReadOnly = True
        Me.txtTotalRemun111.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalRemun111.TabIndex = 1
        Me.txtTotalRemun111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalQuota
        '
        Me.txtTotalQuota.AllowDrag = False
        Me.txtTotalQuota.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalQuota.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalQuota.CustomStyle = "Masked"
        Me.txtTotalQuota.Enabled = False
        Me.txtTotalQuota.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalQuota.Location = New System.Drawing.Point(355, 77)
        Me.txtTotalQuota.Name = "txtTotalQuota"
        Me.txtTotalQuota.ReadOnly = True
        Me.txtTotalQuota.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalQuota.TabIndex = 1
        Me.txtTotalQuota.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalContribuicao242
        '
        Me.txtTotalContribuicao242.AllowDrag = False
        Me.txtTotalContribuicao242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao242.CustomStyle = "Masked"
        Me.txtTotalContribuicao242.Enabled = False
        Me.txtTotalContribuicao242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao242.Location = New System.Drawing.Point(440, 54)
        Me.txtTotalContribuicao242.Name = "txtTotalContribuicao242"
        Me.txtTotalContribuicao242.ReadOnly = True
        Me.txtTotalContribuicao242.Size = New System.Drawing.Size(101, 20)
        Me.txtTotalContribuicao242.TabIndex = 1
        Me.txtTotalContribuicao242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalContribuicao
        '
        Me.txtTotalContribuicao.AllowDrag = False
        Me.txtTotalContribuicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContribuicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContribuicao.CustomStyle = "Masked"
        Me.txtTotalContribuicao.Enabled = False
        Me.txtTotalContribuicao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContribuicao.Location = New System.Drawing.Point(440, 77)
        Me.txtTotalContribuicao.Name = "txtTotalContribuicao"
        Me.txtTotalContribuicao.ReadOnly = True
        Me.txtTotalContribuicao.Size = New System.Drawing.Size(101, 20)
        Me.txtTotalContribuicao.TabIndex = 1
        Me.txtTotalContribuicao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalQuota242
        '
        Me.txtTotalQuota242.AllowDrag = False
        Me.txtTotalQuota242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalQuota242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalQuota242.CustomStyle = "Masked"
        Me.txtTotalQuota242.Enabled = False
        Me.txtTotalQuota242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalQuota242.Location = New System.Drawing.Point(355, 54)
        Me.txtTotalQuota242.Name = "txtTotalQuota242"
        Me.txtTotalQuota242.ReadOnly = True
        Me.txtTotalQuota242.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalQuota242.TabIndex = 1
        Me.txtTotalQuota242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFF242
        '
        Me.lblFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF242.Location = New System.Drawing.Point(36, 54)
        Me.lblFF242.Name = "lblFF242"
        Me.lblFF242.Size = New System.Drawing.Size(211, 23)
        Me.lblFF242.TabIndex = 0
        Me.lblFF242.Text = "Fonte de Financiamento 242"
        Me.lblFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalRemun242
        '
        Me.txtTotalRemun242.AllowDrag = False
        Me.txtTotalRemun242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemun242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemun242.CustomStyle = "Masked"
        Me.txtTotalRemun242.Enabled = False
        Me.txtTotalRemun242.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemun242.Location = New System.Drawing.Point(254, 54)
        Me.txtTotalRemun242.Name = "txtTotalRemun242"
        Me.txtTotalRemun242.ReadOnly = True
        Me.txtTotalRemun242.Size = New System.Drawing.Size(102, 20)
        Me.txtTotalRemun242.TabIndex = 1
        Me.txtTotalRemun242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'MenuCGA
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(992, 414)
        Panel2.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        CType(Me.DGFicheirosCGA, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
