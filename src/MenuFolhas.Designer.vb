Partial Class MenuFolhas
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim label2 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.btNotasMensais = New Gizmox.WebGUI.Forms.Button()
        Me.btRegistarFolhas = New Gizmox.WebGUI.Forms.Button()
        Me.btQUALATIA = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btMudarFF = New Gizmox.WebGUI.Forms.Button()
        Me.lbTotalRubricas = New Gizmox.WebGUI.Forms.Label()
        Me.lbTotalDescontos = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalRubricas = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTOTAL = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalLiquido = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDesc = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalFolhas = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.DGDescricaoFolhas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDescricaoFolha = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumeroFolha = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorFolha = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTdesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVLiquido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btNovaRubrica = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarRubrica = New Gizmox.WebGUI.Forms.Button()
        Me.DGRubricasPorFolha = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor190 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor191 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor192 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor197 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor198 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor199 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor957 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor519 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGDescricaoTipoDesconto = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btApagarFolha = New Gizmox.WebGUI.Forms.Button()
        Me.btReposicaoSetembro2014 = New Gizmox.WebGUI.Forms.Button()
        Me.btNovaFolha = New Gizmox.WebGUI.Forms.Button()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.ContextMenu1 = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.MenuItemMudarFF = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItemAjustarTotais = New Gizmox.WebGUI.Forms.MenuItem()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        label2 = New Gizmox.WebGUI.Forms.Label()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel2.SuspendLayout()
        Panel1.SuspendLayout()
        CType(Me.DGDescricaoFolhas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGRubricasPorFolha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGDescricaoTipoDesconto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel2.Controls.Add(Me.btNotasMensais)
        Panel2.Controls.Add(Me.btRegistarFolhas)
        Panel2.Controls.Add(Me.btQUALATIA)
        Panel2.Controls.Add(Me.btRecalcular)
        Panel2.Controls.Add(Me.btGravar)
        Panel2.Controls.Add(Label5)
        Panel2.Controls.Add(Me.cmbFF)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(0, 0)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(1152, 30)
        Panel2.TabIndex = 0
        '
        'btNotasMensais
        '
        Me.btNotasMensais.BackColor = System.Drawing.Color.White
        Me.btNotasMensais.CustomTemplate = "BtNotas_Style"
        Me.btNotasMensais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNotasMensais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNotasMensais.Location = New System.Drawing.Point(421, -1)
        Me.btNotasMensais.Name = "btNotasMensais"
        Me.btNotasMensais.Size = New System.Drawing.Size(23, 25)
        Me.btNotasMensais.TabIndex = 2
        Me.btNotasMensais.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNotasMensais, "Notas")
        '
        'btRegistarFolhas
        '
        Me.btRegistarFolhas.BackColor = System.Drawing.Color.White
        Me.btRegistarFolhas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRegistarFolhas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRegistarFolhas.Location = New System.Drawing.Point(398, -1)
        Me.btRegistarFolhas.Name = "btRegistarFolhas"
        Me.btRegistarFolhas.Size = New System.Drawing.Size(23, 25)
        Me.btRegistarFolhas.TabIndex = 2
        Me.btRegistarFolhas.Text = "C"
        Me.ToolTip1.SetToolTip(Me.btRegistarFolhas, "Registar Folhas na Contabilidade")
        Me.btRegistarFolhas.Visible = False
        '
        'btQUALATIA
        '
        Me.btQUALATIA.BackColor = System.Drawing.Color.White
        Me.btQUALATIA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btQUALATIA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btQUALATIA.Location = New System.Drawing.Point(375, -1)
        Me.btQUALATIA.Name = "btQUALATIA"
        Me.btQUALATIA.Size = New System.Drawing.Size(23, 25)
        Me.btQUALATIA.TabIndex = 2
        Me.btQUALATIA.Text = "J"
        Me.ToolTip1.SetToolTip(Me.btQUALATIA, "QUALATIA")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(329, -1)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 2
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular Folha de Vencimentos")
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(352, -1)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 2
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label5.Location = New System.Drawing.Point(232, 1)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(29, 23)
        Label5.TabIndex = 0
        Label5.Text = "F. F."
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(262, 2)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(63, 25)
        Me.cmbFF.TabIndex = 1
        '
        'lbLog
        '
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(453, 1)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(537, 26)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "Log"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.DropDownWidth = 150
        Me.cmbMes.Location = New System.Drawing.Point(115, 2)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(112, 25)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(32, 3)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(47, 25)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(84, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(35, 23)
        Label3.TabIndex = 0
        Label3.Text = "Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label2
        '
        label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        label2.Location = New System.Drawing.Point(3, 0)
        label2.Name = "label2"
        label2.Size = New System.Drawing.Size(37, 23)
        label2.TabIndex = 0
        label2.Text = "Ano"
        label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel1.Controls.Add(Me.btMudarFF)
        Panel1.Controls.Add(Me.lbTotalRubricas)
        Panel1.Controls.Add(Me.lbTotalDescontos)
        Panel1.Controls.Add(Me.txtTotalRubricas)
        Panel1.Controls.Add(Me.txtTOTAL)
        Panel1.Controls.Add(Me.txtTotalLiquido)
        Panel1.Controls.Add(Me.txtTotalDesc)
        Panel1.Controls.Add(Me.txtTotalFolhas)
        Panel1.Controls.Add(Label1)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel1.Location = New System.Drawing.Point(0, 354)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(1152, 24)
        Panel1.TabIndex = 0
        '
        'btMudarFF
        '
        Me.btMudarFF.BackColor = System.Drawing.Color.White
        Me.btMudarFF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMudarFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btMudarFF.Location = New System.Drawing.Point(2, -1)
        Me.btMudarFF.Name = "btMudarFF"
        Me.btMudarFF.Size = New System.Drawing.Size(119, 25)
        Me.btMudarFF.TabIndex = 2
        Me.btMudarFF.Text = "Outras Operações"
        Me.btMudarFF.Visible = False
        '
        'lbTotalRubricas
        '
        Me.lbTotalRubricas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)))
        Me.lbTotalRubricas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalRubricas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalRubricas.Location = New System.Drawing.Point(849, 1)
        Me.lbTotalRubricas.Name = "lbTotalRubricas"
        Me.lbTotalRubricas.Size = New System.Drawing.Size(47, 23)
        Me.lbTotalRubricas.TabIndex = 0
        Me.lbTotalRubricas.Text = "TOTAL"
        Me.lbTotalRubricas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTotalDescontos
        '
        Me.lbTotalDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)))
        Me.lbTotalDescontos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalDescontos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalDescontos.Location = New System.Drawing.Point(1017, 0)
        Me.lbTotalDescontos.Name = "lbTotalDescontos"
        Me.lbTotalDescontos.Size = New System.Drawing.Size(47, 23)
        Me.lbTotalDescontos.TabIndex = 0
        Me.lbTotalDescontos.Text = "TOTAL"
        Me.lbTotalDescontos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalRubricas
        '
        Me.txtTotalRubricas.AllowDrag = False
        Me.txtTotalRubricas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRubricas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTotalRubricas.CustomStyle = "Masked"
        Me.txtTotalRubricas.Enabled = False
        Me.txtTotalRubricas.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRubricas.Location = New System.Drawing.Point(896, 1)
        Me.txtTotalRubricas.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalRubricas.Name = "txtTotalRubricas"
        Me.txtTotalRubricas.ReadOnly = True
        Me.txtTotalRubricas.Size = New System.Drawing.Size(81, 20)
        Me.txtTotalRubricas.TabIndex = 1
        Me.txtTotalRubricas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTOTAL
        '
        Me.txtTOTAL.AllowDrag = False
        Me.txtTOTAL.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTOTAL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTOTAL.CustomStyle = "Masked"
        Me.txtTOTAL.Enabled = False
        Me.txtTOTAL.ForeColor = System.Drawing.Color.DimGray
        Me.txtTOTAL.Location = New System.Drawing.Point(1064, 1)
        Me.txtTOTAL.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTOTAL.Name = "txtTOTAL"
        Me.txtTOTAL.ReadOnly = True
        Me.txtTOTAL.Size = New System.Drawing.Size(75, 20)
        Me.txtTOTAL.TabIndex = 1
        Me.txtTOTAL.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalLiquido
        '
        Me.txtTotalLiquido.AllowDrag = False
        Me.txtTotalLiquido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalLiquido.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTotalLiquido.CustomStyle = "Masked"
        Me.txtTotalLiquido.Enabled = False
        Me.txtTotalLiquido.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalLiquido.Location = New System.Drawing.Point(308, 1)
        Me.txtTotalLiquido.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalLiquido.Name = "txtTotalLiquido"
        Me.txtTotalLiquido.ReadOnly = True
        Me.txtTotalLiquido.Size = New System.Drawing.Size(64, 20)
        Me.txtTotalLiquido.TabIndex = 1
        Me.txtTotalLiquido.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDesc
        '
        Me.txtTotalDesc.AllowDrag = False
        Me.txtTotalDesc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDesc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTotalDesc.CustomStyle = "Masked"
        Me.txtTotalDesc.Enabled = False
        Me.txtTotalDesc.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDesc.Location = New System.Drawing.Point(244, 1)
        Me.txtTotalDesc.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalDesc.Name = "txtTotalDesc"
        Me.txtTotalDesc.ReadOnly = True
        Me.txtTotalDesc.Size = New System.Drawing.Size(65, 20)
        Me.txtTotalDesc.TabIndex = 1
        Me.txtTotalDesc.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalFolhas
        '
        Me.txtTotalFolhas.AllowDrag = False
        Me.txtTotalFolhas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalFolhas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTotalFolhas.CustomStyle = "Masked"
        Me.txtTotalFolhas.Enabled = False
        Me.txtTotalFolhas.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalFolhas.Location = New System.Drawing.Point(181, 1)
        Me.txtTotalFolhas.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalFolhas.Name = "txtTotalFolhas"
        Me.txtTotalFolhas.ReadOnly = True
        Me.txtTotalFolhas.Size = New System.Drawing.Size(64, 20)
        Me.txtTotalFolhas.TabIndex = 1
        Me.txtTotalFolhas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(135, -1)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(47, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 15
        '
        'DGDescricaoFolhas
        '
        Me.DGDescricaoFolhas.AllowDrag = False
        Me.DGDescricaoFolhas.AllowUserToAddRows = False
        Me.DGDescricaoFolhas.AllowUserToResizeColumns = False
        Me.DGDescricaoFolhas.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoFolhas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGDescricaoFolhas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGDescricaoFolhas.BackgroundColor = System.Drawing.Color.White
        Me.DGDescricaoFolhas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGDescricaoFolhas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGDescricaoFolhas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescricaoFolhas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDescricaoFolhas.ColumnHeadersHeight = 26
        Me.DGDescricaoFolhas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDescricaoFolha, Me.dgtNumeroFolha, Me.dgtValorFolha, Me.dgtTdesconto, Me.dgtVLiquido, Me.dgtDataPagamento})
        Me.DGDescricaoFolhas.Location = New System.Drawing.Point(2, 30)
        Me.DGDescricaoFolhas.Name = "DGDescricaoFolhas"
        Me.DGDescricaoFolhas.ReadOnly = True
        Me.DGDescricaoFolhas.RowHeadersVisible = False
        Me.DGDescricaoFolhas.RowHeadersWidth = 50
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDescricaoFolhas.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGDescricaoFolhas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoFolhas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDescricaoFolhas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGDescricaoFolhas.Size = New System.Drawing.Size(462, 325)
        Me.DGDescricaoFolhas.TabIndex = 0
        Me.DGDescricaoFolhas.UseInternalPaging = False
        '
        'dgtDescricaoFolha
        '
        Me.dgtDescricaoFolha.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.dgtDescricaoFolha.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtDescricaoFolha.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescricaoFolha.HeaderText = "Descrição"
        Me.dgtDescricaoFolha.Name = "dgtDescricaoFolha"
        Me.dgtDescricaoFolha.ReadOnly = True
        Me.dgtDescricaoFolha.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescricaoFolha.Width = 150
        '
        'dgtNumeroFolha
        '
        Me.dgtNumeroFolha.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroFolha.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNumeroFolha.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroFolha.HeaderText = "N.º"
        Me.dgtNumeroFolha.Name = "dgtNumeroFolha"
        Me.dgtNumeroFolha.ReadOnly = True
        Me.dgtNumeroFolha.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroFolha.Width = 40
        '
        'dgtValorFolha
        '
        Me.dgtValorFolha.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorFolha.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtValorFolha.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorFolha.HeaderText = "V. Iliq."
        Me.dgtValorFolha.Name = "dgtValorFolha"
        Me.dgtValorFolha.ReadOnly = True
        Me.dgtValorFolha.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorFolha.Width = 60
        '
        'dgtTdesconto
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtTdesconto.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTdesconto.HeaderText = "T. Desc."
        Me.dgtTdesconto.Name = "dgtTdesconto"
        Me.dgtTdesconto.ReadOnly = True
        Me.dgtTdesconto.Width = 60
        '
        'dgtVLiquido
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVLiquido.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtVLiquido.HeaderText = "V. Liq."
        Me.dgtVLiquido.Name = "dgtVLiquido"
        Me.dgtVLiquido.ReadOnly = True
        Me.dgtVLiquido.Width = 60
        '
        'dgtDataPagamento
        '
        Me.dgtDataPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataPagamento.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDataPagamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataPagamento.HeaderText = "Data Pag."
        Me.dgtDataPagamento.Name = "dgtDataPagamento"
        Me.dgtDataPagamento.ReadOnly = True
        Me.dgtDataPagamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataPagamento.Width = 75
        '
        'btNovaRubrica
        '
        Me.btNovaRubrica.BackColor = System.Drawing.Color.White
        Me.btNovaRubrica.CustomTemplate = "BtAdicionar_Style"
        Me.btNovaRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovaRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovaRubrica.Location = New System.Drawing.Point(944, 30)
        Me.btNovaRubrica.Name = "btNovaRubrica"
        Me.btNovaRubrica.Size = New System.Drawing.Size(23, 25)
        Me.btNovaRubrica.TabIndex = 1
        Me.btNovaRubrica.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovaRubrica, "Nova Rubrica")
        '
        'btApagarRubrica
        '
        Me.btApagarRubrica.BackColor = System.Drawing.Color.White
        Me.btApagarRubrica.CustomTemplate = "BtApagar_Style"
        Me.btApagarRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarRubrica.Location = New System.Drawing.Point(966, 30)
        Me.btApagarRubrica.Name = "btApagarRubrica"
        Me.btApagarRubrica.Size = New System.Drawing.Size(23, 25)
        Me.btApagarRubrica.TabIndex = 2
        Me.btApagarRubrica.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarRubrica, "Apagar Rubrica")
        '
        'DGRubricasPorFolha
        '
        Me.DGRubricasPorFolha.AllowDrag = False
        Me.DGRubricasPorFolha.AllowUserToAddRows = False
        Me.DGRubricasPorFolha.AllowUserToResizeColumns = False
        Me.DGRubricasPorFolha.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasPorFolha.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGRubricasPorFolha.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGRubricasPorFolha.BackgroundColor = System.Drawing.Color.White
        Me.DGRubricasPorFolha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGRubricasPorFolha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGRubricasPorFolha.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRubricasPorFolha.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGRubricasPorFolha.ColumnHeadersHeight = 26
        Me.DGRubricasPorFolha.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubrica, Me.dgtValor190, Me.dgtValor191, Me.dgtValor192, Me.dgtValor197, Me.dgtValor198, Me.dgtValor199, Me.dgtValor957, Me.dgtValor519, Me.dgtTotal, DataGridViewTextBoxColumn2})
        Me.DGRubricasPorFolha.Location = New System.Drawing.Point(467, 30)
        Me.DGRubricasPorFolha.Name = "DGRubricasPorFolha"
        Me.DGRubricasPorFolha.ReadOnly = True
        Me.DGRubricasPorFolha.RowHeadersVisible = False
        Me.DGRubricasPorFolha.RowHeadersWidth = 50
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRubricasPorFolha.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DGRubricasPorFolha.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasPorFolha.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRubricasPorFolha.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGRubricasPorFolha.Size = New System.Drawing.Size(523, 325)
        Me.DGRubricasPorFolha.TabIndex = 0
        Me.DGRubricasPorFolha.UseInternalPaging = False
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtRubrica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica.HeaderText = "Rubrica"
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        Me.dgtRubrica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica.Width = 75
        '
        'dgtValor190
        '
        Me.dgtValor190.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor190.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtValor190.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor190.HeaderText = " 190"
        Me.dgtValor190.Name = "dgtValor190"
        Me.dgtValor190.ReadOnly = True
        Me.dgtValor190.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor190.Width = 61
        '
        'dgtValor191
        '
        Me.dgtValor191.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor191.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtValor191.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor191.HeaderText = " 191"
        Me.dgtValor191.Name = "dgtValor191"
        Me.dgtValor191.ReadOnly = True
        Me.dgtValor191.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor191.Width = 61
        '
        'dgtValor192
        '
        Me.dgtValor192.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor192.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtValor192.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor192.HeaderText = " 192"
        Me.dgtValor192.Name = "dgtValor192"
        Me.dgtValor192.ReadOnly = True
        Me.dgtValor192.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor192.Width = 61
        '
        'dgtValor197
        '
        Me.dgtValor197.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor197.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtValor197.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor197.HeaderText = " 197"
        Me.dgtValor197.Name = "dgtValor197"
        Me.dgtValor197.ReadOnly = True
        Me.dgtValor197.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor197.Width = 61
        '
        'dgtValor198
        '
        Me.dgtValor198.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor198.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtValor198.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor198.HeaderText = " 198"
        Me.dgtValor198.Name = "dgtValor198"
        Me.dgtValor198.ReadOnly = True
        Me.dgtValor198.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor198.Width = 61
        '
        'dgtValor199
        '
        Me.dgtValor199.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.NullValue = Nothing
        Me.dgtValor199.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtValor199.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor199.HeaderText = " 199"
        Me.dgtValor199.Name = "dgtValor199"
        Me.dgtValor199.ReadOnly = True
        Me.dgtValor199.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor199.Width = 61
        '
        'dgtValor957
        '
        Me.dgtValor957.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.NullValue = Nothing
        Me.dgtValor957.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtValor957.HeaderText = " 957"
        Me.dgtValor957.Name = "dgtValor957"
        Me.dgtValor957.ReadOnly = True
        Me.dgtValor957.Width = 61
        '
        'dgtValor519
        '
        Me.dgtValor519.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.NullValue = Nothing
        Me.dgtValor519.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtValor519.HeaderText = " 519"
        Me.dgtValor519.Name = "dgtValor519"
        Me.dgtValor519.ReadOnly = True
        Me.dgtValor519.Width = 61
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtTotal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotal.Width = 65
        '
        'DGDescricaoTipoDesconto
        '
        Me.DGDescricaoTipoDesconto.AllowDrag = False
        Me.DGDescricaoTipoDesconto.AllowUserToAddRows = False
        Me.DGDescricaoTipoDesconto.AllowUserToResizeColumns = False
        Me.DGDescricaoTipoDesconto.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoTipoDesconto.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.DGDescricaoTipoDesconto.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGDescricaoTipoDesconto.BackgroundColor = System.Drawing.Color.White
        Me.DGDescricaoTipoDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGDescricaoTipoDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGDescricaoTipoDesconto.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescricaoTipoDesconto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DGDescricaoTipoDesconto.ColumnHeadersHeight = 26
        Me.DGDescricaoTipoDesconto.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.dgtValor})
        Me.DGDescricaoTipoDesconto.Location = New System.Drawing.Point(993, 30)
        Me.DGDescricaoTipoDesconto.Name = "DGDescricaoTipoDesconto"
        Me.DGDescricaoTipoDesconto.ReadOnly = True
        Me.DGDescricaoTipoDesconto.RowHeadersVisible = False
        Me.DGDescricaoTipoDesconto.RowHeadersWidth = 50
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDescricaoTipoDesconto.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.DGDescricaoTipoDesconto.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoTipoDesconto.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDescricaoTipoDesconto.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGDescricaoTipoDesconto.Size = New System.Drawing.Size(153, 325)
        Me.DGDescricaoTipoDesconto.TabIndex = 0
        Me.DGDescricaoTipoDesconto.UseInternalPaging = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Desconto"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor.Width = 80
        '
        'btApagarFolha
        '
        Me.btApagarFolha.BackColor = System.Drawing.Color.White
        Me.btApagarFolha.CustomTemplate = "BtApagar_Style"
        Me.btApagarFolha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarFolha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarFolha.Location = New System.Drawing.Point(6, 30)
        Me.btApagarFolha.Name = "btApagarFolha"
        Me.btApagarFolha.Size = New System.Drawing.Size(23, 25)
        Me.btApagarFolha.TabIndex = 2
        Me.btApagarFolha.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarFolha, "Apagar Folha selecionada")
        Me.btApagarFolha.Visible = False
        '
        'btReposicaoSetembro2014
        '
        Me.btReposicaoSetembro2014.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btReposicaoSetembro2014.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btReposicaoSetembro2014.ForeColor = System.Drawing.Color.White
        Me.btReposicaoSetembro2014.Location = New System.Drawing.Point(139, 31)
        Me.btReposicaoSetembro2014.Name = "btReposicaoSetembro2014"
        Me.btReposicaoSetembro2014.Size = New System.Drawing.Size(23, 25)
        Me.btReposicaoSetembro2014.TabIndex = 2
        Me.btReposicaoSetembro2014.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btReposicaoSetembro2014, "Reposição de Valores da Entidade Patronal (Setembro 2014)")
        Me.btReposicaoSetembro2014.Visible = False
        '
        'btNovaFolha
        '
        Me.btNovaFolha.BackColor = System.Drawing.Color.White
        Me.btNovaFolha.CustomTemplate = "BtAdicionar_Style"
        Me.btNovaFolha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovaFolha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovaFolha.Location = New System.Drawing.Point(30, 30)
        Me.btNovaFolha.Name = "btNovaFolha"
        Me.btNovaFolha.Size = New System.Drawing.Size(23, 25)
        Me.btNovaFolha.TabIndex = 1
        Me.btNovaFolha.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovaFolha, "Nova Folha de Vencimentos")
        Me.btNovaFolha.Visible = False
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.Controls.Add(Me.btNovaFolha)
        Me.Panel6.Controls.Add(Me.btReposicaoSetembro2014)
        Me.Panel6.Controls.Add(Me.btApagarFolha)
        Me.Panel6.Controls.Add(Me.btNovaRubrica)
        Me.Panel6.Controls.Add(Me.btApagarRubrica)
        Me.Panel6.Controls.Add(Me.DGDescricaoTipoDesconto)
        Me.Panel6.Controls.Add(Panel2)
        Me.Panel6.Controls.Add(Me.DGRubricasPorFolha)
        Me.Panel6.Controls.Add(Panel1)
        Me.Panel6.Controls.Add(Me.DGDescricaoFolhas)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1152, 378)
        Me.Panel6.TabIndex = 1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.MenuItemMudarFF, Me.MenuItemAjustarTotais})
        '
        'MenuItemMudarFF
        '
        Me.MenuItemMudarFF.Index = 0
        Me.MenuItemMudarFF.Text = "Mudar Fonte de Financiamento"
        '
        'MenuItemAjustarTotais
        '
        Me.MenuItemAjustarTotais.Index = 1
        Me.MenuItemAjustarTotais.Text = "Ajustar Totais"
        '
        'MenuFolhas
        '
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(1152, 378)
        Panel2.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        CType(Me.DGDescricaoFolhas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGRubricasPorFolha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGDescricaoTipoDesconto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
