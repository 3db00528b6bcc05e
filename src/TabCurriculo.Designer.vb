Partial Class TabCurriculo
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess


    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle57 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle58 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle59 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle60 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle61 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle62 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle96 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle97 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle98 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle99 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle100 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Me.lblAnexo = New Gizmox.WebGUI.Forms.Label
        Me.GBCargos = New Gizmox.WebGUI.Forms.GroupBox
        Me.btMigrarCargos = New Gizmox.WebGUI.Forms.Button
        Me.CmdAdicionarCargo = New Gizmox.WebGUI.Forms.Button
        Me.CmdRemoverCargo = New Gizmox.WebGUI.Forms.Button
        Me.Button19 = New Gizmox.WebGUI.Forms.Button
        Me.Button20 = New Gizmox.WebGUI.Forms.Button
        Me.Button21 = New Gizmox.WebGUI.Forms.Button
        Me.DGCargos = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtAnoLectivo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtCargos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataTermo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtReducao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtPK_CargosSituacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.GBAccoesFormacao = New Gizmox.WebGUI.Forms.GroupBox
        Me.CmdAdicionarAccaoFormacao = New Gizmox.WebGUI.Forms.Button
        Me.CmdRemoverAccaoFormacao = New Gizmox.WebGUI.Forms.Button
        Me.Button2 = New Gizmox.WebGUI.Forms.Button
        Me.Button3 = New Gizmox.WebGUI.Forms.Button
        Me.Button4 = New Gizmox.WebGUI.Forms.Button
        Me.DGAccoesFormacao = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtAnoLectivoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDesignacaoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtHorasAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAccFormEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtPorUtilizar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtchkArt8 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtchkArt9 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtClassificacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAnexosAccao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtPK_AccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.CmdAdicionarAvaliacao = New Gizmox.WebGUI.Forms.Button
        Me.CmdRemoverAvaliacao = New Gizmox.WebGUI.Forms.Button
        Me.Button7 = New Gizmox.WebGUI.Forms.Button
        Me.Button6 = New Gizmox.WebGUI.Forms.Button
        Me.Button8 = New Gizmox.WebGUI.Forms.Button
        Me.CmdAdicionarAula = New Gizmox.WebGUI.Forms.Button
        Me.CmdRemoverAula = New Gizmox.WebGUI.Forms.Button
        Me.Button5 = New Gizmox.WebGUI.Forms.Button
        Me.Button1 = New Gizmox.WebGUI.Forms.Button
        Me.Button9 = New Gizmox.WebGUI.Forms.Button
        Me.btApagarAnexo = New Gizmox.WebGUI.Forms.Button
        Me.btVerAnexo = New Gizmox.WebGUI.Forms.Button
        Me.DGAvaliacao = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtAnoLetAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAvalicaoQuantitativa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtIndice = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAvalMobiliza = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.GBAvaliacao = New Gizmox.WebGUI.Forms.GroupBox
        Me.DGAulas = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtDataAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtIndiceAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtCkDispensadoAula = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtMobilizaAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtObservacoesAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox
        Me.TxtDataEmissao = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.TxtDataValidade = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtDescricao = New Gizmox.WebGUI.Forms.TextBox
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog
        Label8 = New Gizmox.WebGUI.Forms.Label
        Label13 = New Gizmox.WebGUI.Forms.Label
        Label15 = New Gizmox.WebGUI.Forms.Label
        Me.GBCargos.SuspendLayout()
        Me.CmdRemoverCargo.SuspendLayout()
        Me.Button19.SuspendLayout()
        CType(Me.DGCargos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAccoesFormacao.SuspendLayout()
        Me.CmdRemoverAccaoFormacao.SuspendLayout()
        Me.Button2.SuspendLayout()
        CType(Me.DGAccoesFormacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmdRemoverAvaliacao.SuspendLayout()
        Me.Button7.SuspendLayout()
        Me.CmdRemoverAula.SuspendLayout()
        Me.Button5.SuspendLayout()
        CType(Me.DGAvaliacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAvaliacao.SuspendLayout()
        CType(Me.DGAulas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(9, 20)
        Label8.Name = "lblDescricao"
        Label8.Size = New System.Drawing.Size(75, 23)
        Label8.TabIndex = 0
        Label8.Text = "Descrição"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(281, 51)
        Label13.Name = "lblDataValidade"
        Label13.Size = New System.Drawing.Size(123, 23)
        Label13.TabIndex = 0
        Label13.Text = "Data de Validade"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(9, 50)
        Label15.Name = "lblDataEmissao"
        Label15.Size = New System.Drawing.Size(127, 23)
        Label15.TabIndex = 0
        Label15.Text = "Data de Emissão"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAnexo
        '
        Me.lblAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAnexo.Location = New System.Drawing.Point(496, 53)
        Me.lblAnexo.Name = "lblAnexo"
        Me.lblAnexo.Size = New System.Drawing.Size(90, 23)
        Me.lblAnexo.TabIndex = 0
        Me.lblAnexo.Text = "Anexo"
        Me.lblAnexo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBCargos
        '
        Me.GBCargos.Controls.Add(Me.btMigrarCargos)
        Me.GBCargos.Controls.Add(Me.CmdAdicionarCargo)
        Me.GBCargos.Controls.Add(Me.CmdRemoverCargo)
        Me.GBCargos.Controls.Add(Me.DGCargos)
        Me.GBCargos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBCargos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBCargos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBCargos.Location = New System.Drawing.Point(6, 276)
        Me.GBCargos.Name = "GBCargos"
        Me.GBCargos.Size = New System.Drawing.Size(645, 147)
        Me.GBCargos.TabIndex = 3
        Me.GBCargos.TabStop = False
        Me.GBCargos.Text = "Cargos"
        '
        'btMigrarCargos
        '
        Me.btMigrarCargos.BackColor = System.Drawing.Color.White
        Me.btMigrarCargos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMigrarCargos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btMigrarCargos.Location = New System.Drawing.Point(119, 21)
        Me.btMigrarCargos.Name = "btMigrarCargos"
        Me.btMigrarCargos.Size = New System.Drawing.Size(23, 25)
        Me.btMigrarCargos.TabIndex = 2
        Me.btMigrarCargos.Text = "M"
        Me.ToolTip1.SetToolTip(Me.btMigrarCargos, "Migrar cargos do ano letivo anterior")
        '
        'CmdAdicionarCargo
        '
        Me.CmdAdicionarCargo.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarCargo.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarCargo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarCargo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdAdicionarCargo.Location = New System.Drawing.Point(65, 21)
        Me.CmdAdicionarCargo.Name = "CmdAdicionarCargo"
        Me.CmdAdicionarCargo.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarCargo.TabIndex = 2
        Me.CmdAdicionarCargo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarCargo, "Novo Cargo")
        '
        'CmdRemoverCargo
        '
        Me.CmdRemoverCargo.BackColor = System.Drawing.Color.White
        Me.CmdRemoverCargo.Controls.Add(Me.Button19)
        Me.CmdRemoverCargo.Controls.Add(Me.Button21)
        Me.CmdRemoverCargo.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverCargo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverCargo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdRemoverCargo.Location = New System.Drawing.Point(87, 21)
        Me.CmdRemoverCargo.Name = "CmdRemoverCargo"
        Me.CmdRemoverCargo.Size = New System.Drawing.Size(23, 25)
        Me.CmdRemoverCargo.TabIndex = 1
        Me.CmdRemoverCargo.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverCargo, "Apagar Cargo")
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.White
        Me.Button19.Controls.Add(Me.Button20)
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button19.Location = New System.Drawing.Point(-23, 0)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(23, 25)
        Me.Button19.TabIndex = 1
        Me.Button19.Text = "+"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.White
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button20.Location = New System.Drawing.Point(-23, 0)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(23, 25)
        Me.Button20.TabIndex = 1
        Me.Button20.Text = "+"
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.White
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button21.Location = New System.Drawing.Point(-23, 0)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(23, 25)
        Me.Button21.TabIndex = 1
        Me.Button21.Text = "+"
        '
        'DGCargos
        '
        Me.DGCargos.AllowDrag = False
        Me.DGCargos.AllowUserToAddRows = False
        Me.DGCargos.AllowUserToDeleteRows = False
        Me.DGCargos.AllowUserToResizeColumns = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGCargos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGCargos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGCargos.BackgroundColor = System.Drawing.Color.White
        Me.DGCargos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGCargos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGCargos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGCargos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGCargos.ColumnHeadersHeight = 26
        Me.DGCargos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLectivo, Me.dgtCargos, Me.dgtDataInicio, Me.dgtDataTermo, Me.dgtHoras, Me.dgtReducao, Me.txtPK_CargosSituacao})
        Me.DGCargos.ItemsPerPage = 30
        Me.DGCargos.Location = New System.Drawing.Point(6, 20)
        Me.DGCargos.Name = "DGCargos"
        Me.DGCargos.ReadOnly = True
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGCargos.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGCargos.RowHeadersVisible = False
        Me.DGCargos.RowHeadersWidth = 50
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGCargos.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGCargos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGCargos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGCargos.Size = New System.Drawing.Size(630, 121)
        Me.DGCargos.TabIndex = 0
        Me.DGCargos.UseInternalPaging = False
        '
        'dgtAnoLectivo
        '
        Me.dgtAnoLectivo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtAnoLectivo.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtAnoLectivo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoLectivo.HeaderText = "A. Letivo"
        Me.dgtAnoLectivo.Name = "dgtAnoLectivo"
        Me.dgtAnoLectivo.ReadOnly = True
        Me.dgtAnoLectivo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoLectivo.Width = 55
        '
        'dgtCargos
        '
        Me.dgtCargos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtCargos.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtCargos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargos.HeaderText = "Cargos"
        Me.dgtCargos.MinimumWidth = 220
        Me.dgtCargos.Name = "dgtCargos"
        Me.dgtCargos.ReadOnly = True
        Me.dgtCargos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargos.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtCargos.Width = 297
        '
        'dgtDataInicio
        '
        Me.dgtDataInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataInicio.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDataInicio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataInicio.HeaderText = "Início"
        Me.dgtDataInicio.MinimumWidth = 70
        Me.dgtDataInicio.Name = "dgtDataInicio"
        Me.dgtDataInicio.ReadOnly = True
        Me.dgtDataInicio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataInicio.Width = 72
        '
        'dgtDataTermo
        '
        Me.dgtDataTermo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataTermo.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtDataTermo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataTermo.HeaderText = "Termo"
        Me.dgtDataTermo.MinimumWidth = 70
        Me.dgtDataTermo.Name = "dgtDataTermo"
        Me.dgtDataTermo.ReadOnly = True
        Me.dgtDataTermo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataTermo.Width = 72
        '
        'dgtHoras
        '
        Me.dgtHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHoras.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtHoras.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHoras.HeaderText = "Horas"
        Me.dgtHoras.MinimumWidth = 40
        Me.dgtHoras.Name = "dgtHoras"
        Me.dgtHoras.ReadOnly = True
        Me.dgtHoras.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHoras.Width = 46
        '
        'dgtReducao
        '
        Me.dgtReducao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtReducao.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtReducao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtReducao.HeaderText = "Red. CL"
        Me.dgtReducao.MinimumWidth = 100
        Me.dgtReducao.Name = "dgtReducao"
        Me.dgtReducao.ReadOnly = True
        Me.dgtReducao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'txtPK_CargosSituacao
        '
        Me.txtPK_CargosSituacao.DefaultCellStyle = DataGridViewCellStyle32
        Me.txtPK_CargosSituacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.txtPK_CargosSituacao.Name = "txtPK_CargosSituacao"
        Me.txtPK_CargosSituacao.ReadOnly = True
        Me.txtPK_CargosSituacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.txtPK_CargosSituacao.Visible = False
        Me.txtPK_CargosSituacao.Width = 14
        '
        'GBAccoesFormacao
        '
        Me.GBAccoesFormacao.Controls.Add(Me.CmdAdicionarAccaoFormacao)
        Me.GBAccoesFormacao.Controls.Add(Me.CmdRemoverAccaoFormacao)
        Me.GBAccoesFormacao.Controls.Add(Me.DGAccoesFormacao)
        Me.GBAccoesFormacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBAccoesFormacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBAccoesFormacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBAccoesFormacao.Location = New System.Drawing.Point(6, 2)
        Me.GBAccoesFormacao.Name = "GBAccoesFormacao"
        Me.GBAccoesFormacao.Size = New System.Drawing.Size(645, 189)
        Me.GBAccoesFormacao.TabIndex = 4
        Me.GBAccoesFormacao.TabStop = False
        Me.GBAccoesFormacao.Text = "Ações de Formação"
        '
        'CmdAdicionarAccaoFormacao
        '
        Me.CmdAdicionarAccaoFormacao.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarAccaoFormacao.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarAccaoFormacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarAccaoFormacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdAdicionarAccaoFormacao.Location = New System.Drawing.Point(65, 22)
        Me.CmdAdicionarAccaoFormacao.Name = "CmdAdicionarAccaoFormacao"
        Me.CmdAdicionarAccaoFormacao.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarAccaoFormacao.TabIndex = 2
        Me.CmdAdicionarAccaoFormacao.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarAccaoFormacao, "Nova Ação de Formação")
        '
        'CmdRemoverAccaoFormacao
        '
        Me.CmdRemoverAccaoFormacao.BackColor = System.Drawing.Color.White
        Me.CmdRemoverAccaoFormacao.Controls.Add(Me.Button2)
        Me.CmdRemoverAccaoFormacao.Controls.Add(Me.Button4)
        Me.CmdRemoverAccaoFormacao.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverAccaoFormacao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverAccaoFormacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdRemoverAccaoFormacao.Location = New System.Drawing.Point(87, 22)
        Me.CmdRemoverAccaoFormacao.Name = "CmdRemoverAccaoFormacao"
        Me.CmdRemoverAccaoFormacao.Size = New System.Drawing.Size(23, 25)
        Me.CmdRemoverAccaoFormacao.TabIndex = 1
        Me.CmdRemoverAccaoFormacao.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverAccaoFormacao, "Apagar Ação de Formação")
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Controls.Add(Me.Button3)
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(-23, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "+"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(-23, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 25)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "+"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(-23, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 25)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "+"
        '
        'DGAccoesFormacao
        '
        Me.DGAccoesFormacao.AllowDrag = False
        Me.DGAccoesFormacao.AllowUserToAddRows = False
        Me.DGAccoesFormacao.AllowUserToDeleteRows = False
        Me.DGAccoesFormacao.AllowUserToResizeColumns = False
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccoesFormacao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.DGAccoesFormacao.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAccoesFormacao.BackgroundColor = System.Drawing.Color.White
        Me.DGAccoesFormacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAccoesFormacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGAccoesFormacao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccoesFormacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.DGAccoesFormacao.ColumnHeadersHeight = 26
        Me.DGAccoesFormacao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLectivoAccaoFormacao, Me.dgtDesignacaoAccaoFormacao, Me.dgtHorasAccaoFormacao, Me.dgtAccFormEscalao, Me.dgtPorUtilizar, Me.dgtchkArt8, Me.dgtchkArt9, Me.dgtClassificacao, Me.dgtAnexosAccao, Me.txtPK_AccaoFormacao})
        Me.DGAccoesFormacao.ItemsPerPage = 30
        Me.DGAccoesFormacao.Location = New System.Drawing.Point(6, 22)
        Me.DGAccoesFormacao.Name = "DGAccoesFormacao"
        Me.DGAccoesFormacao.ReadOnly = True
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccoesFormacao.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DGAccoesFormacao.RowHeadersVisible = False
        Me.DGAccoesFormacao.RowHeadersWidth = 50
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAccoesFormacao.RowsDefaultCellStyle = DataGridViewCellStyle36
        Me.DGAccoesFormacao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccoesFormacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAccoesFormacao.Size = New System.Drawing.Size(630, 159)
        Me.DGAccoesFormacao.TabIndex = 0
        Me.DGAccoesFormacao.UseInternalPaging = False
        '
        'dgtAnoLectivoAccaoFormacao
        '
        Me.dgtAnoLectivoAccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtAnoLectivoAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle37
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
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDesignacaoAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle38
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
        DataGridViewCellStyle39.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasAccaoFormacao.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgtHorasAccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorasAccaoFormacao.HeaderText = "Horas"
        Me.dgtHorasAccaoFormacao.Name = "dgtHorasAccaoFormacao"
        Me.dgtHorasAccaoFormacao.ReadOnly = True
        Me.dgtHorasAccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHorasAccaoFormacao.Width = 50
        '
        'dgtAccFormEscalao
        '
        Me.dgtAccFormEscalao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAccFormEscalao.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgtAccFormEscalao.HeaderText = "Escalão"
        Me.dgtAccFormEscalao.Name = "dgtAccFormEscalao"
        Me.dgtAccFormEscalao.ReadOnly = True
        Me.dgtAccFormEscalao.Width = 55
        '
        'dgtPorUtilizar
        '
        Me.dgtPorUtilizar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtPorUtilizar.DefaultCellStyle = DataGridViewCellStyle41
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
        DataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.NullValue = False
        Me.dgtchkArt8.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgtchkArt8.HeaderText = "Art. 8"
        Me.dgtchkArt8.Name = "dgtchkArt8"
        Me.dgtchkArt8.ReadOnly = True
        Me.dgtchkArt8.Width = 45
        '
        'dgtchkArt9
        '
        Me.dgtchkArt9.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle43.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.NullValue = False
        Me.dgtchkArt9.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgtchkArt9.HeaderText = "Art. 9"
        Me.dgtchkArt9.Name = "dgtchkArt9"
        Me.dgtchkArt9.ReadOnly = True
        Me.dgtchkArt9.Width = 45
        '
        'dgtClassificacao
        '
        Me.dgtClassificacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle44.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtClassificacao.DefaultCellStyle = DataGridViewCellStyle44
        Me.dgtClassificacao.HeaderText = "Classificação"
        Me.dgtClassificacao.Name = "dgtClassificacao"
        Me.dgtClassificacao.ReadOnly = True
        Me.dgtClassificacao.Width = 82
        '
        'dgtAnexosAccao
        '
        Me.dgtAnexosAccao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle45.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle45.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnexosAccao.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgtAnexosAccao.HeaderText = "A"
        Me.dgtAnexosAccao.Name = "dgtAnexosAccao"
        Me.dgtAnexosAccao.ReadOnly = True
        Me.dgtAnexosAccao.ToolTipText = "Anexos"
        Me.dgtAnexosAccao.Width = 25
        '
        'txtPK_AccaoFormacao
        '
        Me.txtPK_AccaoFormacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.txtPK_AccaoFormacao.DefaultCellStyle = DataGridViewCellStyle46
        Me.txtPK_AccaoFormacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.txtPK_AccaoFormacao.Name = "txtPK_AccaoFormacao"
        Me.txtPK_AccaoFormacao.ReadOnly = True
        Me.txtPK_AccaoFormacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.txtPK_AccaoFormacao.Visible = False
        Me.txtPK_AccaoFormacao.Width = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ACÇÕES DE FORMAÇÃO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdAdicionarAvaliacao
        '
        Me.CmdAdicionarAvaliacao.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarAvaliacao.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarAvaliacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarAvaliacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdAdicionarAvaliacao.Location = New System.Drawing.Point(65, 21)
        Me.CmdAdicionarAvaliacao.Name = "CmdAdicionarAvaliacao"
        Me.CmdAdicionarAvaliacao.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarAvaliacao.TabIndex = 2
        Me.CmdAdicionarAvaliacao.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarAvaliacao, "Novo registo")
        '
        'CmdRemoverAvaliacao
        '
        Me.CmdRemoverAvaliacao.BackColor = System.Drawing.Color.White
        Me.CmdRemoverAvaliacao.Controls.Add(Me.Button7)
        Me.CmdRemoverAvaliacao.Controls.Add(Me.Button8)
        Me.CmdRemoverAvaliacao.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverAvaliacao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverAvaliacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdRemoverAvaliacao.Location = New System.Drawing.Point(87, 21)
        Me.CmdRemoverAvaliacao.Name = "CmdRemoverAvaliacao"
        Me.CmdRemoverAvaliacao.Size = New System.Drawing.Size(23, 25)
        Me.CmdRemoverAvaliacao.TabIndex = 1
        Me.CmdRemoverAvaliacao.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverAvaliacao, "Apagar registo")
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.Controls.Add(Me.Button6)
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button7.Location = New System.Drawing.Point(-23, 0)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 25)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "+"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(-23, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 25)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "+"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button8.Location = New System.Drawing.Point(-23, 0)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(23, 25)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "+"
        '
        'CmdAdicionarAula
        '
        Me.CmdAdicionarAula.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarAula.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarAula.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarAula.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdAdicionarAula.Location = New System.Drawing.Point(64, 149)
        Me.CmdAdicionarAula.Name = "CmdAdicionarAula"
        Me.CmdAdicionarAula.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarAula.TabIndex = 2
        Me.CmdAdicionarAula.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarAula, "Novo registo")
        '
        'CmdRemoverAula
        '
        Me.CmdRemoverAula.BackColor = System.Drawing.Color.White
        Me.CmdRemoverAula.Controls.Add(Me.Button5)
        Me.CmdRemoverAula.Controls.Add(Me.Button9)
        Me.CmdRemoverAula.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverAula.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverAula.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdRemoverAula.Location = New System.Drawing.Point(87, 149)
        Me.CmdRemoverAula.Name = "CmdRemoverAula"
        Me.CmdRemoverAula.Size = New System.Drawing.Size(23, 25)
        Me.CmdRemoverAula.TabIndex = 1
        Me.CmdRemoverAula.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverAula, "Apagar registo")
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.Controls.Add(Me.Button1)
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button5.Location = New System.Drawing.Point(-23, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 25)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "+"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(-23, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "+"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button9.Location = New System.Drawing.Point(-23, 0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(23, 25)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "+"
        '
        'btApagarAnexo
        '
        Me.btApagarAnexo.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo.Location = New System.Drawing.Point(615, 52)
        Me.btApagarAnexo.Name = "btApagarAnexo"
        Me.btApagarAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo.TabIndex = 0
        Me.btApagarAnexo.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo, "Apagar Anexo")
        '
        'btVerAnexo
        '
        Me.btVerAnexo.BackColor = System.Drawing.Color.White
        Me.btVerAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVerAnexo.Location = New System.Drawing.Point(591, 52)
        Me.btVerAnexo.Name = "btVerAnexo"
        Me.btVerAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btVerAnexo.TabIndex = 0
        Me.btVerAnexo.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btVerAnexo, "Ver/Inserir anexo (Dados Pessoais)")
        '
        'DGAvaliacao
        '
        Me.DGAvaliacao.AllowDrag = False
        Me.DGAvaliacao.AllowUserToAddRows = False
        Me.DGAvaliacao.AllowUserToDeleteRows = False
        Me.DGAvaliacao.AllowUserToResizeColumns = False
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle47.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAvaliacao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        Me.DGAvaliacao.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAvaliacao.BackgroundColor = System.Drawing.Color.White
        Me.DGAvaliacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAvaliacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGAvaliacao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle48.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle48.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAvaliacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.DGAvaliacao.ColumnHeadersHeight = 26
        Me.DGAvaliacao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAnoLetAvaliacao, Me.dgtAvaliacao, Me.dgtAvalicaoQuantitativa, Me.dgtDataAvaliacao, Me.dgtIndice, Me.dgtAvalMobiliza, Me.DataGridViewTextBoxColumn7})
        Me.DGAvaliacao.ItemsPerPage = 30
        Me.DGAvaliacao.Location = New System.Drawing.Point(6, 20)
        Me.DGAvaliacao.Name = "DGAvaliacao"
        Me.DGAvaliacao.ReadOnly = True
        DataGridViewCellStyle49.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAvaliacao.RowHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.DGAvaliacao.RowHeadersVisible = False
        Me.DGAvaliacao.RowHeadersWidth = 50
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle50.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAvaliacao.RowsDefaultCellStyle = DataGridViewCellStyle50
        Me.DGAvaliacao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAvaliacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAvaliacao.Size = New System.Drawing.Size(630, 121)
        Me.DGAvaliacao.TabIndex = 0
        Me.DGAvaliacao.UseInternalPaging = False
        '
        'dgtAnoLetAvaliacao
        '
        Me.dgtAnoLetAvaliacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle51.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle51.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtAnoLetAvaliacao.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgtAnoLetAvaliacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAnoLetAvaliacao.HeaderText = "A. Letivo"
        Me.dgtAnoLetAvaliacao.Name = "dgtAnoLetAvaliacao"
        Me.dgtAnoLetAvaliacao.ReadOnly = True
        Me.dgtAnoLetAvaliacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAnoLetAvaliacao.Width = 55
        '
        'dgtAvaliacao
        '
        Me.dgtAvaliacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle52.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle52.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtAvaliacao.DefaultCellStyle = DataGridViewCellStyle52
        Me.dgtAvaliacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAvaliacao.HeaderText = "Avaliação"
        Me.dgtAvaliacao.MinimumWidth = 210
        Me.dgtAvaliacao.Name = "dgtAvaliacao"
        Me.dgtAvaliacao.ReadOnly = True
        Me.dgtAvaliacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAvaliacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'dgtAvalicaoQuantitativa
        '
        Me.dgtAvalicaoQuantitativa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle53.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAvalicaoQuantitativa.DefaultCellStyle = DataGridViewCellStyle53
        Me.dgtAvalicaoQuantitativa.HeaderText = "Quantitativa"
        Me.dgtAvalicaoQuantitativa.Name = "dgtAvalicaoQuantitativa"
        Me.dgtAvalicaoQuantitativa.ReadOnly = True
        Me.dgtAvalicaoQuantitativa.Width = 80
        '
        'dgtDataAvaliacao
        '
        Me.dgtDataAvaliacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle54.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataAvaliacao.DefaultCellStyle = DataGridViewCellStyle54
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
        DataGridViewCellStyle55.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndice.DefaultCellStyle = DataGridViewCellStyle55
        Me.dgtIndice.HeaderText = "Índice"
        Me.dgtIndice.Name = "dgtIndice"
        Me.dgtIndice.ReadOnly = True
        Me.dgtIndice.Width = 45
        '
        'dgtAvalMobiliza
        '
        Me.dgtAvalMobiliza.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle56.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAvalMobiliza.DefaultCellStyle = DataGridViewCellStyle56
        Me.dgtAvalMobiliza.HeaderText = "Mobiliza"
        Me.dgtAvalMobiliza.Name = "dgtAvalMobiliza"
        Me.dgtAvalMobiliza.ReadOnly = True
        Me.dgtAvalMobiliza.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 15
        '
        'GBAvaliacao
        '
        Me.GBAvaliacao.Controls.Add(Me.CmdAdicionarAula)
        Me.GBAvaliacao.Controls.Add(Me.CmdRemoverAula)
        Me.GBAvaliacao.Controls.Add(Me.DGAulas)
        Me.GBAvaliacao.Controls.Add(Me.CmdAdicionarAvaliacao)
        Me.GBAvaliacao.Controls.Add(Me.CmdRemoverAvaliacao)
        Me.GBAvaliacao.Controls.Add(Me.DGAvaliacao)
        Me.GBAvaliacao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBAvaliacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBAvaliacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBAvaliacao.Location = New System.Drawing.Point(7, 432)
        Me.GBAvaliacao.Name = "GBAvaliacao"
        Me.GBAvaliacao.Size = New System.Drawing.Size(645, 273)
        Me.GBAvaliacao.TabIndex = 3
        Me.GBAvaliacao.TabStop = False
        Me.GBAvaliacao.Text = " Avaliação de Desempenho / Aulas Observadas "
        Me.GBAvaliacao.Visible = False
        '
        'DGAulas
        '
        Me.DGAulas.AllowDrag = False
        Me.DGAulas.AllowUserToAddRows = False
        Me.DGAulas.AllowUserToDeleteRows = False
        Me.DGAulas.AllowUserToResizeColumns = False
        DataGridViewCellStyle58.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle58.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAulas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle58
        Me.DGAulas.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAulas.BackgroundColor = System.Drawing.Color.White
        Me.DGAulas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAulas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGAulas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle59.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle59.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAulas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle59
        Me.DGAulas.ColumnHeadersHeight = 26
        Me.DGAulas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataAula, Me.dgtIndiceAula, Me.dgtCkDispensadoAula, Me.dgtMobilizaAula, Me.dgtObservacoesAula, Me.DataGridViewTextBoxColumn1})
        Me.DGAulas.ItemsPerPage = 30
        Me.DGAulas.Location = New System.Drawing.Point(6, 149)
        Me.DGAulas.Name = "DGAulas"
        Me.DGAulas.ReadOnly = True
        DataGridViewCellStyle60.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle60.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAulas.RowHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.DGAulas.RowHeadersVisible = False
        Me.DGAulas.RowHeadersWidth = 50
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle61.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle61.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAulas.RowsDefaultCellStyle = DataGridViewCellStyle61
        Me.DGAulas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAulas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAulas.Size = New System.Drawing.Size(630, 121)
        Me.DGAulas.TabIndex = 0
        Me.DGAulas.UseInternalPaging = False
        '
        'dgtDataAula
        '
        Me.dgtDataAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle62.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataAula.DefaultCellStyle = DataGridViewCellStyle62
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
        DataGridViewCellStyle96.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle96.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndiceAula.DefaultCellStyle = DataGridViewCellStyle96
        Me.dgtIndiceAula.HeaderText = "       Índice"
        Me.dgtIndiceAula.Name = "dgtIndiceAula"
        Me.dgtIndiceAula.ReadOnly = True
        Me.dgtIndiceAula.Width = 101
        '
        'dgtCkDispensadoAula
        '
        Me.dgtCkDispensadoAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle97.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle97.NullValue = False
        Me.dgtCkDispensadoAula.DefaultCellStyle = DataGridViewCellStyle97
        Me.dgtCkDispensadoAula.HeaderText = "Dispensado  "
        Me.dgtCkDispensadoAula.Name = "dgtCkDispensadoAula"
        Me.dgtCkDispensadoAula.ReadOnly = True
        Me.dgtCkDispensadoAula.Width = 90
        '
        'dgtMobilizaAula
        '
        Me.dgtMobilizaAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle98.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle98.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle98.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle98.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtMobilizaAula.DefaultCellStyle = DataGridViewCellStyle98
        Me.dgtMobilizaAula.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMobilizaAula.HeaderText = "Mobiliza"
        Me.dgtMobilizaAula.Name = "dgtMobilizaAula"
        Me.dgtMobilizaAula.ReadOnly = True
        Me.dgtMobilizaAula.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMobilizaAula.Width = 70
        '
        'dgtObservacoesAula
        '
        Me.dgtObservacoesAula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle99.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle99.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle99.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.dgtObservacoesAula.DefaultCellStyle = DataGridViewCellStyle99
        Me.dgtObservacoesAula.HeaderText = "Observações"
        Me.dgtObservacoesAula.Name = "dgtObservacoesAula"
        Me.dgtObservacoesAula.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle100
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 15
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GBAccoesFormacao)
        Me.Panel1.Controls.Add(Me.GBAvaliacao)
        Me.Panel1.Controls.Add(Me.GBCargos)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(678, 314)
        Me.Panel1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAnexo)
        Me.GroupBox1.Controls.Add(Me.btVerAnexo)
        Me.GroupBox1.Controls.Add(Me.btApagarAnexo)
        Me.GroupBox1.Controls.Add(Label15)
        Me.GroupBox1.Controls.Add(Label13)
        Me.GroupBox1.Controls.Add(Me.TxtDataEmissao)
        Me.GroupBox1.Controls.Add(Me.TxtDataValidade)
        Me.GroupBox1.Controls.Add(Label8)
        Me.GroupBox1.Controls.Add(Me.txtDescricao)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 195)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(645, 79)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registo Criminal"
        '
        'TxtDataEmissao
        '
        Me.TxtDataEmissao.AllowDrag = False
        Me.TxtDataEmissao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtDataEmissao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.TxtDataEmissao.CustomStyle = "Masked"
        Me.TxtDataEmissao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtDataEmissao.Location = New System.Drawing.Point(138, 53)
        Me.TxtDataEmissao.Mask = "##-##-#### ##:##:##"
        Me.TxtDataEmissao.Name = "TxtDataEmissao"
        Me.TxtDataEmissao.Size = New System.Drawing.Size(129, 20)
        Me.TxtDataEmissao.TabIndex = 9
        Me.TxtDataEmissao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtDataValidade
        '
        Me.TxtDataValidade.AllowDrag = False
        Me.TxtDataValidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtDataValidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.TxtDataValidade.CustomStyle = "Masked"
        Me.TxtDataValidade.ForeColor = System.Drawing.Color.DimGray
        Me.TxtDataValidade.Location = New System.Drawing.Point(413, 54)
        Me.TxtDataValidade.Mask = "##-##-####"
        Me.TxtDataValidade.Name = "TxtDataValidade"
        Me.TxtDataValidade.Size = New System.Drawing.Size(68, 20)
        Me.TxtDataValidade.TabIndex = 9
        Me.TxtDataValidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDescricao
        '
        Me.txtDescricao.AllowDrag = False
        Me.txtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtDescricao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricao.Location = New System.Drawing.Point(88, 23)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(546, 20)
        Me.txtDescricao.TabIndex = 5
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.MaxFileSize = 5000
        Me.OpenFileDialog1.Theme = ""
        '
        'TabCurriculo
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(678, 314)
        Me.GBCargos.ResumeLayout(False)
        Me.CmdRemoverCargo.ResumeLayout(False)
        Me.Button19.ResumeLayout(False)
        CType(Me.DGCargos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAccoesFormacao.ResumeLayout(False)
        Me.CmdRemoverAccaoFormacao.ResumeLayout(False)
        Me.Button2.ResumeLayout(False)
        CType(Me.DGAccoesFormacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmdRemoverAvaliacao.ResumeLayout(False)
        Me.Button7.ResumeLayout(False)
        Me.CmdRemoverAula.ResumeLayout(False)
        Me.Button5.ResumeLayout(False)
        CType(Me.DGAvaliacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAvaliacao.ResumeLayout(False)
        CType(Me.DGAulas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
