<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JIGEFESepaDetails
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btValidarEstadoFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.btFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.dtpDiaTransferencia = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.txtReferenciaEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtReceber = New Gizmox.WebGUI.Forms.TextBox()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.pnlDetails = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlVencimentos = New Gizmox.WebGUI.Forms.Panel()
        Me.lblTotalfuncionarios = New Gizmox.WebGUI.Forms.Label()
        Me.DGBancos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIBAN = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtBicSwift = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalReceber = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        Me.pnlVencimentos.SuspendLayout()
        CType(Me.DGBancos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(598, 344)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(45, 18)
        Label17.TabIndex = 0
        Label17.Text = "Total"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(5, 6)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(149, 23)
        Label1.TabIndex = 0
        Label1.Text = "Dia para a transferência"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(247, 6)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(70, 23)
        Label7.TabIndex = 0
        Label7.Text = "Ref. Escola"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label25.Location = New System.Drawing.Point(437, 6)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(40, 23)
        Label25.TabIndex = 0
        Label25.Text = "IBAN"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewTextBoxColumn7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn7.HeaderText = " "
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.ReadOnly = True
        DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn7.Width = 10
        '
        'btValidarEstadoFicheiro
        '
        Me.btValidarEstadoFicheiro.BackColor = System.Drawing.Color.White
        Me.btValidarEstadoFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btValidarEstadoFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btValidarEstadoFicheiro.Location = New System.Drawing.Point(289, 408)
        Me.btValidarEstadoFicheiro.Name = "btValidarEstadoFicheiro"
        Me.btValidarEstadoFicheiro.Size = New System.Drawing.Size(166, 25)
        Me.btValidarEstadoFicheiro.TabIndex = 1
        Me.btValidarEstadoFicheiro.Text = "Validar Estado do Ficheiro"
        Me.ToolTip1.SetToolTip(Me.btValidarEstadoFicheiro, "Validar o estado do ficheiro (no IGEFE)")
        Me.btValidarEstadoFicheiro.Visible = False
        '
        'btFicheiro
        '
        Me.btFicheiro.BackColor = System.Drawing.Color.White
        Me.btFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFicheiro.Location = New System.Drawing.Point(3, 408)
        Me.btFicheiro.Name = "btFicheiro"
        Me.btFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btFicheiro.TabIndex = 1
        Me.btFicheiro.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btFicheiro, "Descarregar o Ficheiro Gerado na Exportação")
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtOkVerde_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(758, 408)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'dtpDiaTransferencia
        '
        Me.dtpDiaTransferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.dtpDiaTransferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDiaTransferencia.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDiaTransferencia.CustomFormat = "dd-MM-yyyy"
        Me.dtpDiaTransferencia.Enabled = False
        Me.dtpDiaTransferencia.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDiaTransferencia.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDiaTransferencia.Location = New System.Drawing.Point(153, 5)
        Me.dtpDiaTransferencia.Name = "dtpDiaTransferencia"
        Me.dtpDiaTransferencia.Size = New System.Drawing.Size(86, 20)
        Me.dtpDiaTransferencia.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtpDiaTransferencia, "Dia da Transferência")
        '
        'txtReferenciaEscola
        '
        Me.txtReferenciaEscola.AllowDrag = False
        Me.txtReferenciaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtReferenciaEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReferenciaEscola.Enabled = False
        Me.txtReferenciaEscola.ForeColor = System.Drawing.Color.Gray
        Me.txtReferenciaEscola.Location = New System.Drawing.Point(315, 6)
        Me.txtReferenciaEscola.MaxLength = 70
        Me.txtReferenciaEscola.Name = "txtReferenciaEscola"
        Me.txtReferenciaEscola.Size = New System.Drawing.Size(119, 20)
        Me.txtReferenciaEscola.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtReferenciaEscola, "Nome Referência da Escola para o Ficheiro a Enviar")
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.Enabled = False
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(686, 6)
        Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(87, 20)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIban.Enabled = False
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(477, 6)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 25
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(207, 20)
        Me.txtIban.TabIndex = 0
        Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIban, "Código IBAN")
        '
        'txtReceber
        '
        Me.txtReceber.AllowDrag = False
        Me.txtReceber.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReceber.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReceber.Enabled = False
        Me.txtReceber.ForeColor = System.Drawing.Color.DimGray
        Me.txtReceber.Location = New System.Drawing.Point(639, 344)
        Me.txtReceber.MaxLength = 8
        Me.txtReceber.Name = "txtReceber"
        Me.txtReceber.ReadOnly = True
        Me.txtReceber.Size = New System.Drawing.Size(97, 20)
        Me.txtReceber.TabIndex = 0
        Me.txtReceber.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlDetails)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlVencimentos)
        Me.FlowLayoutPanel1.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(778, 399)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'pnlDetails
        '
        Me.pnlDetails.Controls.Add(Me.txtIban)
        Me.pnlDetails.Controls.Add(Me.txtSwift)
        Me.pnlDetails.Controls.Add(Label25)
        Me.pnlDetails.Controls.Add(Me.txtReferenciaEscola)
        Me.pnlDetails.Controls.Add(Label7)
        Me.pnlDetails.Controls.Add(Me.dtpDiaTransferencia)
        Me.pnlDetails.Controls.Add(Label1)
        Me.pnlDetails.Location = New System.Drawing.Point(0, 0)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(775, 33)
        Me.pnlDetails.TabIndex = 0
        '
        'pnlVencimentos
        '
        Me.pnlVencimentos.Controls.Add(Me.lblTotalfuncionarios)
        Me.pnlVencimentos.Controls.Add(Me.DGBancos)
        Me.pnlVencimentos.Controls.Add(Me.txtReceber)
        Me.pnlVencimentos.Controls.Add(Label17)
        Me.pnlVencimentos.Location = New System.Drawing.Point(0, 33)
        Me.pnlVencimentos.Name = "pnlVencimentos"
        Me.pnlVencimentos.Size = New System.Drawing.Size(776, 366)
        Me.pnlVencimentos.TabIndex = 0
        '
        'lblTotalfuncionarios
        '
        Me.lblTotalfuncionarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalfuncionarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalfuncionarios.Location = New System.Drawing.Point(6, 344)
        Me.lblTotalfuncionarios.Name = "lblTotalfuncionarios"
        Me.lblTotalfuncionarios.Size = New System.Drawing.Size(446, 18)
        Me.lblTotalfuncionarios.TabIndex = 0
        Me.lblTotalfuncionarios.Text = "Total"
        Me.lblTotalfuncionarios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGBancos
        '
        Me.DGBancos.AllowDrag = False
        Me.DGBancos.AllowUserToAddRows = False
        Me.DGBancos.AllowUserToResizeColumns = False
        Me.DGBancos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBancos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGBancos.BackgroundColor = System.Drawing.Color.White
        Me.DGBancos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGBancos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGBancos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGBancos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGBancos.ColumnHeadersHeight = 26
        Me.DGBancos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNome, Me.dgtIBAN, Me.dgtBicSwift, Me.dgtTotalReceber, DataGridViewTextBoxColumn7})
        Me.DGBancos.ItemsPerPage = 50
        Me.DGBancos.Location = New System.Drawing.Point(0, 0)
        Me.DGBancos.Name = "DGBancos"
        Me.DGBancos.ReadOnly = True
        Me.DGBancos.RowHeadersVisible = False
        Me.DGBancos.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGBancos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGBancos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBancos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGBancos.Size = New System.Drawing.Size(773, 339)
        Me.DGBancos.TabIndex = 0
        Me.DGBancos.UseInternalPaging = False
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 300
        '
        'dgtIBAN
        '
        Me.dgtIBAN.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIBAN.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtIBAN.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIBAN.HeaderText = "IBAN"
        Me.dgtIBAN.Name = "dgtIBAN"
        Me.dgtIBAN.ReadOnly = True
        Me.dgtIBAN.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIBAN.Width = 220
        '
        'dgtBicSwift
        '
        Me.dgtBicSwift.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtBicSwift.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtBicSwift.HeaderText = "BIC/SWIFT"
        Me.dgtBicSwift.Name = "dgtBicSwift"
        Me.dgtBicSwift.ReadOnly = True
        Me.dgtBicSwift.Width = 120
        '
        'dgtTotalReceber
        '
        Me.dgtTotalReceber.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.dgtTotalReceber.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtTotalReceber.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalReceber.HeaderText = "Total Receber"
        Me.dgtTotalReceber.Name = "dgtTotalReceber"
        Me.dgtTotalReceber.ReadOnly = True
        Me.dgtTotalReceber.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalReceber.Width = 105
        '
        'JIGEFESepaDetails
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btFicheiro)
        Me.Controls.Add(Me.btValidarEstadoFicheiro)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.BtGravar)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(786, 435)
        Me.Text = "FICHEIRO BANCO"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlVencimentos.ResumeLayout(False)
        CType(Me.DGBancos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtReceber As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents pnlDetails As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents pnlVencimentos As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtReferenciaEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dtpDiaTransferencia As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGBancos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIBAN As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtBicSwift As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalReceber As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalfuncionarios As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btValidarEstadoFicheiro As Gizmox.WebGUI.Forms.Button
End Class
