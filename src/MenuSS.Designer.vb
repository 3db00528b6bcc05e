Partial Class MenuSS
    Inherits InovarMais.Core.Web.UserControlBase

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Panel5 As Gizmox.WebGUI.Forms.Panel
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
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btNotasMensais = New Gizmox.WebGUI.Forms.Button()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.btGerarFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btnFolhaVencimentosGuia = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMesRef = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btDiasSS = New Gizmox.WebGUI.Forms.Button()
        Me.cmbNatureza = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbTaxa = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNome = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btNovoFicheiroSS = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarFicheiroSS = New Gizmox.WebGUI.Forms.Button()
        Me.DGFicheirosSS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTaxaSS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNISS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataNascimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMesReferencia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNatureza = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFonteFinanciamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemuneracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSinal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtTotalAPagar = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.DGTaxaSS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTaxa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemuneracao_Taxa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.btCorrigirDiferenca = New Gizmox.WebGUI.Forms.Button()
        Me.txtValorTotal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtValorTotal242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtValorTotal123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.txtValorTotal111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.lbFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDiferenca = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDescontosEmFolhas123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtEntidadePatronal123 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtEntidadePatronal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtEntidadePatronal242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtEntidadePatronal111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDescontosEmFolhas242 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDescontosEmFolhas111 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDescontosEmFolhas = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Panel5 = New Gizmox.WebGUI.Forms.Panel()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label15 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label17 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label16 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label13 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label14 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label11 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label12 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Panel5.SuspendLayout()
        CType(Me.DGFicheirosSS, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        CType(Me.DGTaxaSS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 309.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 13.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 640.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Panel5, 1, 3)
        TableLayoutPanel1.Controls.Add(GroupBox1, 1, 5)
        TableLayoutPanel1.Controls.Add(Me.Panel6, 3, 6)
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 9
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 40.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 147.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(977, 449)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(Me.btNotasMensais)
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
        Panel2.Size = New System.Drawing.Size(956, 24)
        Panel2.TabIndex = 0
        '
        'btNotasMensais
        '
        Me.btNotasMensais.BackColor = System.Drawing.Color.White
        Me.btNotasMensais.CustomTemplate = "BtNotas_Style"
        Me.btNotasMensais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNotasMensais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNotasMensais.Location = New System.Drawing.Point(299, 0)
        Me.btNotasMensais.Name = "btNotasMensais"
        Me.btNotasMensais.Size = New System.Drawing.Size(23, 25)
        Me.btNotasMensais.TabIndex = 2
        Me.btNotasMensais.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNotasMensais, "Notas")
        '
        'lbLog
        '
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(329, 2)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(627, 19)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "Log"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btGerarFicheiro
        '
        Me.btGerarFicheiro.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGerarFicheiro.BackColor = System.Drawing.Color.White
        Me.btGerarFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGerarFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGerarFicheiro.Location = New System.Drawing.Point(248, 0)
        Me.btGerarFicheiro.Name = "btGerarFicheiro"
        Me.btGerarFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btGerarFicheiro.TabIndex = 2
        Me.btGerarFicheiro.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btGerarFicheiro, "Gerar Ficheiro")
        '
        'btRecalcular
        '
        Me.btRecalcular.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(270, 0)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 1
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(148, 2)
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
        Label3.Location = New System.Drawing.Point(107, 1)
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
        'Panel5
        '
        Panel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel5, 3)
        Panel5.Controls.Add(Me.btnFolhaVencimentosGuia)
        Panel5.Controls.Add(Me.cmbMesRef)
        Panel5.Controls.Add(Me.btDiasSS)
        Panel5.Controls.Add(Me.cmbNatureza)
        Panel5.Controls.Add(Me.cmbTaxa)
        Panel5.Controls.Add(Me.cmbNome)
        Panel5.Controls.Add(Me.cmbFF)
        Panel5.Controls.Add(Me.btNovoFicheiroSS)
        Panel5.Controls.Add(Me.btApagarFicheiroSS)
        Panel5.Controls.Add(Me.DGFicheirosSS)
        Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel5.Location = New System.Drawing.Point(8, 38)
        Panel5.Name = "Panel5"
        TableLayoutPanel1.SetRowSpan(Panel5, 2)
        Panel5.Size = New System.Drawing.Size(962, 252)
        Panel5.TabIndex = 0
        '
        'btnFolhaVencimentosGuia
        '
        Me.btnFolhaVencimentosGuia.BackColor = System.Drawing.Color.White
        Me.btnFolhaVencimentosGuia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFolhaVencimentosGuia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnFolhaVencimentosGuia.Location = New System.Drawing.Point(770, 2)
        Me.btnFolhaVencimentosGuia.Name = "btnFolhaVencimentosGuia"
        Me.btnFolhaVencimentosGuia.Size = New System.Drawing.Size(192, 21)
        Me.btnFolhaVencimentosGuia.TabIndex = 2
        Me.btnFolhaVencimentosGuia.Text = "Folha de vencimentos e Guia"
        Me.ToolTip1.SetToolTip(Me.btnFolhaVencimentosGuia, "Corrigir valor a pagar Folhas e Guias")
        '
        'cmbMesRef
        '
        Me.cmbMesRef.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMesRef.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMesRef.Location = New System.Drawing.Point(562, 2)
        Me.cmbMesRef.Name = "cmbMesRef"
        Me.cmbMesRef.Size = New System.Drawing.Size(66, 21)
        Me.cmbMesRef.TabIndex = 1
        '
        'btDiasSS
        '
        Me.btDiasSS.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btDiasSS.BackColor = System.Drawing.Color.White
        Me.btDiasSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDiasSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btDiasSS.Location = New System.Drawing.Point(813, 2)
        Me.btDiasSS.Name = "btDiasSS"
        Me.btDiasSS.Size = New System.Drawing.Size(140, 21)
        Me.btDiasSS.TabIndex = 2
        Me.btDiasSS.Text = "Dias Hor. Incompleto"
        Me.ToolTip1.SetToolTip(Me.btDiasSS, "Verificar dias dos horários incompletos (Docentes)")
        Me.btDiasSS.Visible = False
        '
        'cmbNatureza
        '
        Me.cmbNatureza.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNatureza.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatureza.DropDownWidth = 250
        Me.cmbNatureza.Location = New System.Drawing.Point(629, 2)
        Me.cmbNatureza.Name = "cmbNatureza"
        Me.cmbNatureza.Size = New System.Drawing.Size(66, 21)
        Me.cmbNatureza.TabIndex = 1
        '
        'cmbTaxa
        '
        Me.cmbTaxa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTaxa.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxa.Location = New System.Drawing.Point(3, 2)
        Me.cmbTaxa.Name = "cmbTaxa"
        Me.cmbTaxa.Size = New System.Drawing.Size(68, 21)
        Me.cmbTaxa.TabIndex = 1
        '
        'cmbNome
        '
        Me.cmbNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNome.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNome.Location = New System.Drawing.Point(156, 2)
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.Size = New System.Drawing.Size(334, 21)
        Me.cmbNome.TabIndex = 1
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(696, 2)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(72, 21)
        Me.cmbFF.TabIndex = 1
        '
        'btNovoFicheiroSS
        '
        Me.btNovoFicheiroSS.BackColor = System.Drawing.Color.White
        Me.btNovoFicheiroSS.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoFicheiroSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoFicheiroSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoFicheiroSS.Location = New System.Drawing.Point(163, 26)
        Me.btNovoFicheiroSS.Name = "btNovoFicheiroSS"
        Me.btNovoFicheiroSS.Size = New System.Drawing.Size(23, 25)
        Me.btNovoFicheiroSS.TabIndex = 1
        Me.btNovoFicheiroSS.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoFicheiroSS, "Novo Ficheiro Segurança Social")
        '
        'btApagarFicheiroSS
        '
        Me.btApagarFicheiroSS.BackColor = System.Drawing.Color.White
        Me.btApagarFicheiroSS.CustomTemplate = "BtApagar_Style"
        Me.btApagarFicheiroSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarFicheiroSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarFicheiroSS.Location = New System.Drawing.Point(185, 26)
        Me.btApagarFicheiroSS.Name = "btApagarFicheiroSS"
        Me.btApagarFicheiroSS.Size = New System.Drawing.Size(23, 25)
        Me.btApagarFicheiroSS.TabIndex = 2
        Me.btApagarFicheiroSS.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarFicheiroSS, "Apagar Registo do Ficheiro da Segurança Social")
        '
        'DGFicheirosSS
        '
        Me.DGFicheirosSS.AllowDrag = False
        Me.DGFicheirosSS.AllowUserToAddRows = False
        Me.DGFicheirosSS.AllowUserToResizeColumns = False
        Me.DGFicheirosSS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFicheirosSS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFicheirosSS.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGFicheirosSS.BackgroundColor = System.Drawing.Color.White
        Me.DGFicheirosSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGFicheirosSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGFicheirosSS.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFicheirosSS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFicheirosSS.ColumnHeadersHeight = 26
        Me.DGFicheirosSS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTaxaSS, Me.dgtNISS, Me.dgtNome, Me.dgtDataNascimento, Me.dgtMesReferencia, Me.dgtNatureza, Me.dgtFonteFinanciamento, Me.dgtRemuneracao, Me.dgtSinal, Me.dgtDias, DataGridViewTextBoxColumn1})
        Me.DGFicheirosSS.Location = New System.Drawing.Point(0, 25)
        Me.DGFicheirosSS.Name = "DGFicheirosSS"
        Me.DGFicheirosSS.ReadOnly = True
        Me.DGFicheirosSS.RowHeadersVisible = False
        Me.DGFicheirosSS.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFicheirosSS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFicheirosSS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFicheirosSS.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFicheirosSS.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGFicheirosSS.Size = New System.Drawing.Size(962, 226)
        Me.DGFicheirosSS.TabIndex = 0
        Me.DGFicheirosSS.UseInternalPaging = False
        '
        'dgtTaxaSS
        '
        Me.dgtTaxaSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTaxaSS.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtTaxaSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTaxaSS.HeaderText = "Taxa"
        Me.dgtTaxaSS.Name = "dgtTaxaSS"
        Me.dgtTaxaSS.ReadOnly = True
        Me.dgtTaxaSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTaxaSS.Width = 61
        '
        'dgtNISS
        '
        Me.dgtNISS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNISS.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNISS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNISS.HeaderText = "NISS"
        Me.dgtNISS.Name = "dgtNISS"
        Me.dgtNISS.ReadOnly = True
        Me.dgtNISS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNISS.Width = 95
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
        Me.dgtNome.Width = 335
        '
        'dgtDataNascimento
        '
        Me.dgtDataNascimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataNascimento.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDataNascimento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataNascimento.HeaderText = "Data Nasc."
        Me.dgtDataNascimento.Name = "dgtDataNascimento"
        Me.dgtDataNascimento.ReadOnly = True
        Me.dgtDataNascimento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataNascimento.Width = 75
        '
        'dgtMesReferencia
        '
        Me.dgtMesReferencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMesReferencia.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtMesReferencia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMesReferencia.HeaderText = "Mes Ref."
        Me.dgtMesReferencia.Name = "dgtMesReferencia"
        Me.dgtMesReferencia.ReadOnly = True
        Me.dgtMesReferencia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMesReferencia.Width = 65
        '
        'dgtNatureza
        '
        Me.dgtNatureza.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNatureza.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtNatureza.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNatureza.HeaderText = "Natureza"
        Me.dgtNatureza.Name = "dgtNatureza"
        Me.dgtNatureza.ReadOnly = True
        Me.dgtNatureza.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNatureza.Width = 65
        '
        'dgtFonteFinanciamento
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFonteFinanciamento.DefaultCellStyle = DataGridViewCellStyle10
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
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRemuneracao.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtRemuneracao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemuneracao.HeaderText = "Remuneração"
        Me.dgtRemuneracao.Name = "dgtRemuneracao"
        Me.dgtRemuneracao.ReadOnly = True
        Me.dgtRemuneracao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemuneracao.Width = 95
        '
        'dgtSinal
        '
        Me.dgtSinal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSinal.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtSinal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSinal.HeaderText = "Sinal"
        Me.dgtSinal.Name = "dgtSinal"
        Me.dgtSinal.ReadOnly = True
        Me.dgtSinal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSinal.Width = 45
        '
        'dgtDias
        '
        Me.dgtDias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDias.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDias.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDias.HeaderText = "Dias"
        Me.dgtDias.Name = "dgtDias"
        Me.dgtDias.ReadOnly = True
        Me.dgtDias.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDias.Width = 40
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle14
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 20
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.txtTotalAPagar)
        GroupBox1.Controls.Add(Me.DGTaxaSS)
        GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Location = New System.Drawing.Point(5, 287)
        GroupBox1.Name = "GroupBox1"
        TableLayoutPanel1.SetRowSpan(GroupBox1, 2)
        GroupBox1.Size = New System.Drawing.Size(309, 152)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        '
        'txtTotalAPagar
        '
        Me.txtTotalAPagar.AllowDrag = False
        Me.txtTotalAPagar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalAPagar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtTotalAPagar.CustomStyle = "Masked"
        Me.txtTotalAPagar.Enabled = False
        Me.txtTotalAPagar.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAPagar.Location = New System.Drawing.Point(207, 126)
        Me.txtTotalAPagar.Name = "txtTotalAPagar"
        Me.txtTotalAPagar.ReadOnly = True
        Me.txtTotalAPagar.Size = New System.Drawing.Size(68, 20)
        Me.txtTotalAPagar.TabIndex = 1
        Me.txtTotalAPagar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DGTaxaSS
        '
        Me.DGTaxaSS.AllowDrag = False
        Me.DGTaxaSS.AllowUserToAddRows = False
        Me.DGTaxaSS.AllowUserToResizeColumns = False
        Me.DGTaxaSS.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTaxaSS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGTaxaSS.BackgroundColor = System.Drawing.Color.White
        Me.DGTaxaSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGTaxaSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGTaxaSS.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTaxaSS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGTaxaSS.ColumnHeadersHeight = 26
        Me.DGTaxaSS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTaxa, Me.dgtRemuneracao_Taxa, Me.dgtDesconto, Me.DataGridViewTextBoxColumn2})
        Me.DGTaxaSS.Location = New System.Drawing.Point(3, 12)
        Me.DGTaxaSS.Name = "DGTaxaSS"
        Me.DGTaxaSS.ReadOnly = True
        Me.DGTaxaSS.RowHeadersVisible = False
        Me.DGTaxaSS.RowHeadersWidth = 50
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGTaxaSS.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DGTaxaSS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTaxaSS.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTaxaSS.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGTaxaSS.Size = New System.Drawing.Size(301, 111)
        Me.DGTaxaSS.TabIndex = 0
        Me.DGTaxaSS.UseInternalPaging = False
        '
        'dgtTaxa
        '
        Me.dgtTaxa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTaxa.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtTaxa.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTaxa.HeaderText = "Taxa"
        Me.dgtTaxa.Name = "dgtTaxa"
        Me.dgtTaxa.ReadOnly = True
        Me.dgtTaxa.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTaxa.Width = 90
        '
        'dgtRemuneracao_Taxa
        '
        Me.dgtRemuneracao_Taxa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRemuneracao_Taxa.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtRemuneracao_Taxa.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemuneracao_Taxa.HeaderText = "Remuneração"
        Me.dgtRemuneracao_Taxa.Name = "dgtRemuneracao_Taxa"
        Me.dgtRemuneracao_Taxa.ReadOnly = True
        Me.dgtRemuneracao_Taxa.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtDesconto
        '
        Me.dgtDesconto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDesconto.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtDesconto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesconto.HeaderText = "A Pagar"
        Me.dgtDesconto.Name = "dgtDesconto"
        Me.dgtDesconto.ReadOnly = True
        Me.dgtDesconto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesconto.Width = 85
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 20
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel6.Controls.Add(Me.btCorrigirDiferenca)
        Me.Panel6.Controls.Add(Me.txtValorTotal)
        Me.Panel6.Controls.Add(Me.txtValorTotal242)
        Me.Panel6.Controls.Add(Me.txtValorTotal123)
        Me.Panel6.Controls.Add(Label8)
        Me.Panel6.Controls.Add(Label15)
        Me.Panel6.Controls.Add(Label9)
        Me.Panel6.Controls.Add(Me.lblFF123)
        Me.Panel6.Controls.Add(Label10)
        Me.Panel6.Controls.Add(Me.txtValorTotal111)
        Me.Panel6.Controls.Add(Me.lblFF111)
        Me.Panel6.Controls.Add(Me.lbFF242)
        Me.Panel6.Controls.Add(Me.txtDiferenca)
        Me.Panel6.Controls.Add(Me.GroupBox2)
        Me.Panel6.Controls.Add(Label6)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(327, 292)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(640, 147)
        Me.Panel6.TabIndex = 0
        '
        'btCorrigirDiferenca
        '
        Me.btCorrigirDiferenca.BackColor = System.Drawing.Color.White
        Me.btCorrigirDiferenca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCorrigirDiferenca.ForeColor = System.Drawing.Color.Red
        Me.btCorrigirDiferenca.Location = New System.Drawing.Point(495, 119)
        Me.btCorrigirDiferenca.Name = "btCorrigirDiferenca"
        Me.btCorrigirDiferenca.Size = New System.Drawing.Size(23, 25)
        Me.btCorrigirDiferenca.TabIndex = 2
        Me.btCorrigirDiferenca.Text = "C"
        Me.ToolTip1.SetToolTip(Me.btCorrigirDiferenca, "Corrigir Diferença")
        Me.btCorrigirDiferenca.Visible = False
        '
        'txtValorTotal
        '
        Me.txtValorTotal.AllowDrag = False
        Me.txtValorTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtValorTotal.CustomStyle = "Masked"
        Me.txtValorTotal.Enabled = False
        Me.txtValorTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal.Location = New System.Drawing.Point(573, 30)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.Size = New System.Drawing.Size(58, 20)
        Me.txtValorTotal.TabIndex = 1
        Me.txtValorTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal242
        '
        Me.txtValorTotal242.AllowDrag = False
        Me.txtValorTotal242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtValorTotal242.CustomStyle = "Masked"
        Me.txtValorTotal242.Enabled = False
        Me.txtValorTotal242.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal242.Location = New System.Drawing.Point(511, 30)
        Me.txtValorTotal242.Name = "txtValorTotal242"
        Me.txtValorTotal242.ReadOnly = True
        Me.txtValorTotal242.Size = New System.Drawing.Size(49, 20)
        Me.txtValorTotal242.TabIndex = 1
        Me.txtValorTotal242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal123
        '
        Me.txtValorTotal123.AllowDrag = False
        Me.txtValorTotal123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtValorTotal123.CustomStyle = "Masked"
        Me.txtValorTotal123.Enabled = False
        Me.txtValorTotal123.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal123.Location = New System.Drawing.Point(442, 30)
        Me.txtValorTotal123.Name = "txtValorTotal123"
        Me.txtValorTotal123.ReadOnly = True
        Me.txtValorTotal123.Size = New System.Drawing.Size(49, 20)
        Me.txtValorTotal123.TabIndex = 1
        Me.txtValorTotal123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(314, 30)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(44, 18)
        Label8.TabIndex = 0
        Label8.Text = "Total"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(424, 32)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(12, 15)
        Label15.TabIndex = 0
        Label15.Text = "+"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(496, 32)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(12, 15)
        Label9.TabIndex = 0
        Label9.Text = "+"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFF123
        '
        Me.lblFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF123.Location = New System.Drawing.Point(433, 4)
        Me.lblFF123.Name = "lblFF123"
        Me.lblFF123.Size = New System.Drawing.Size(71, 23)
        Me.lblFF123.TabIndex = 0
        Me.lblFF123.Text = "FF 123_"
        Me.lblFF123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(562, 32)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(12, 15)
        Label10.TabIndex = 0
        Label10.Text = "="
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValorTotal111
        '
        Me.txtValorTotal111.AllowDrag = False
        Me.txtValorTotal111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtValorTotal111.CustomStyle = "Masked"
        Me.txtValorTotal111.Enabled = False
        Me.txtValorTotal111.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal111.Location = New System.Drawing.Point(365, 30)
        Me.txtValorTotal111.Name = "txtValorTotal111"
        Me.txtValorTotal111.ReadOnly = True
        Me.txtValorTotal111.Size = New System.Drawing.Size(57, 20)
        Me.txtValorTotal111.TabIndex = 1
        Me.txtValorTotal111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFF111
        '
        Me.lblFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF111.Location = New System.Drawing.Point(356, 4)
        Me.lblFF111.Name = "lblFF111"
        Me.lblFF111.Size = New System.Drawing.Size(71, 23)
        Me.lblFF111.TabIndex = 0
        Me.lblFF111.Text = "FF 111"
        Me.lblFF111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFF242
        '
        Me.lbFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbFF242.Location = New System.Drawing.Point(502, 4)
        Me.lbFF242.Name = "lbFF242"
        Me.lbFF242.Size = New System.Drawing.Size(67, 23)
        Me.lbFF242.TabIndex = 0
        Me.lbFF242.Text = "FF 242"
        Me.lbFF242.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDiferenca
        '
        Me.txtDiferenca.AllowDrag = False
        Me.txtDiferenca.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Red)
        Me.txtDiferenca.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtDiferenca.CustomStyle = "Masked"
        Me.txtDiferenca.Enabled = False
        Me.txtDiferenca.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiferenca.Location = New System.Drawing.Point(588, 121)
        Me.txtDiferenca.Name = "txtDiferenca"
        Me.txtDiferenca.ReadOnly = True
        Me.txtDiferenca.Size = New System.Drawing.Size(43, 20)
        Me.txtDiferenca.TabIndex = 1
        Me.txtDiferenca.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtDiferenca, "Diferença")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Label17)
        Me.GroupBox2.Controls.Add(Me.txtDescontosEmFolhas123)
        Me.GroupBox2.Controls.Add(Label16)
        Me.GroupBox2.Controls.Add(Me.txtEntidadePatronal123)
        Me.GroupBox2.Controls.Add(Me.txtEntidadePatronal)
        Me.GroupBox2.Controls.Add(Me.txtEntidadePatronal242)
        Me.GroupBox2.Controls.Add(Label1)
        Me.GroupBox2.Controls.Add(Me.txtEntidadePatronal111)
        Me.GroupBox2.Controls.Add(Label13)
        Me.GroupBox2.Controls.Add(Label14)
        Me.GroupBox2.Controls.Add(Label7)
        Me.GroupBox2.Controls.Add(Me.txtDescontosEmFolhas242)
        Me.GroupBox2.Controls.Add(Me.txtDescontosEmFolhas111)
        Me.GroupBox2.Controls.Add(Me.txtDescontosEmFolhas)
        Me.GroupBox2.Controls.Add(Label11)
        Me.GroupBox2.Controls.Add(Label12)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(277, 51)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(357, 64)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Folhas"
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(147, 41)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(12, 15)
        Label17.TabIndex = 0
        Label17.Text = "+"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDescontosEmFolhas123
        '
        Me.txtDescontosEmFolhas123.AllowDrag = False
        Me.txtDescontosEmFolhas123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosEmFolhas123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtDescontosEmFolhas123.CustomStyle = "Masked"
        Me.txtDescontosEmFolhas123.Enabled = False
        Me.txtDescontosEmFolhas123.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosEmFolhas123.Location = New System.Drawing.Point(165, 39)
        Me.txtDescontosEmFolhas123.Name = "txtDescontosEmFolhas123"
        Me.txtDescontosEmFolhas123.ReadOnly = True
        Me.txtDescontosEmFolhas123.Size = New System.Drawing.Size(49, 20)
        Me.txtDescontosEmFolhas123.TabIndex = 1
        Me.txtDescontosEmFolhas123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(147, 18)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(12, 15)
        Label16.TabIndex = 0
        Label16.Text = "+"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEntidadePatronal123
        '
        Me.txtEntidadePatronal123.AllowDrag = False
        Me.txtEntidadePatronal123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidadePatronal123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtEntidadePatronal123.CustomStyle = "Masked"
        Me.txtEntidadePatronal123.Enabled = False
        Me.txtEntidadePatronal123.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidadePatronal123.Location = New System.Drawing.Point(165, 16)
        Me.txtEntidadePatronal123.Name = "txtEntidadePatronal123"
        Me.txtEntidadePatronal123.ReadOnly = True
        Me.txtEntidadePatronal123.Size = New System.Drawing.Size(49, 20)
        Me.txtEntidadePatronal123.TabIndex = 1
        Me.txtEntidadePatronal123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtEntidadePatronal
        '
        Me.txtEntidadePatronal.AllowDrag = False
        Me.txtEntidadePatronal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidadePatronal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtEntidadePatronal.CustomStyle = "Masked"
        Me.txtEntidadePatronal.Enabled = False
        Me.txtEntidadePatronal.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidadePatronal.Location = New System.Drawing.Point(295, 16)
        Me.txtEntidadePatronal.Name = "txtEntidadePatronal"
        Me.txtEntidadePatronal.ReadOnly = True
        Me.txtEntidadePatronal.Size = New System.Drawing.Size(58, 20)
        Me.txtEntidadePatronal.TabIndex = 1
        Me.txtEntidadePatronal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtEntidadePatronal242
        '
        Me.txtEntidadePatronal242.AllowDrag = False
        Me.txtEntidadePatronal242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidadePatronal242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtEntidadePatronal242.CustomStyle = "Masked"
        Me.txtEntidadePatronal242.Enabled = False
        Me.txtEntidadePatronal242.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidadePatronal242.Location = New System.Drawing.Point(232, 16)
        Me.txtEntidadePatronal242.Name = "txtEntidadePatronal242"
        Me.txtEntidadePatronal242.ReadOnly = True
        Me.txtEntidadePatronal242.Size = New System.Drawing.Size(49, 20)
        Me.txtEntidadePatronal242.TabIndex = 1
        Me.txtEntidadePatronal242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(-1, 16)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(82, 23)
        Label1.TabIndex = 0
        Label1.Text = "Entidade"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEntidadePatronal111
        '
        Me.txtEntidadePatronal111.AllowDrag = False
        Me.txtEntidadePatronal111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidadePatronal111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtEntidadePatronal111.CustomStyle = "Masked"
        Me.txtEntidadePatronal111.Enabled = False
        Me.txtEntidadePatronal111.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidadePatronal111.Location = New System.Drawing.Point(88, 16)
        Me.txtEntidadePatronal111.Name = "txtEntidadePatronal111"
        Me.txtEntidadePatronal111.ReadOnly = True
        Me.txtEntidadePatronal111.Size = New System.Drawing.Size(57, 20)
        Me.txtEntidadePatronal111.TabIndex = 1
        Me.txtEntidadePatronal111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(284, 18)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(12, 15)
        Label13.TabIndex = 0
        Label13.Text = "="
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(219, 18)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(12, 15)
        Label14.TabIndex = 0
        Label14.Text = "+"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(-4, 39)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(85, 23)
        Label7.TabIndex = 0
        Label7.Text = "Descontos"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescontosEmFolhas242
        '
        Me.txtDescontosEmFolhas242.AllowDrag = False
        Me.txtDescontosEmFolhas242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosEmFolhas242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtDescontosEmFolhas242.CustomStyle = "Masked"
        Me.txtDescontosEmFolhas242.Enabled = False
        Me.txtDescontosEmFolhas242.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosEmFolhas242.Location = New System.Drawing.Point(232, 39)
        Me.txtDescontosEmFolhas242.Name = "txtDescontosEmFolhas242"
        Me.txtDescontosEmFolhas242.ReadOnly = True
        Me.txtDescontosEmFolhas242.Size = New System.Drawing.Size(49, 20)
        Me.txtDescontosEmFolhas242.TabIndex = 1
        Me.txtDescontosEmFolhas242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDescontosEmFolhas111
        '
        Me.txtDescontosEmFolhas111.AllowDrag = False
        Me.txtDescontosEmFolhas111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosEmFolhas111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtDescontosEmFolhas111.CustomStyle = "Masked"
        Me.txtDescontosEmFolhas111.Enabled = False
        Me.txtDescontosEmFolhas111.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosEmFolhas111.Location = New System.Drawing.Point(88, 39)
        Me.txtDescontosEmFolhas111.Name = "txtDescontosEmFolhas111"
        Me.txtDescontosEmFolhas111.ReadOnly = True
        Me.txtDescontosEmFolhas111.Size = New System.Drawing.Size(57, 20)
        Me.txtDescontosEmFolhas111.TabIndex = 1
        Me.txtDescontosEmFolhas111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDescontosEmFolhas
        '
        Me.txtDescontosEmFolhas.AllowDrag = False
        Me.txtDescontosEmFolhas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontosEmFolhas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtDescontosEmFolhas.CustomStyle = "Masked"
        Me.txtDescontosEmFolhas.Enabled = False
        Me.txtDescontosEmFolhas.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontosEmFolhas.Location = New System.Drawing.Point(295, 39)
        Me.txtDescontosEmFolhas.Name = "txtDescontosEmFolhas"
        Me.txtDescontosEmFolhas.ReadOnly = True
        Me.txtDescontosEmFolhas.Size = New System.Drawing.Size(58, 20)
        Me.txtDescontosEmFolhas.TabIndex = 1
        Me.txtDescontosEmFolhas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(284, 41)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(12, 15)
        Label11.TabIndex = 0
        Label11.Text = "="
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(219, 41)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(12, 15)
        Label12.TabIndex = 0
        Label12.Text = "+"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(504, 121)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(76, 20)
        Label6.TabIndex = 0
        Label6.Text = "Diferença"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Controls.Add(TableLayoutPanel1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 452)
        Me.Panel1.TabIndex = 1
        '
        'MenuSS
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(992, 452)
        Panel2.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        CType(Me.DGFicheirosSS, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        CType(Me.DGTaxaSS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
