Partial Class MenuEmails
    Inherits InovarMais.Core.Web.UserControlBase

    'NOTA: o Designer requer o seguinte procedimento
    'Pode ser modificado usando o Designer.  
    'Não o modifique usando o editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim TableLayoutPanel2 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle61 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle57 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle58 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle59 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle60 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewTextBoxColumn9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.DGMapas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCodigo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeMapa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscolherMapa = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.TABEnviarEmail = New Gizmox.WebGUI.Forms.TabControl()
        Me.tbEmailNormal = New Gizmox.WebGUI.Forms.TabPage()
        Me.btEnviarEmailNormal = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoAnexoEmailNormal = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarAnexoEmailNormal = New Gizmox.WebGUI.Forms.Button()
        Me.DGEmailNormalAnexos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtEmailNormalAnexo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtEmailNormalTexto = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEmailNormalAssunto = New Gizmox.WebGUI.Forms.TextBox()
        Me.tbEmailMapas = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btEnviarEmailMapas = New Gizmox.WebGUI.Forms.Button()
        Me.txtAssuntoEmailMapas = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTextoEmailMapas = New Gizmox.WebGUI.Forms.TextBox()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtEmailParaVencimentos = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAnoLetivo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.tbEmailsEnviados = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel7 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGEmailsEnviados = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDataEnvio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemetente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAssunto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEmailEnviado = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtErro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.tbEmailsEnviadosInovar = New Gizmox.WebGUI.Forms.TabPage()
        Me.DGEmailsLog = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEmailLog_Tipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEmailLog_Log = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEmail = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEnviar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Me.chkSoVencimentos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTodosDaPagina = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkInativo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.chkPND = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TxtNumeroProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn9 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel3.SuspendLayout()
        CType(Me.DGMapas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TABEnviarEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TABEnviarEmail.SuspendLayout()
        Me.tbEmailNormal.SuspendLayout()
        GroupBox1.SuspendLayout()
        CType(Me.DGEmailNormalAnexos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbEmailMapas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tbEmailsEnviados.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.DGEmailsEnviados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbEmailsEnviadosInovar.SuspendLayout()
        CType(Me.DGEmailsLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(9, 11)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(56, 23)
        Label3.TabIndex = 0
        Label3.Text = "Assunto"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(9, 5)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(56, 23)
        Label4.TabIndex = 0
        Label4.Text = "Assunto"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 19
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn3.HeaderText = " "
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn3.Width = 19
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel3.Controls.Add(Me.DGMapas)
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(0, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(441, 126)
        Panel3.TabIndex = 2
        '
        'DGMapas
        '
        Me.DGMapas.AllowDrag = False
        Me.DGMapas.AllowUserToAddRows = False
        Me.DGMapas.AllowUserToDeleteRows = False
        Me.DGMapas.AllowUserToOrderColumns = True
        Me.DGMapas.AllowUserToResizeColumns = False
        Me.DGMapas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMapas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMapas.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGMapas.BackgroundColor = System.Drawing.Color.White
        Me.DGMapas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.DGMapas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGMapas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMapas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGMapas.ColumnHeadersHeight = 26
        Me.DGMapas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCodigo, Me.dgtNomeMapa, Me.dgtEscolherMapa, DataGridViewTextBoxColumn3})
        Me.DGMapas.DisableNavigation = True
        Me.DGMapas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGMapas.ItemsPerPage = 30
        Me.DGMapas.Location = New System.Drawing.Point(0, 0)
        Me.DGMapas.Name = "DGMapas"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMapas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGMapas.RowHeadersVisible = False
        Me.DGMapas.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGMapas.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGMapas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMapas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGMapas.Size = New System.Drawing.Size(441, 126)
        Me.DGMapas.TabIndex = 0
        Me.DGMapas.UseInternalPaging = False
        '
        'dgtCodigo
        '
        Me.dgtCodigo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtCodigo.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtCodigo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodigo.HeaderText = "Código"
        Me.dgtCodigo.Name = "dgtCodigo"
        Me.dgtCodigo.ReadOnly = True
        Me.dgtCodigo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCodigo.Width = 60
        '
        'dgtNomeMapa
        '
        Me.dgtNomeMapa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNomeMapa.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNomeMapa.HeaderText = "Relatório"
        Me.dgtNomeMapa.Name = "dgtNomeMapa"
        Me.dgtNomeMapa.ReadOnly = True
        Me.dgtNomeMapa.Width = 340
        '
        'dgtEscolherMapa
        '
        Me.dgtEscolherMapa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtEscolherMapa.HeaderText = " "
        Me.dgtEscolherMapa.Name = "dgtEscolherMapa"
        Me.dgtEscolherMapa.Width = 20
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.ColumnCount = 3
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 537.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 9.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.Controls.Add(Me.TABEnviarEmail, 2, 0)
        TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 1)
        TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 0)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 4
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 6.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(1000, 401)
        TableLayoutPanel1.TabIndex = 0
        '
        'TABEnviarEmail
        '
        Me.TABEnviarEmail.Controls.Add(Me.tbEmailNormal)
        Me.TABEnviarEmail.Controls.Add(Me.tbEmailMapas)
        Me.TABEnviarEmail.Controls.Add(Me.tbEmailsEnviados)
        Me.TABEnviarEmail.Controls.Add(Me.tbEmailsEnviadosInovar)
        Me.TABEnviarEmail.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TABEnviarEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TABEnviarEmail.ForeColor = System.Drawing.Color.Blue
        Me.TABEnviarEmail.Location = New System.Drawing.Point(546, 3)
        Me.TABEnviarEmail.Margin = New Gizmox.WebGUI.Forms.Padding(0, 3, 5, 0)
        Me.TABEnviarEmail.Name = "TABEnviarEmail"
        TableLayoutPanel1.SetRowSpan(Me.TABEnviarEmail, 2)
        Me.TABEnviarEmail.SelectedIndex = 0
        Me.TABEnviarEmail.Size = New System.Drawing.Size(449, 367)
        Me.TABEnviarEmail.TabIndex = 0
        '
        'tbEmailNormal
        '
        Me.tbEmailNormal.BackColor = System.Drawing.Color.White
        Me.tbEmailNormal.Controls.Add(GroupBox1)
        Me.tbEmailNormal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tbEmailNormal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmailNormal.ForeColor = System.Drawing.Color.DimGray
        Me.tbEmailNormal.Location = New System.Drawing.Point(4, 22)
        Me.tbEmailNormal.Name = "tbEmailNormal"
        Me.tbEmailNormal.Size = New System.Drawing.Size(441, 341)
        Me.tbEmailNormal.TabIndex = 0
        Me.tbEmailNormal.Text = "Enviar Email Normal"
        '
        'GroupBox1
        '
        GroupBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        GroupBox1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        GroupBox1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        GroupBox1.Controls.Add(Me.btEnviarEmailNormal)
        GroupBox1.Controls.Add(Me.btNovoAnexoEmailNormal)
        GroupBox1.Controls.Add(Me.btApagarAnexoEmailNormal)
        GroupBox1.Controls.Add(Me.DGEmailNormalAnexos)
        GroupBox1.Controls.Add(Me.txtEmailNormalTexto)
        GroupBox1.Controls.Add(Label3)
        GroupBox1.Controls.Add(Me.txtEmailNormalAssunto)
        GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.Blue
        GroupBox1.Location = New System.Drawing.Point(0, 0)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(441, 341)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        '
        'btEnviarEmailNormal
        '
        Me.btEnviarEmailNormal.BackColor = System.Drawing.Color.White
        Me.btEnviarEmailNormal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEnviarEmailNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btEnviarEmailNormal.Location = New System.Drawing.Point(411, 304)
        Me.btEnviarEmailNormal.Name = "btEnviarEmailNormal"
        Me.btEnviarEmailNormal.Size = New System.Drawing.Size(23, 25)
        Me.btEnviarEmailNormal.TabIndex = 2
        Me.btEnviarEmailNormal.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btEnviarEmailNormal, "Enviar Email")
        '
        'btNovoAnexoEmailNormal
        '
        Me.btNovoAnexoEmailNormal.BackColor = System.Drawing.Color.White
        Me.btNovoAnexoEmailNormal.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoAnexoEmailNormal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoAnexoEmailNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoAnexoEmailNormal.Location = New System.Drawing.Point(361, 219)
        Me.btNovoAnexoEmailNormal.Name = "btNovoAnexoEmailNormal"
        Me.btNovoAnexoEmailNormal.Size = New System.Drawing.Size(23, 25)
        Me.btNovoAnexoEmailNormal.TabIndex = 2
        Me.btNovoAnexoEmailNormal.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoAnexoEmailNormal, "Inserir Anexo")
        '
        'btApagarAnexoEmailNormal
        '
        Me.btApagarAnexoEmailNormal.BackColor = System.Drawing.Color.White
        Me.btApagarAnexoEmailNormal.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexoEmailNormal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexoEmailNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexoEmailNormal.Location = New System.Drawing.Point(383, 219)
        Me.btApagarAnexoEmailNormal.Name = "btApagarAnexoEmailNormal"
        Me.btApagarAnexoEmailNormal.Size = New System.Drawing.Size(23, 25)
        Me.btApagarAnexoEmailNormal.TabIndex = 2
        Me.btApagarAnexoEmailNormal.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexoEmailNormal, "Apagar Anexo")
        '
        'DGEmailNormalAnexos
        '
        Me.DGEmailNormalAnexos.AllowDrag = False
        Me.DGEmailNormalAnexos.AllowUserToAddRows = False
        Me.DGEmailNormalAnexos.AllowUserToDeleteRows = False
        Me.DGEmailNormalAnexos.AllowUserToOrderColumns = True
        Me.DGEmailNormalAnexos.AllowUserToResizeColumns = False
        Me.DGEmailNormalAnexos.AllowUserToResizeRows = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEmailNormalAnexos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.DGEmailNormalAnexos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGEmailNormalAnexos.BackgroundColor = System.Drawing.Color.White
        Me.DGEmailNormalAnexos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGEmailNormalAnexos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGEmailNormalAnexos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEmailNormalAnexos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DGEmailNormalAnexos.ColumnHeadersHeight = 26
        Me.DGEmailNormalAnexos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtEmailNormalAnexo})
        Me.DGEmailNormalAnexos.DisableNavigation = True
        Me.DGEmailNormalAnexos.ItemsPerPage = 30
        Me.DGEmailNormalAnexos.Location = New System.Drawing.Point(7, 217)
        Me.DGEmailNormalAnexos.Name = "DGEmailNormalAnexos"
        Me.DGEmailNormalAnexos.ReadOnly = True
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEmailNormalAnexos.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGEmailNormalAnexos.RowHeadersVisible = False
        Me.DGEmailNormalAnexos.RowHeadersWidth = 50
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGEmailNormalAnexos.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DGEmailNormalAnexos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEmailNormalAnexos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGEmailNormalAnexos.Size = New System.Drawing.Size(400, 114)
        Me.DGEmailNormalAnexos.TabIndex = 0
        Me.DGEmailNormalAnexos.UseInternalPaging = False
        '
        'dgtEmailNormalAnexo
        '
        Me.dgtEmailNormalAnexo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtEmailNormalAnexo.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtEmailNormalAnexo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEmailNormalAnexo.HeaderText = "Anexo(s)"
        Me.dgtEmailNormalAnexo.Name = "dgtEmailNormalAnexo"
        Me.dgtEmailNormalAnexo.ReadOnly = True
        Me.dgtEmailNormalAnexo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtEmailNormalAnexo.Width = 390
        '
        'txtEmailNormalTexto
        '
        Me.txtEmailNormalTexto.AllowDrag = False
        Me.txtEmailNormalTexto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtEmailNormalTexto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmailNormalTexto.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmailNormalTexto.Location = New System.Drawing.Point(7, 47)
        Me.txtEmailNormalTexto.Multiline = True
        Me.txtEmailNormalTexto.Name = "txtEmailNormalTexto"
        Me.txtEmailNormalTexto.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtEmailNormalTexto.Size = New System.Drawing.Size(427, 161)
        Me.txtEmailNormalTexto.TabIndex = 0
        '
        'txtEmailNormalAssunto
        '
        Me.txtEmailNormalAssunto.AllowDrag = False
        Me.txtEmailNormalAssunto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtEmailNormalAssunto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmailNormalAssunto.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmailNormalAssunto.Location = New System.Drawing.Point(68, 13)
        Me.txtEmailNormalAssunto.Name = "txtEmailNormalAssunto"
        Me.txtEmailNormalAssunto.Size = New System.Drawing.Size(366, 20)
        Me.txtEmailNormalAssunto.TabIndex = 0
        '
        'tbEmailMapas
        '
        Me.tbEmailMapas.BackColor = System.Drawing.Color.White
        Me.tbEmailMapas.Controls.Add(TableLayoutPanel2)
        Me.tbEmailMapas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tbEmailMapas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmailMapas.ForeColor = System.Drawing.Color.DimGray
        Me.tbEmailMapas.Location = New System.Drawing.Point(4, 22)
        Me.tbEmailMapas.Name = "tbEmailMapas"
        Me.tbEmailMapas.Size = New System.Drawing.Size(441, 338)
        Me.tbEmailMapas.TabIndex = 1
        Me.tbEmailMapas.Text = "Enviar Email Com Relatórios"
        '
        'TableLayoutPanel2
        '
        TableLayoutPanel2.ColumnCount = 1
        TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 2)
        TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 1)
        TableLayoutPanel2.Controls.Add(Me.Panel6, 0, 0)
        TableLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 3
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 59.0!))
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 153.0!))
        TableLayoutPanel2.Size = New System.Drawing.Size(441, 338)
        TableLayoutPanel2.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.Panel1.Controls.Add(Me.btEnviarEmailMapas)
        Me.Panel1.Controls.Add(Me.txtAssuntoEmailMapas)
        Me.Panel1.Controls.Add(Label4)
        Me.Panel1.Controls.Add(Me.txtTextoEmailMapas)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 185)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(441, 153)
        Me.Panel1.TabIndex = 0
        '
        'btEnviarEmailMapas
        '
        Me.btEnviarEmailMapas.BackColor = System.Drawing.Color.White
        Me.btEnviarEmailMapas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEnviarEmailMapas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btEnviarEmailMapas.Location = New System.Drawing.Point(413, 122)
        Me.btEnviarEmailMapas.Name = "btEnviarEmailMapas"
        Me.btEnviarEmailMapas.Size = New System.Drawing.Size(23, 25)
        Me.btEnviarEmailMapas.TabIndex = 2
        Me.btEnviarEmailMapas.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btEnviarEmailMapas, "Enviar Email")
        '
        'txtAssuntoEmailMapas
        '
        Me.txtAssuntoEmailMapas.AllowDrag = False
        Me.txtAssuntoEmailMapas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtAssuntoEmailMapas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAssuntoEmailMapas.ForeColor = System.Drawing.Color.DimGray
        Me.txtAssuntoEmailMapas.Location = New System.Drawing.Point(68, 7)
        Me.txtAssuntoEmailMapas.Name = "txtAssuntoEmailMapas"
        Me.txtAssuntoEmailMapas.Size = New System.Drawing.Size(368, 20)
        Me.txtAssuntoEmailMapas.TabIndex = 0
        '
        'txtTextoEmailMapas
        '
        Me.txtTextoEmailMapas.AllowDrag = False
        Me.txtTextoEmailMapas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtTextoEmailMapas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTextoEmailMapas.ForeColor = System.Drawing.Color.DimGray
        Me.txtTextoEmailMapas.Location = New System.Drawing.Point(7, 33)
        Me.txtTextoEmailMapas.Multiline = True
        Me.txtTextoEmailMapas.Name = "txtTextoEmailMapas"
        Me.txtTextoEmailMapas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtTextoEmailMapas.Size = New System.Drawing.Size(400, 114)
        Me.txtTextoEmailMapas.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.Panel2.Controls.Add(Panel3)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 59)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(441, 126)
        Me.Panel2.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtEmailParaVencimentos)
        Me.Panel6.Controls.Add(Label5)
        Me.Panel6.Controls.Add(Label2)
        Me.Panel6.Controls.Add(Label9)
        Me.Panel6.Controls.Add(Me.cmbAno)
        Me.Panel6.Controls.Add(Me.cmbMes)
        Me.Panel6.Controls.Add(Me.cmbAnoLetivo)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(441, 59)
        Me.Panel6.TabIndex = 0
        '
        'txtEmailParaVencimentos
        '
        Me.txtEmailParaVencimentos.AllowDrag = False
        Me.txtEmailParaVencimentos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtEmailParaVencimentos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmailParaVencimentos.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmailParaVencimentos.Location = New System.Drawing.Point(57, 33)
        Me.txtEmailParaVencimentos.Name = "txtEmailParaVencimentos"
        Me.txtEmailParaVencimentos.Size = New System.Drawing.Size(350, 20)
        Me.txtEmailParaVencimentos.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtEmailParaVencimentos, "Email Institucional para vencimentos")
        '
        'Label5
        '
        Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label5.Location = New System.Drawing.Point(9, 33)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(45, 23)
        Label5.TabIndex = 0
        Label5.Text = "Email"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label2.Location = New System.Drawing.Point(275, 8)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(32, 23)
        Label2.TabIndex = 0
        Label2.Text = "Mês"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label9.Location = New System.Drawing.Point(9, 8)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(107, 23)
        Label9.TabIndex = 0
        Label9.Text = "Ano Civil / Letivo"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(116, 10)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(60, 21)
        Me.cmbAno.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAno, "Ano do Vencimento")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(312, 10)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(95, 21)
        Me.cmbMes.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbMes, "Mês do Vencimento")
        '
        'cmbAnoLetivo
        '
        Me.cmbAnoLetivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAnoLetivo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbAnoLetivo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnoLetivo.Location = New System.Drawing.Point(178, 10)
        Me.cmbAnoLetivo.Name = "cmbAnoLetivo"
        Me.cmbAnoLetivo.Size = New System.Drawing.Size(91, 21)
        Me.cmbAnoLetivo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAnoLetivo, "Ano Letivo")
        '
        'tbEmailsEnviados
        '
        Me.tbEmailsEnviados.BackColor = System.Drawing.Color.White
        Me.tbEmailsEnviados.Controls.Add(Me.Panel7)
        Me.tbEmailsEnviados.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tbEmailsEnviados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmailsEnviados.ForeColor = System.Drawing.Color.DimGray
        Me.tbEmailsEnviados.Location = New System.Drawing.Point(0, 0)
        Me.tbEmailsEnviados.Name = "tbEmailsEnviados"
        Me.tbEmailsEnviados.Size = New System.Drawing.Size(441, 341)
        Me.tbEmailsEnviados.TabIndex = 2
        Me.tbEmailsEnviados.Text = "Emails Enviados"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.DGEmailsEnviados)
        Me.Panel7.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(441, 341)
        Me.Panel7.TabIndex = 0
        '
        'DGEmailsEnviados
        '
        Me.DGEmailsEnviados.AllowDrag = False
        Me.DGEmailsEnviados.AllowUserToAddRows = False
        Me.DGEmailsEnviados.AllowUserToDeleteRows = False
        Me.DGEmailsEnviados.AllowUserToOrderColumns = True
        Me.DGEmailsEnviados.AllowUserToResizeColumns = False
        Me.DGEmailsEnviados.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEmailsEnviados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGEmailsEnviados.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGEmailsEnviados.BackgroundColor = System.Drawing.Color.White
        Me.DGEmailsEnviados.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.DGEmailsEnviados.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGEmailsEnviados.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEmailsEnviados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGEmailsEnviados.ColumnHeadersHeight = 26
        Me.DGEmailsEnviados.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataEnvio, Me.dgtRemetente, Me.dgtAssunto, Me.dgtEmailEnviado, Me.dgtErro, DataGridViewTextBoxColumn4})
        Me.DGEmailsEnviados.DisableNavigation = True
        Me.DGEmailsEnviados.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGEmailsEnviados.ItemsPerPage = 30
        Me.DGEmailsEnviados.Location = New System.Drawing.Point(0, 0)
        Me.DGEmailsEnviados.Name = "DGEmailsEnviados"
        Me.DGEmailsEnviados.ReadOnly = True
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEmailsEnviados.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGEmailsEnviados.RowHeadersVisible = False
        Me.DGEmailsEnviados.RowHeadersWidth = 50
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGEmailsEnviados.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGEmailsEnviados.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEmailsEnviados.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGEmailsEnviados.Size = New System.Drawing.Size(441, 341)
        Me.DGEmailsEnviados.TabIndex = 0
        '
        'dgtDataEnvio
        '
        Me.dgtDataEnvio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataEnvio.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtDataEnvio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataEnvio.HeaderText = "Data"
        Me.dgtDataEnvio.Name = "dgtDataEnvio"
        Me.dgtDataEnvio.ReadOnly = True
        Me.dgtDataEnvio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataEnvio.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataEnvio.Width = 60
        '
        'dgtRemetente
        '
        Me.dgtRemetente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtRemetente.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtRemetente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemetente.HeaderText = "Remetente"
        Me.dgtRemetente.Name = "dgtRemetente"
        Me.dgtRemetente.ReadOnly = True
        Me.dgtRemetente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemetente.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtRemetente.Width = 180
        '
        'dgtAssunto
        '
        Me.dgtAssunto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtAssunto.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtAssunto.HeaderText = "Assunto"
        Me.dgtAssunto.Name = "dgtAssunto"
        Me.dgtAssunto.ReadOnly = True
        Me.dgtAssunto.Width = 200
        '
        'dgtEmailEnviado
        '
        Me.dgtEmailEnviado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtEmailEnviado.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEmailEnviado.HeaderText = "Enviado"
        Me.dgtEmailEnviado.Name = "dgtEmailEnviado"
        Me.dgtEmailEnviado.ReadOnly = True
        Me.dgtEmailEnviado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEmailEnviado.Width = 55
        '
        'dgtErro
        '
        Me.dgtErro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtErro.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtErro.HeaderText = "Erro"
        Me.dgtErro.Name = "dgtErro"
        Me.dgtErro.ReadOnly = True
        Me.dgtErro.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewTextBoxColumn4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn4.HeaderText = " "
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn4.ReadOnly = True
        DataGridViewTextBoxColumn4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn4.Width = 19
        '
        'tbEmailsEnviadosInovar
        '
        Me.tbEmailsEnviadosInovar.BackColor = System.Drawing.Color.White
        Me.tbEmailsEnviadosInovar.Controls.Add(Me.DGEmailsLog)
        Me.tbEmailsEnviadosInovar.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tbEmailsEnviadosInovar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tbEmailsEnviadosInovar.ForeColor = System.Drawing.Color.DimGray
        Me.tbEmailsEnviadosInovar.Location = New System.Drawing.Point(0, 0)
        Me.tbEmailsEnviadosInovar.Name = "tbEmailsEnviadosInovar"
        Me.tbEmailsEnviadosInovar.Size = New System.Drawing.Size(441, 341)
        Me.tbEmailsEnviadosInovar.TabIndex = 3
        Me.tbEmailsEnviadosInovar.Text = "Emails Enviados (log)"
        '
        'DGEmailsLog
        '
        Me.DGEmailsLog.AllowDrag = False
        Me.DGEmailsLog.AllowUserToAddRows = False
        Me.DGEmailsLog.AllowUserToDeleteRows = False
        Me.DGEmailsLog.AllowUserToOrderColumns = True
        Me.DGEmailsLog.AllowUserToResizeColumns = False
        Me.DGEmailsLog.AllowUserToResizeRows = False
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle61.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEmailsLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle61
        Me.DGEmailsLog.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGEmailsLog.BackgroundColor = System.Drawing.Color.White
        Me.DGEmailsLog.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.DGEmailsLog.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGEmailsLog.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle55.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle55.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEmailsLog.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle55
        Me.DGEmailsLog.ColumnHeadersHeight = 26
        Me.DGEmailsLog.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.dgtEmailLog_Tipo, Me.DataGridViewTextBoxColumn5, Me.dgtEmailLog_Log, DataGridViewTextBoxColumn9})
        Me.DGEmailsLog.DisableNavigation = True
        Me.DGEmailsLog.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGEmailsLog.ItemsPerPage = 30
        Me.DGEmailsLog.Location = New System.Drawing.Point(0, 0)
        Me.DGEmailsLog.Name = "DGEmailsLog"
        Me.DGEmailsLog.ReadOnly = True
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle56.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEmailsLog.RowHeadersDefaultCellStyle = DataGridViewCellStyle56
        Me.DGEmailsLog.RowHeadersVisible = False
        Me.DGEmailsLog.RowHeadersWidth = 50
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle57.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGEmailsLog.RowsDefaultCellStyle = DataGridViewCellStyle57
        Me.DGEmailsLog.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEmailsLog.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGEmailsLog.Size = New System.Drawing.Size(441, 341)
        Me.DGEmailsLog.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle58.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle58.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 120
        '
        'dgtEmailLog_Tipo
        '
        Me.dgtEmailLog_Tipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle59.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle59.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle59.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtEmailLog_Tipo.DefaultCellStyle = DataGridViewCellStyle59
        Me.dgtEmailLog_Tipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEmailLog_Tipo.HeaderText = "Tipo"
        Me.dgtEmailLog_Tipo.Name = "dgtEmailLog_Tipo"
        Me.dgtEmailLog_Tipo.ReadOnly = True
        Me.dgtEmailLog_Tipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEmailLog_Tipo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtEmailLog_Tipo.Width = 210
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle60.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle60.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle60
        Me.DataGridViewTextBoxColumn5.HeaderText = "Assunto"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'dgtEmailLog_Log
        '
        Me.dgtEmailLog_Log.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle51.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEmailLog_Log.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgtEmailLog_Log.HeaderText = "Log"
        Me.dgtEmailLog_Log.Name = "dgtEmailLog_Log"
        Me.dgtEmailLog_Log.ReadOnly = True
        Me.dgtEmailLog_Log.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewTextBoxColumn9.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn9.HeaderText = " "
        DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn8"
        DataGridViewTextBoxColumn9.ReadOnly = True
        DataGridViewTextBoxColumn9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn9.Width = 19
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGPessoal)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 35)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(537, 335)
        Me.Panel4.TabIndex = 0
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToDeleteRows = False
        Me.DGPessoal.AllowUserToOrderColumns = True
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle43.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle43
        Me.DGPessoal.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.DGPessoal.ColumnHeadersHeight = 26
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtEmail, Me.dgtDocente, Me.dgtEnviar, DataGridViewTextBoxColumn2})
        Me.DGPessoal.DisableNavigation = True
        Me.DGPessoal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGPessoal.ItemsPerPage = 30
        Me.DGPessoal.Location = New System.Drawing.Point(0, 0)
        Me.DGPessoal.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.DGPessoal.Name = "DGPessoal"
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGPessoal.Size = New System.Drawing.Size(537, 335)
        Me.DGPessoal.TabIndex = 0
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle45.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle45.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Proc."
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtProcesso.Width = 58
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle46.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle46.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle46.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle46
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtNome.Width = 200
        '
        'dgtEmail
        '
        Me.dgtEmail.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle47.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle47.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtEmail.DefaultCellStyle = DataGridViewCellStyle47
        Me.dgtEmail.HeaderText = "Email"
        Me.dgtEmail.Name = "dgtEmail"
        Me.dgtEmail.ReadOnly = True
        Me.dgtEmail.Width = 160
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle48.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgtDocente.HeaderText = "Doc."
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Width = 40
        '
        'dgtEnviar
        '
        Me.dgtEnviar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle49.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle49.NullValue = False
        DataGridViewCellStyle49.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.dgtEnviar.DefaultCellStyle = DataGridViewCellStyle49
        Me.dgtEnviar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEnviar.HeaderText = "Env.   "
        Me.dgtEnviar.Name = "dgtEnviar"
        Me.dgtEnviar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEnviar.Width = 55
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.chkSoVencimentos)
        Me.Panel5.Controls.Add(Me.chkTodosDaPagina)
        Me.Panel5.Controls.Add(Me.chkTodos)
        Me.Panel5.Controls.Add(Me.chkInativo)
        Me.Panel5.Controls.Add(Me.chkPD)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.chkPND)
        Me.Panel5.Controls.Add(Me.TxtNumeroProcesso)
        Me.Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(5, 3)
        Me.Panel5.Margin = New Gizmox.WebGUI.Forms.Padding(5, 3, 0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(532, 32)
        Me.Panel5.TabIndex = 3
        '
        'chkSoVencimentos
        '
        Me.chkSoVencimentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSoVencimentos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkSoVencimentos.Location = New System.Drawing.Point(387, 8)
        Me.chkSoVencimentos.Name = "chkSoVencimentos"
        Me.chkSoVencimentos.Size = New System.Drawing.Size(53, 21)
        Me.chkSoVencimentos.TabIndex = 1
        Me.chkSoVencimentos.Text = "Venc."
        Me.ToolTip1.SetToolTip(Me.chkSoVencimentos, "Mostrar apenas docentes/funcionários com vencimentos no ano e mês indicados")
        '
        'chkTodosDaPagina
        '
        Me.chkTodosDaPagina.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodosDaPagina.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkTodosDaPagina.Location = New System.Drawing.Point(447, 11)
        Me.chkTodosDaPagina.Name = "chkTodosDaPagina"
        Me.chkTodosDaPagina.Size = New System.Drawing.Size(42, 17)
        Me.chkTodosDaPagina.TabIndex = 1
        Me.chkTodosDaPagina.Text = "T/P"
        Me.ToolTip1.SetToolTip(Me.chkTodosDaPagina, "Selecionar / Desselecionar Todos da Página Atual")
        '
        'chkTodos
        '
        Me.chkTodos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkTodos.Location = New System.Drawing.Point(495, 11)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(32, 16)
        Me.chkTodos.TabIndex = 1
        Me.chkTodos.Text = "T"
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Selecionar / Desselecionar Todos")
        '
        'chkInativo
        '
        Me.chkInativo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInativo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkInativo.Location = New System.Drawing.Point(319, 8)
        Me.chkInativo.Name = "chkInativo"
        Me.chkInativo.Size = New System.Drawing.Size(66, 21)
        Me.chkInativo.TabIndex = 1
        Me.chkInativo.Text = "Inactivo"
        '
        'chkPD
        '
        Me.chkPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPD.Location = New System.Drawing.Point(242, 8)
        Me.chkPD.Name = "chkPD"
        Me.chkPD.Size = New System.Drawing.Size(32, 21)
        Me.chkPD.TabIndex = 1
        Me.chkPD.Text = "D"
        Me.ToolTip1.SetToolTip(Me.chkPD, "Mostrar apenas Docentes")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Procurar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPND
        '
        Me.chkPND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPND.Location = New System.Drawing.Point(277, 8)
        Me.chkPND.Name = "chkPND"
        Me.chkPND.Size = New System.Drawing.Size(41, 21)
        Me.chkPND.TabIndex = 1
        Me.chkPND.Text = "ND"
        Me.ToolTip1.SetToolTip(Me.chkPND, "Mostrar apenas Não Docentes")
        '
        'TxtNumeroProcesso
        '
        Me.TxtNumeroProcesso.AllowDrag = False
        Me.TxtNumeroProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtNumeroProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtNumeroProcesso.ForeColor = System.Drawing.Color.Gray
        Me.TxtNumeroProcesso.Location = New System.Drawing.Point(59, 7)
        Me.TxtNumeroProcesso.Name = "TxtNumeroProcesso"
        Me.TxtNumeroProcesso.Size = New System.Drawing.Size(179, 20)
        Me.TxtNumeroProcesso.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TxtNumeroProcesso, "Procurar por número de processo ou nome")
        '
        'MenuEmails
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(1000, 401)
        Panel3.ResumeLayout(False)
        CType(Me.DGMapas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TABEnviarEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TABEnviarEmail.ResumeLayout(False)
        Me.tbEmailNormal.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        CType(Me.DGEmailNormalAnexos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbEmailMapas.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.tbEmailsEnviados.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.DGEmailsEnviados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbEmailsEnviadosInovar.ResumeLayout(False)
        CType(Me.DGEmailsLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
