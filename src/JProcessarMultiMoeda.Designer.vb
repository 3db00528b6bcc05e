<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JProcessarMultiMoeda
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
        Dim lblPrefixo As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.btPrimavera = New Gizmox.WebGUI.Forms.Button()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPND = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btProcessar = New Gizmox.WebGUI.Forms.Button()
        Me.btDiferencaVenc = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarRegisto = New Gizmox.WebGUI.Forms.Button()
        Me.txtCambio = New Pessoal.TextBoxComVirgula()
        Me.DGVencimentos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimentoBase = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAbonosMT = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescMT = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorReferencia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtcmbTipoReferencia = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtSFNEuro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSFNMT = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorReferenciaSFN = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtcmbTipoReferenciaSFN = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtVencimentoEuro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimentoMT = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtProcurar = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblTotalVencBase = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalVencEuro = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalVencOutraMoeda = New Gizmox.WebGUI.Forms.Label()
        Me.dtpDataCambio = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.lblTotalFuncionarios = New Gizmox.WebGUI.Forms.Label()
        Me.lblLog = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalAbonosMT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalDescMT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalSFNMT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalSFNEuro = New Gizmox.WebGUI.Forms.Label()
        lblPrefixo = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPrefixo
        '
        lblPrefixo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblPrefixo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPrefixo.Location = New System.Drawing.Point(281, 381)
        lblPrefixo.Name = "lblPrefixo"
        lblPrefixo.Size = New System.Drawing.Size(63, 18)
        lblPrefixo.TabIndex = 0
        lblPrefixo.Text = "Procurar"
        lblPrefixo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        lblPrefixo.Visible = False
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(489, 12)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(109, 20)
        Label2.TabIndex = 0
        Label2.Text = "Proporção €"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(803, 12)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(175, 20)
        Label3.TabIndex = 0
        Label3.Text = "Valores Finais"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(140, 7)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(27, 18)
        Label6.TabIndex = 0
        Label6.Text = "Dia"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(706, 12)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(95, 20)
        Label1.TabIndex = 0
        Label1.Text = "Prop. SFN €"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(12, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Cambio X"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btPrimavera
        '
        Me.btPrimavera.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btPrimavera.BackColor = System.Drawing.Color.White
        Me.btPrimavera.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrimavera.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btPrimavera.Location = New System.Drawing.Point(51, 398)
        Me.btPrimavera.Name = "btPrimavera"
        Me.btPrimavera.Size = New System.Drawing.Size(87, 25)
        Me.btPrimavera.TabIndex = 0
        Me.btPrimavera.Text = "Primavera"
        Me.ToolTip1.SetToolTip(Me.btPrimavera, "Exportar para Excel os dados enviados para o Primavera")
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(3, 398)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(45, 25)
        Me.btExcel.TabIndex = 0
        Me.btExcel.Text = "Excel"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar para Excel")
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(956, 398)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'chkPD
        '
        Me.chkPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPD.Location = New System.Drawing.Point(197, 381)
        Me.chkPD.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPD.Name = "chkPD"
        Me.chkPD.Size = New System.Drawing.Size(32, 24)
        Me.chkPD.TabIndex = 1
        Me.chkPD.Text = "D"
        Me.ToolTip1.SetToolTip(Me.chkPD, "Mostrar apenas Docentes")
        Me.chkPD.Visible = False
        '
        'chkPND
        '
        Me.chkPND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPND.Location = New System.Drawing.Point(229, 381)
        Me.chkPND.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPND.Name = "chkPND"
        Me.chkPND.Size = New System.Drawing.Size(41, 24)
        Me.chkPND.TabIndex = 1
        Me.chkPND.Text = "ND"
        Me.ToolTip1.SetToolTip(Me.chkPND, "Mostrar apenas Não Docentes")
        Me.chkPND.Visible = False
        '
        'btProcessar
        '
        Me.btProcessar.BackColor = System.Drawing.Color.White
        Me.btProcessar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcessar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btProcessar.Location = New System.Drawing.Point(256, 4)
        Me.btProcessar.Name = "btProcessar"
        Me.btProcessar.Size = New System.Drawing.Size(23, 25)
        Me.btProcessar.TabIndex = 0
        Me.btProcessar.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btProcessar, "Processar Valores")
        '
        'btDiferencaVenc
        '
        Me.btDiferencaVenc.BackColor = System.Drawing.Color.OrangeRed
        Me.btDiferencaVenc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDiferencaVenc.ForeColor = System.Drawing.Color.White
        Me.btDiferencaVenc.Location = New System.Drawing.Point(284, 4)
        Me.btDiferencaVenc.Name = "btDiferencaVenc"
        Me.btDiferencaVenc.Size = New System.Drawing.Size(31, 25)
        Me.btDiferencaVenc.TabIndex = 0
        Me.btDiferencaVenc.Tag = "1"
        Me.btDiferencaVenc.Text = "Dif"
        Me.ToolTip1.SetToolTip(Me.btDiferencaVenc, "Diferenças de Vencimentos")
        Me.btDiferencaVenc.Visible = False
        '
        'btApagarRegisto
        '
        Me.btApagarRegisto.BackColor = System.Drawing.Color.White
        Me.btApagarRegisto.CustomTemplate = "BtApagar_Style"
        Me.btApagarRegisto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarRegisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarRegisto.Location = New System.Drawing.Point(941, 34)
        Me.btApagarRegisto.Name = "btApagarRegisto"
        Me.btApagarRegisto.Size = New System.Drawing.Size(23, 25)
        Me.btApagarRegisto.TabIndex = 1
        Me.btApagarRegisto.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarRegisto, "Apagar Registo")
        '
        'txtCambio
        '
        Me.txtCambio.AllowDrag = False
        Me.txtCambio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtCambio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCambio.ForeColor = System.Drawing.Color.DimGray
        Me.txtCambio.Location = New System.Drawing.Point(88, 7)
        Me.txtCambio.MaxLength = 10
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.Size = New System.Drawing.Size(48, 20)
        Me.txtCambio.TabIndex = 0
        Me.txtCambio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DGVencimentos
        '
        Me.DGVencimentos.AllowDrag = False
        Me.DGVencimentos.AllowUserToAddRows = False
        Me.DGVencimentos.AllowUserToDeleteRows = False
        Me.DGVencimentos.AllowUserToResizeColumns = False
        Me.DGVencimentos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGVencimentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.DGVencimentos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGVencimentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVencimentos.ColumnHeadersHeight = 26
        Me.DGVencimentos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocente, Me.dgtVencimentoBase, Me.dgtAbonosMT, Me.dgtDescMT, Me.dgtValorReferencia, Me.dgtcmbTipoReferencia, Me.dgtSFNEuro, Me.dgtSFNMT, Me.dgtValorReferenciaSFN, Me.dgtcmbTipoReferenciaSFN, Me.dgtVencimentoEuro, Me.dgtVencimentoMT})
        Me.DGVencimentos.ItemsPerPage = 100
        Me.DGVencimentos.Location = New System.Drawing.Point(4, 33)
        Me.DGVencimentos.MultiSelect = False
        Me.DGVencimentos.Name = "DGVencimentos"
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGVencimentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVencimentos.RowHeadersVisible = False
        Me.DGVencimentos.RowHeadersWidth = 50
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGVencimentos.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVencimentos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGVencimentos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGVencimentos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVencimentos.Size = New System.Drawing.Size(973, 317)
        Me.DGVencimentos.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 45
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 190
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDocente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocente.HeaderText = "Doc"
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDocente.Width = 30
        '
        'dgtVencimentoBase
        '
        Me.dgtVencimentoBase.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtVencimentoBase.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtVencimentoBase.HeaderText = "Vencim. €"
        Me.dgtVencimentoBase.Name = "dgtVencimentoBase"
        Me.dgtVencimentoBase.ReadOnly = True
        Me.dgtVencimentoBase.Width = 70
        '
        'dgtAbonosMT
        '
        Me.dgtAbonosMT.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAbonosMT.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtAbonosMT.HeaderText = "Abonos X"
        Me.dgtAbonosMT.Name = "dgtAbonosMT"
        Me.dgtAbonosMT.ReadOnly = True
        Me.dgtAbonosMT.Width = 80
        '
        'dgtDescMT
        '
        Me.dgtDescMT.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescMT.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDescMT.HeaderText = "Desc. X"
        Me.dgtDescMT.Name = "dgtDescMT"
        Me.dgtDescMT.ReadOnly = True
        Me.dgtDescMT.Width = 70
        '
        'dgtValorReferencia
        '
        Me.dgtValorReferencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorReferencia.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtValorReferencia.HeaderText = "Valor"
        Me.dgtValorReferencia.Name = "dgtValorReferencia"
        Me.dgtValorReferencia.Width = 55
        '
        'dgtcmbTipoReferencia
        '
        Me.dgtcmbTipoReferencia.AutoComplete = False
        Me.dgtcmbTipoReferencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtcmbTipoReferencia.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtcmbTipoReferencia.HeaderText = "Tipo"
        Me.dgtcmbTipoReferencia.Name = "dgtcmbTipoReferencia"
        Me.dgtcmbTipoReferencia.Width = 50
        '
        'dgtSFNEuro
        '
        Me.dgtSFNEuro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSFNEuro.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtSFNEuro.HeaderText = "SFN €"
        Me.dgtSFNEuro.Name = "dgtSFNEuro"
        Me.dgtSFNEuro.ReadOnly = True
        Me.dgtSFNEuro.Width = 50
        '
        'dgtSFNMT
        '
        Me.dgtSFNMT.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSFNMT.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtSFNMT.HeaderText = "SFN X"
        Me.dgtSFNMT.Name = "dgtSFNMT"
        Me.dgtSFNMT.ReadOnly = True
        Me.dgtSFNMT.Width = 60
        '
        'dgtValorReferenciaSFN
        '
        Me.dgtValorReferenciaSFN.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorReferenciaSFN.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtValorReferenciaSFN.HeaderText = "Valor"
        Me.dgtValorReferenciaSFN.Name = "dgtValorReferenciaSFN"
        Me.dgtValorReferenciaSFN.Width = 45
        '
        'dgtcmbTipoReferenciaSFN
        '
        Me.dgtcmbTipoReferenciaSFN.AutoComplete = False
        Me.dgtcmbTipoReferenciaSFN.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtcmbTipoReferenciaSFN.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtcmbTipoReferenciaSFN.HeaderText = "Tipo"
        Me.dgtcmbTipoReferenciaSFN.Name = "dgtcmbTipoReferenciaSFN"
        Me.dgtcmbTipoReferenciaSFN.Width = 50
        '
        'dgtVencimentoEuro
        '
        Me.dgtVencimentoEuro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        Me.dgtVencimentoEuro.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtVencimentoEuro.HeaderText = "Vencim. €"
        Me.dgtVencimentoEuro.Name = "dgtVencimentoEuro"
        Me.dgtVencimentoEuro.Width = 70
        '
        'dgtVencimentoMT
        '
        Me.dgtVencimentoMT.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.NullValue = Nothing
        Me.dgtVencimentoMT.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtVencimentoMT.HeaderText = "Vencim. X"
        Me.dgtVencimentoMT.Name = "dgtVencimentoMT"
        Me.dgtVencimentoMT.Width = 90
        '
        'txtProcurar
        '
        Me.txtProcurar.AllowDrag = False
        Me.txtProcurar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtProcurar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcurar.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcurar.Location = New System.Drawing.Point(347, 381)
        Me.txtProcurar.MaxLength = 10
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(66, 20)
        Me.txtProcurar.TabIndex = 0
        Me.txtProcurar.Visible = False
        '
        'lblTotalVencBase
        '
        Me.lblTotalVencBase.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalVencBase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVencBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalVencBase.Location = New System.Drawing.Point(265, 351)
        Me.lblTotalVencBase.Name = "lblTotalVencBase"
        Me.lblTotalVencBase.Size = New System.Drawing.Size(72, 20)
        Me.lblTotalVencBase.TabIndex = 0
        Me.lblTotalVencBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalVencEuro
        '
        Me.lblTotalVencEuro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalVencEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVencEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalVencEuro.Location = New System.Drawing.Point(791, 351)
        Me.lblTotalVencEuro.Name = "lblTotalVencEuro"
        Me.lblTotalVencEuro.Size = New System.Drawing.Size(78, 20)
        Me.lblTotalVencEuro.TabIndex = 0
        Me.lblTotalVencEuro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalVencOutraMoeda
        '
        Me.lblTotalVencOutraMoeda.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalVencOutraMoeda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVencOutraMoeda.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalVencOutraMoeda.Location = New System.Drawing.Point(868, 351)
        Me.lblTotalVencOutraMoeda.Name = "lblTotalVencOutraMoeda"
        Me.lblTotalVencOutraMoeda.Size = New System.Drawing.Size(92, 20)
        Me.lblTotalVencOutraMoeda.TabIndex = 0
        Me.lblTotalVencOutraMoeda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDataCambio
        '
        Me.dtpDataCambio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataCambio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataCambio.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDataCambio.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataCambio.ForeColor = System.Drawing.Color.Gray
        Me.dtpDataCambio.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataCambio.Location = New System.Drawing.Point(167, 7)
        Me.dtpDataCambio.Name = "dtpDataCambio"
        Me.dtpDataCambio.Size = New System.Drawing.Size(84, 21)
        Me.dtpDataCambio.TabIndex = 0
        '
        'lblTotalFuncionarios
        '
        Me.lblTotalFuncionarios.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuncionarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalFuncionarios.Location = New System.Drawing.Point(10, 354)
        Me.lblTotalFuncionarios.Name = "lblTotalFuncionarios"
        Me.lblTotalFuncionarios.Size = New System.Drawing.Size(248, 34)
        Me.lblTotalFuncionarios.TabIndex = 0
        Me.lblTotalFuncionarios.Text = "()"
        Me.lblTotalFuncionarios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLog
        '
        Me.lblLog.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblLog.Location = New System.Drawing.Point(509, 377)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(449, 21)
        Me.lblLog.TabIndex = 0
        Me.lblLog.Text = "()"
        Me.lblLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalAbonosMT
        '
        Me.lblTotalAbonosMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalAbonosMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAbonosMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalAbonosMT.Location = New System.Drawing.Point(336, 351)
        Me.lblTotalAbonosMT.Name = "lblTotalAbonosMT"
        Me.lblTotalAbonosMT.Size = New System.Drawing.Size(81, 20)
        Me.lblTotalAbonosMT.TabIndex = 0
        Me.lblTotalAbonosMT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDescMT
        '
        Me.lblTotalDescMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalDescMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDescMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalDescMT.Location = New System.Drawing.Point(416, 351)
        Me.lblTotalDescMT.Name = "lblTotalDescMT"
        Me.lblTotalDescMT.Size = New System.Drawing.Size(76, 20)
        Me.lblTotalDescMT.TabIndex = 0
        Me.lblTotalDescMT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalSFNMT
        '
        Me.lblTotalSFNMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalSFNMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSFNMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalSFNMT.Location = New System.Drawing.Point(631, 351)
        Me.lblTotalSFNMT.Name = "lblTotalSFNMT"
        Me.lblTotalSFNMT.Size = New System.Drawing.Size(72, 20)
        Me.lblTotalSFNMT.TabIndex = 0
        Me.lblTotalSFNMT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalSFNEuro
        '
        Me.lblTotalSFNEuro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalSFNEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSFNEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalSFNEuro.Location = New System.Drawing.Point(569, 351)
        Me.lblTotalSFNEuro.Name = "lblTotalSFNEuro"
        Me.lblTotalSFNEuro.Size = New System.Drawing.Size(63, 20)
        Me.lblTotalSFNEuro.TabIndex = 0
        Me.lblTotalSFNEuro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JProcessarMultiMoeda
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btPrimavera)
        Me.Controls.Add(Me.lblTotalSFNEuro)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.lblTotalSFNMT)
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.btApagarRegisto)
        Me.Controls.Add(Me.lblTotalDescMT)
        Me.Controls.Add(Me.lblTotalAbonosMT)
        Me.Controls.Add(Me.lblLog)
        Me.Controls.Add(Me.lblTotalFuncionarios)
        Me.Controls.Add(Me.btDiferencaVenc)
        Me.Controls.Add(Me.btProcessar)
        Me.Controls.Add(Me.dtpDataCambio)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.txtCambio)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTotalVencOutraMoeda)
        Me.Controls.Add(Me.lblTotalVencEuro)
        Me.Controls.Add(Me.lblTotalVencBase)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtProcurar)
        Me.Controls.Add(lblPrefixo)
        Me.Controls.Add(Me.chkPND)
        Me.Controls.Add(Me.chkPD)
        Me.Controls.Add(Me.DGVencimentos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(981, 427)
        Me.Text = "VENCIMENTOS ..."
        CType(Me.DGVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGVencimentos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkPD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPND As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtProcurar As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtVencimentoBase As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalVencBase As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalVencEuro As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalVencOutraMoeda As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtCambio As Pessoal.TextBoxComVirgula
    Friend WithEvents dgtValorReferencia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtcmbTipoReferencia As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtVencimentoEuro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencimentoMT As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtpDataCambio As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents btProcessar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btDiferencaVenc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblTotalFuncionarios As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtAbonosMT As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescMT As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalAbonosMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalDescMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btApagarRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtSFNEuro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSFNMT As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorReferenciaSFN As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtcmbTipoReferenciaSFN As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents lblTotalSFNMT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalSFNEuro As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btPrimavera As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
End Class
