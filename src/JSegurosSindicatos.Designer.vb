<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSegurosSindicatos
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblDescricao As Gizmox.WebGUI.Forms.Label
        Dim lblAbreviatura As Gizmox.WebGUI.Forms.Label
        Dim lblMorada As Gizmox.WebGUI.Forms.Label
        Dim lblCodigoPostal As Gizmox.WebGUI.Forms.Label
        Dim lblEmail As Gizmox.WebGUI.Forms.Label
        Dim lblNIF As Gizmox.WebGUI.Forms.Label
        Dim lblNIB As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.DGSegurosSindicatos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtDescricao = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAbreviatura = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMorada2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMorada1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCP4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCPLocalidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCP3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEMail = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNibIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnApagarDGSeguroSindicato = New Gizmox.WebGUI.Forms.Button()
        Me.btnAdicionarSeguroSindicato = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.PASeguroSindicato = New Gizmox.WebGUI.Forms.Panel()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtValor = New Pessoal.TextBoxComVirgula()
        lblDescricao = New Gizmox.WebGUI.Forms.Label()
        lblAbreviatura = New Gizmox.WebGUI.Forms.Label()
        lblMorada = New Gizmox.WebGUI.Forms.Label()
        lblCodigoPostal = New Gizmox.WebGUI.Forms.Label()
        lblEmail = New Gizmox.WebGUI.Forms.Label()
        lblNIF = New Gizmox.WebGUI.Forms.Label()
        lblNIB = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGSegurosSindicatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PASeguroSindicato.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescricao
        '
        lblDescricao.AutoSize = True
        lblDescricao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDescricao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDescricao.Location = New System.Drawing.Point(90, 9)
        lblDescricao.Name = "lblDescricao"
        lblDescricao.Size = New System.Drawing.Size(58, 14)
        lblDescricao.TabIndex = 0
        lblDescricao.Text = "Descrição"
        '
        'lblAbreviatura
        '
        lblAbreviatura.AutoSize = True
        lblAbreviatura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAbreviatura.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblAbreviatura.Location = New System.Drawing.Point(1, 9)
        lblAbreviatura.Name = "lblAbreviatura"
        lblAbreviatura.Size = New System.Drawing.Size(69, 14)
        lblAbreviatura.TabIndex = 0
        lblAbreviatura.Text = "Abreviatura"
        '
        'lblMorada
        '
        lblMorada.AutoSize = True
        lblMorada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblMorada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblMorada.Location = New System.Drawing.Point(1, 52)
        lblMorada.Name = "lblMorada"
        lblMorada.Size = New System.Drawing.Size(50, 14)
        lblMorada.TabIndex = 0
        lblMorada.Text = "Morada "
        '
        'lblCodigoPostal
        '
        lblCodigoPostal.AutoSize = True
        lblCodigoPostal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCodigoPostal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblCodigoPostal.Location = New System.Drawing.Point(1, 119)
        lblCodigoPostal.Name = "lblCodigoPostal"
        lblCodigoPostal.Size = New System.Drawing.Size(80, 14)
        lblCodigoPostal.TabIndex = 0
        lblCodigoPostal.Text = "Código Postal"
        '
        'lblEmail
        '
        lblEmail.AutoSize = True
        lblEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEmail.Location = New System.Drawing.Point(1, 162)
        lblEmail.Name = "lblEmail"
        lblEmail.Size = New System.Drawing.Size(33, 14)
        lblEmail.TabIndex = 0
        lblEmail.Text = "Email"
        '
        'lblNIF
        '
        lblNIF.AutoSize = True
        lblNIF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblNIF.Location = New System.Drawing.Point(1, 205)
        lblNIF.Name = "lblNIF"
        lblNIF.Size = New System.Drawing.Size(37, 14)
        lblNIF.TabIndex = 0
        lblNIF.Text = "N.I.F."
        '
        'lblNIB
        '
        lblNIB.AutoSize = True
        lblNIB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNIB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblNIB.Location = New System.Drawing.Point(82, 204)
        lblNIB.Name = "lblNIB"
        lblNIB.Size = New System.Drawing.Size(38, 14)
        lblNIB.TabIndex = 0
        lblNIB.Text = "NIB / IBAN"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(1, 248)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(37, 14)
        Label1.TabIndex = 0
        Label1.Text = "Tipo"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(156, 248)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(38, 14)
        Label2.TabIndex = 0
        Label2.Text = "Valor"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(334, 205)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(37, 14)
        Label3.TabIndex = 0
        Label3.Text = "SWIFT"
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(411, 487)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'DGSegurosSindicatos
        '
        Me.DGSegurosSindicatos.AllowDrag = False
        Me.DGSegurosSindicatos.AllowUserToAddRows = False
        Me.DGSegurosSindicatos.AllowUserToDeleteRows = False
        Me.DGSegurosSindicatos.AllowUserToResizeColumns = False
        Me.DGSegurosSindicatos.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSegurosSindicatos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGSegurosSindicatos.BackgroundColor = System.Drawing.Color.White
        Me.DGSegurosSindicatos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGSegurosSindicatos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGSegurosSindicatos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGSegurosSindicatos.ColumnHeadersHeight = 26
        Me.DGSegurosSindicatos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.DGSegurosSindicatos.Location = New System.Drawing.Point(21, 7)
        Me.DGSegurosSindicatos.MultiSelect = False
        Me.DGSegurosSindicatos.Name = "DGSegurosSindicatos"
        Me.DGSegurosSindicatos.RowHeadersVisible = False
        Me.DGSegurosSindicatos.RowHeadersWidth = 50
        Me.DGSegurosSindicatos.RowHeadersWidthSizeMode = Gizmox.WebGUI.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGSegurosSindicatos.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGSegurosSindicatos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSegurosSindicatos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGSegurosSindicatos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGSegurosSindicatos.Size = New System.Drawing.Size(410, 182)
        Me.DGSegurosSindicatos.TabIndex = 0
        Me.DGSegurosSindicatos.UseInternalPaging = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "PK_Desconto"
        Me.DataGridViewTextBoxColumn4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn4.HeaderText = "PK_Desconto"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Abreviatura"
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Abreviatura"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 90
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Descricao"
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 320
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Morada1"
        Me.DataGridViewTextBoxColumn5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn5.HeaderText = "Morada1"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Morada2"
        Me.DataGridViewTextBoxColumn6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn6.HeaderText = "Morada2"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "FKCodigoPostal"
        Me.DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn7.HeaderText = "FKCodigoPostal"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "NIF"
        Me.DataGridViewTextBoxColumn8.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn8.HeaderText = "NIF"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "NIB"
        Me.DataGridViewTextBoxColumn9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn9.HeaderText = "NIB"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Email"
        Me.DataGridViewTextBoxColumn10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn10.HeaderText = "EMail"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'txtDescricao
        '
        Me.txtDescricao.AllowDrag = False
        Me.txtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricao.Location = New System.Drawing.Point(90, 26)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(319, 20)
        Me.txtDescricao.TabIndex = 1
        '
        'txtAbreviatura
        '
        Me.txtAbreviatura.AllowDrag = False
        Me.txtAbreviatura.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbreviatura.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbreviatura.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbreviatura.Location = New System.Drawing.Point(1, 26)
        Me.txtAbreviatura.MaxLength = 8
        Me.txtAbreviatura.Name = "txtAbreviatura"
        Me.txtAbreviatura.Size = New System.Drawing.Size(72, 20)
        Me.txtAbreviatura.TabIndex = 1
        Me.txtAbreviatura.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMorada2
        '
        Me.txtMorada2.AllowDrag = False
        Me.txtMorada2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMorada2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMorada2.ForeColor = System.Drawing.Color.DimGray
        Me.txtMorada2.Location = New System.Drawing.Point(1, 93)
        Me.txtMorada2.MaxLength = 255
        Me.txtMorada2.Name = "txtMorada2"
        Me.txtMorada2.Size = New System.Drawing.Size(408, 20)
        Me.txtMorada2.TabIndex = 1
        '
        'txtMorada1
        '
        Me.txtMorada1.AllowDrag = False
        Me.txtMorada1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMorada1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMorada1.ForeColor = System.Drawing.Color.DimGray
        Me.txtMorada1.Location = New System.Drawing.Point(1, 69)
        Me.txtMorada1.MaxLength = 255
        Me.txtMorada1.Name = "txtMorada1"
        Me.txtMorada1.Size = New System.Drawing.Size(408, 20)
        Me.txtMorada1.TabIndex = 1
        '
        'txtCP4
        '
        Me.txtCP4.AllowDrag = False
        Me.txtCP4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCP4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCP4.ForeColor = System.Drawing.Color.DimGray
        Me.txtCP4.Location = New System.Drawing.Point(1, 135)
        Me.txtCP4.MaxLength = 4
        Me.txtCP4.Name = "txtCP4"
        Me.txtCP4.Size = New System.Drawing.Size(32, 20)
        Me.txtCP4.TabIndex = 1
        Me.txtCP4.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCPLocalidade
        '
        Me.txtCPLocalidade.AllowDrag = False
        Me.txtCPLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCPLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCPLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtCPLocalidade.Location = New System.Drawing.Point(69, 135)
        Me.txtCPLocalidade.MaxLength = 255
        Me.txtCPLocalidade.Name = "txtCPLocalidade"
        Me.txtCPLocalidade.ReadOnly = True
        Me.txtCPLocalidade.Size = New System.Drawing.Size(340, 20)
        Me.txtCPLocalidade.TabIndex = 1
        '
        'txtCP3
        '
        Me.txtCP3.AllowDrag = False
        Me.txtCP3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCP3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCP3.ForeColor = System.Drawing.Color.DimGray
        Me.txtCP3.Location = New System.Drawing.Point(39, 135)
        Me.txtCP3.MaxLength = 3
        Me.txtCP3.Name = "txtCP3"
        Me.txtCP3.Size = New System.Drawing.Size(24, 20)
        Me.txtCP3.TabIndex = 1
        Me.txtCP3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEMail
        '
        Me.txtEMail.AllowDrag = False
        Me.txtEMail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEMail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEMail.ForeColor = System.Drawing.Color.DimGray
        Me.txtEMail.Location = New System.Drawing.Point(1, 179)
        Me.txtEMail.MaxLength = 255
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(408, 20)
        Me.txtEMail.TabIndex = 1
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(1, 221)
        Me.txtNIF.MaxLength = 10
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(75, 20)
        Me.txtNIF.TabIndex = 1
        '
        'txtNibIban
        '
        Me.txtNibIban.AllowDrag = False
        Me.txtNibIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNibIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNibIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtNibIban.Location = New System.Drawing.Point(83, 221)
        Me.txtNibIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNibIban.MaxLength = 30
        Me.txtNibIban.Name = "txtNibIban"
        Me.txtNibIban.Size = New System.Drawing.Size(240, 20)
        Me.txtNibIban.TabIndex = 1
        Me.txtNibIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'btnApagarDGSeguroSindicato
        '
        Me.btnApagarDGSeguroSindicato.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Me.btnApagarDGSeguroSindicato.BackColor = System.Drawing.Color.White
        Me.btnApagarDGSeguroSindicato.CustomTemplate = "BtApagar_Style"
        Me.btnApagarDGSeguroSindicato.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApagarDGSeguroSindicato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnApagarDGSeguroSindicato.Location = New System.Drawing.Point(411, 7)
        Me.btnApagarDGSeguroSindicato.Name = "btnApagarDGSeguroSindicato"
        Me.btnApagarDGSeguroSindicato.Size = New System.Drawing.Size(23, 25)
        Me.btnApagarDGSeguroSindicato.TabIndex = 0
        Me.btnApagarDGSeguroSindicato.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnApagarDGSeguroSindicato, "Apagar Desconto")
        '
        'btnAdicionarSeguroSindicato
        '
        Me.btnAdicionarSeguroSindicato.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Me.btnAdicionarSeguroSindicato.BackColor = System.Drawing.Color.White
        Me.btnAdicionarSeguroSindicato.CustomTemplate = "BtAdicionar_Style"
        Me.btnAdicionarSeguroSindicato.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionarSeguroSindicato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnAdicionarSeguroSindicato.Location = New System.Drawing.Point(389, 7)
        Me.btnAdicionarSeguroSindicato.Name = "btnAdicionarSeguroSindicato"
        Me.btnAdicionarSeguroSindicato.Size = New System.Drawing.Size(23, 25)
        Me.btnAdicionarSeguroSindicato.TabIndex = 0
        Me.btnAdicionarSeguroSindicato.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnAdicionarSeguroSindicato, "Novo Desconto")
        '
        'PASeguroSindicato
        '
        Me.PASeguroSindicato.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.PASeguroSindicato.Controls.Add(Label3)
        Me.PASeguroSindicato.Controls.Add(Me.txtSwift)
        Me.PASeguroSindicato.Controls.Add(Me.cmbTipo)
        Me.PASeguroSindicato.Controls.Add(Me.txtValor)
        Me.PASeguroSindicato.Controls.Add(Label2)
        Me.PASeguroSindicato.Controls.Add(Label1)
        Me.PASeguroSindicato.Controls.Add(lblAbreviatura)
        Me.PASeguroSindicato.Controls.Add(Me.txtDescricao)
        Me.PASeguroSindicato.Controls.Add(lblDescricao)
        Me.PASeguroSindicato.Controls.Add(lblNIB)
        Me.PASeguroSindicato.Controls.Add(Me.txtAbreviatura)
        Me.PASeguroSindicato.Controls.Add(Me.txtNibIban)
        Me.PASeguroSindicato.Controls.Add(Me.txtMorada2)
        Me.PASeguroSindicato.Controls.Add(Me.txtNIF)
        Me.PASeguroSindicato.Controls.Add(lblMorada)
        Me.PASeguroSindicato.Controls.Add(lblNIF)
        Me.PASeguroSindicato.Controls.Add(Me.txtMorada1)
        Me.PASeguroSindicato.Controls.Add(Me.txtEMail)
        Me.PASeguroSindicato.Controls.Add(Me.txtCP4)
        Me.PASeguroSindicato.Controls.Add(lblEmail)
        Me.PASeguroSindicato.Controls.Add(Me.txtCPLocalidade)
        Me.PASeguroSindicato.Controls.Add(lblCodigoPostal)
        Me.PASeguroSindicato.Controls.Add(Me.txtCP3)
        Me.PASeguroSindicato.Location = New System.Drawing.Point(21, 194)
        Me.PASeguroSindicato.Name = "PASeguroSindicato"
        Me.PASeguroSindicato.Size = New System.Drawing.Size(410, 289)
        Me.PASeguroSindicato.TabIndex = 3
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(334, 221)
        Me.txtSwift.MaxLength = 10
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(75, 20)
        Me.txtSwift.TabIndex = 1
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbTipo
        '
        Me.cmbTipo.AllowDrag = False
        Me.cmbTipo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipo.Items.AddRange(New Object() {"Não", "Sim"})
        Me.cmbTipo.Location = New System.Drawing.Point(4, 264)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(147, 21)
        Me.cmbTipo.TabIndex = 0
        '
        'txtValor
        '
        Me.txtValor.AllowDrag = False
        Me.txtValor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor.Location = New System.Drawing.Point(159, 264)
        Me.txtValor.MaxLength = 5
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(41, 20)
        Me.txtValor.TabIndex = 1
        Me.txtValor.Text = "0"
        Me.txtValor.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JSegurosSindicatos
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.PASeguroSindicato)
        Me.Controls.Add(Me.btnAdicionarSeguroSindicato)
        Me.Controls.Add(Me.btnApagarDGSeguroSindicato)
        Me.Controls.Add(Me.DGSegurosSindicatos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(457, 515)
        Me.Text = "INSERIR / EDITAR "
        CType(Me.DGSegurosSindicatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PASeguroSindicato.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGSegurosSindicatos As Gizmox.WebGUI.Forms.DataGridView
    Private WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAbreviatura As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMorada2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMorada1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCP4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCPLocalidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCP3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEMail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNibIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnApagarDGSeguroSindicato As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnAdicionarSeguroSindicato As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents PASeguroSindicato As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents cmbTipo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
End Class
