<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuINSS
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label8 As Gizmox.WebGUI.Forms.Label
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
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Me.txtINSS = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.btGerarFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbTipoEvento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNome = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btNovoFicheiroINSS = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarFicheiroINSS = New Gizmox.WebGUI.Forms.Button()
        Me.DGFicheirosINSS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtINSS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemuneracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtComissao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSubFerias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEvento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataEvento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtTotalRemuneracao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtTotalFerias = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalComissao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        CType(Me.DGFicheirosINSS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Panel2.Controls.Add(Me.txtINSS)
        Panel2.Controls.Add(Me.lblAno)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Controls.Add(Me.btGerarFicheiro)
        Panel2.Controls.Add(Me.btRecalcular)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Location = New System.Drawing.Point(2, 5)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(956, 24)
        Panel2.TabIndex = 0
        '
        'txtINSS
        '
        Me.txtINSS.AllowDrag = False
        Me.txtINSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtINSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtINSS.ForeColor = System.Drawing.Color.DimGray
        Me.txtINSS.Location = New System.Drawing.Point(276, 3)
        Me.txtINSS.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtINSS.MaxLength = 15
        Me.txtINSS.Name = "txtINSS"
        Me.txtINSS.Size = New System.Drawing.Size(114, 20)
        Me.txtINSS.TabIndex = 0
        Me.txtINSS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtINSS, "Número NISS da Entidade")
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(239, 1)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(37, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "INSS"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbLog
        '
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(451, 2)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(505, 19)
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
        Me.btGerarFicheiro.Location = New System.Drawing.Point(398, 0)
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
        Me.btRecalcular.Location = New System.Drawing.Point(420, 0)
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
        Me.cmbMes.Location = New System.Drawing.Point(138, 2)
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
        Label3.Location = New System.Drawing.Point(105, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(31, 23)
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
        Label2.Size = New System.Drawing.Size(35, 24)
        Label2.TabIndex = 0
        Label2.Text = "Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 20
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(424, 424)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(44, 18)
        Label8.TabIndex = 0
        Label8.Text = "Total"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'cmbTipoEvento
        '
        Me.cmbTipoEvento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoEvento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoEvento.DropDownWidth = 250
        Me.cmbTipoEvento.Location = New System.Drawing.Point(760, 39)
        Me.cmbTipoEvento.MaxDropDownItems = 11
        Me.cmbTipoEvento.Name = "cmbTipoEvento"
        Me.cmbTipoEvento.Size = New System.Drawing.Size(66, 21)
        Me.cmbTipoEvento.TabIndex = 1
        '
        'cmbNome
        '
        Me.cmbNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNome.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNome.Location = New System.Drawing.Point(105, 39)
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.Size = New System.Drawing.Size(334, 21)
        Me.cmbNome.TabIndex = 1
        '
        'btNovoFicheiroINSS
        '
        Me.btNovoFicheiroINSS.BackColor = System.Drawing.Color.White
        Me.btNovoFicheiroINSS.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoFicheiroINSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoFicheiroINSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoFicheiroINSS.Location = New System.Drawing.Point(116, 65)
        Me.btNovoFicheiroINSS.Name = "btNovoFicheiroINSS"
        Me.btNovoFicheiroINSS.Size = New System.Drawing.Size(23, 25)
        Me.btNovoFicheiroINSS.TabIndex = 1
        Me.btNovoFicheiroINSS.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoFicheiroINSS, "Novo Ficheiro INSS")
        '
        'btApagarFicheiroINSS
        '
        Me.btApagarFicheiroINSS.BackColor = System.Drawing.Color.White
        Me.btApagarFicheiroINSS.CustomTemplate = "BtApagar_Style"
        Me.btApagarFicheiroINSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarFicheiroINSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarFicheiroINSS.Location = New System.Drawing.Point(138, 65)
        Me.btApagarFicheiroINSS.Name = "btApagarFicheiroINSS"
        Me.btApagarFicheiroINSS.Size = New System.Drawing.Size(23, 25)
        Me.btApagarFicheiroINSS.TabIndex = 2
        Me.btApagarFicheiroINSS.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarFicheiroINSS, "Apagar Registo do Ficheiro do INSS")
        '
        'DGFicheirosINSS
        '
        Me.DGFicheirosINSS.AllowDrag = False
        Me.DGFicheirosINSS.AllowUserToAddRows = False
        Me.DGFicheirosINSS.AllowUserToResizeColumns = False
        Me.DGFicheirosINSS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFicheirosINSS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFicheirosINSS.BackgroundColor = System.Drawing.Color.White
        Me.DGFicheirosINSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGFicheirosINSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.DGFicheirosINSS.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFicheirosINSS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFicheirosINSS.ColumnHeadersHeight = 26
        Me.DGFicheirosINSS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtINSS, Me.dgtNome, Me.dgtDias, Me.dgtRemuneracao, Me.dgtComissao, Me.dgtSubFerias, Me.dgtEvento, Me.dgtDataEvento, DataGridViewTextBoxColumn1})
        Me.DGFicheirosINSS.Location = New System.Drawing.Point(5, 61)
        Me.DGFicheirosINSS.Name = "DGFicheirosINSS"
        Me.DGFicheirosINSS.ReadOnly = True
        Me.DGFicheirosINSS.RowHeadersVisible = False
        Me.DGFicheirosINSS.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFicheirosINSS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFicheirosINSS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFicheirosINSS.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFicheirosINSS.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGFicheirosINSS.Size = New System.Drawing.Size(951, 358)
        Me.DGFicheirosINSS.TabIndex = 0
        Me.DGFicheirosINSS.UseInternalPaging = False
        '
        'dgtINSS
        '
        Me.dgtINSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtINSS.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtINSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtINSS.HeaderText = "INSS"
        Me.dgtINSS.Name = "dgtINSS"
        Me.dgtINSS.ReadOnly = True
        Me.dgtINSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtINSS.Width = 101
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 335
        '
        'dgtDias
        '
        Me.dgtDias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDias.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDias.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDias.HeaderText = "Dias"
        Me.dgtDias.Name = "dgtDias"
        Me.dgtDias.ReadOnly = True
        Me.dgtDias.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDias.Width = 40
        '
        'dgtRemuneracao
        '
        Me.dgtRemuneracao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRemuneracao.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtRemuneracao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemuneracao.HeaderText = "Remuneração"
        Me.dgtRemuneracao.Name = "dgtRemuneracao"
        Me.dgtRemuneracao.ReadOnly = True
        Me.dgtRemuneracao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemuneracao.Width = 101
        '
        'dgtComissao
        '
        Me.dgtComissao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtComissao.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtComissao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtComissao.HeaderText = "Comissão/Bónus"
        Me.dgtComissao.Name = "dgtComissao"
        Me.dgtComissao.ReadOnly = True
        Me.dgtComissao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtComissao.Width = 101
        '
        'dgtSubFerias
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSubFerias.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtSubFerias.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSubFerias.HeaderText = "Sub. Férias"
        Me.dgtSubFerias.Name = "dgtSubFerias"
        Me.dgtSubFerias.ReadOnly = True
        Me.dgtSubFerias.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSubFerias.Width = 101
        '
        'dgtEvento
        '
        Me.dgtEvento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEvento.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtEvento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEvento.HeaderText = "Evento"
        Me.dgtEvento.Name = "dgtEvento"
        Me.dgtEvento.ReadOnly = True
        Me.dgtEvento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEvento.Width = 45
        '
        'dgtDataEvento
        '
        Me.dgtDataEvento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataEvento.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDataEvento.HeaderText = "Data Evento"
        Me.dgtDataEvento.Name = "dgtDataEvento"
        Me.dgtDataEvento.ReadOnly = True
        Me.dgtDataEvento.Width = 90
        '
        'txtTotalRemuneracao
        '
        Me.txtTotalRemuneracao.AllowDrag = False
        Me.txtTotalRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemuneracao.CustomStyle = "Masked"
        Me.txtTotalRemuneracao.Enabled = False
        Me.txtTotalRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemuneracao.Location = New System.Drawing.Point(476, 422)
        Me.txtTotalRemuneracao.Name = "txtTotalRemuneracao"
        Me.txtTotalRemuneracao.ReadOnly = True
        Me.txtTotalRemuneracao.Size = New System.Drawing.Size(103, 20)
        Me.txtTotalRemuneracao.TabIndex = 1
        Me.txtTotalRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtTotalFerias)
        Me.Panel1.Controls.Add(Me.txtTotalComissao)
        Me.Panel1.Controls.Add(Me.cmbTipoEvento)
        Me.Panel1.Controls.Add(Panel2)
        Me.Panel1.Controls.Add(Me.cmbNome)
        Me.Panel1.Controls.Add(Me.txtTotalRemuneracao)
        Me.Panel1.Controls.Add(Me.btNovoFicheiroINSS)
        Me.Panel1.Controls.Add(Label8)
        Me.Panel1.Controls.Add(Me.btApagarFicheiroINSS)
        Me.Panel1.Controls.Add(Me.DGFicheirosINSS)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(964, 452)
        Me.Panel1.TabIndex = 1
        '
        'txtTotalFerias
        '
        Me.txtTotalFerias.AllowDrag = False
        Me.txtTotalFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFerias.CustomStyle = "Masked"
        Me.txtTotalFerias.Enabled = False
        Me.txtTotalFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalFerias.Location = New System.Drawing.Point(681, 422)
        Me.txtTotalFerias.Name = "txtTotalFerias"
        Me.txtTotalFerias.ReadOnly = True
        Me.txtTotalFerias.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalFerias.TabIndex = 1
        Me.txtTotalFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalComissao
        '
        Me.txtTotalComissao.AllowDrag = False
        Me.txtTotalComissao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalComissao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalComissao.CustomStyle = "Masked"
        Me.txtTotalComissao.Enabled = False
        Me.txtTotalComissao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalComissao.Location = New System.Drawing.Point(580, 422)
        Me.txtTotalComissao.Name = "txtTotalComissao"
        Me.txtTotalComissao.ReadOnly = True
        Me.txtTotalComissao.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalComissao.TabIndex = 1
        Me.txtTotalComissao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'MenuINSS
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(964, 452)
        Panel2.ResumeLayout(False)
        CType(Me.DGFicheirosINSS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGFicheirosINSS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtINSS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtComissao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btGerarFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoFicheiroINSS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarFicheiroINSS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtRemuneracao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEvento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtSubFerias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalRemuneracao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbNome As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbTipoEvento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtDataEvento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalFerias As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalComissao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtINSS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
End Class
