<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MenuFSE03
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Panel5 As Gizmox.WebGUI.Forms.Panel
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.cmbAnoMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btExportar = New Gizmox.WebGUI.Forms.Button()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtTotalTotal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTaxaSSCGA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorSSCGA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSubRefeicaoDia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSubRefeicaoNumDias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSubRefeicaoTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPOCH = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasMensais = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalImputado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbConta = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtNumLanc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumDocDespesa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataDespesa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbTipoDocumento = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtNumDocPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbTipoPagamento = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel2.Controls.Add(Me.btRecalcular)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Me.cmbAnoMes)
        Panel2.Controls.Add(Me.btnGravar)
        Panel2.Controls.Add(Me.btExportar)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(0, 0)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(1106, 34)
        Panel2.TabIndex = 0
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(293, 5)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 2
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular")
        Me.btRecalcular.Visible = False
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(6, 7)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(73, 23)
        Label3.TabIndex = 0
        Label3.Text = "Ano / Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAnoMes
        '
        Me.cmbAnoMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAnoMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnoMes.Location = New System.Drawing.Point(79, 8)
        Me.cmbAnoMes.MaxDropDownItems = 12
        Me.cmbAnoMes.Name = "cmbAnoMes"
        Me.cmbAnoMes.Size = New System.Drawing.Size(188, 21)
        Me.cmbAnoMes.TabIndex = 1
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(270, 5)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'btExportar
        '
        Me.btExportar.BackColor = System.Drawing.Color.White
        Me.btExportar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExportar.Location = New System.Drawing.Point(317, 5)
        Me.btExportar.Name = "btExportar"
        Me.btExportar.Size = New System.Drawing.Size(23, 25)
        Me.btExportar.TabIndex = 1
        Me.btExportar.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExportar, "Exportar para Excel")
        '
        'lbLog
        '
        Me.lbLog.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(344, 2)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(650, 32)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "()"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Panel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel5.Controls.Add(Label4)
        Panel5.Controls.Add(Label2)
        Panel5.Controls.Add(Label1)
        Panel5.Controls.Add(Me.Panel1)
        Panel5.Controls.Add(Me.DGPessoal)
        Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel5.Location = New System.Drawing.Point(0, 34)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(1106, 356)
        Panel5.TabIndex = 0
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(743, 3)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(361, 23)
        Label4.TabIndex = 0
        Label4.Text = "Contabilidade"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(332, 3)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(147, 23)
        Label2.TabIndex = 0
        Label2.Text = "Sub. Refeição Mensal"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(242, 3)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(91, 23)
        Label1.TabIndex = 0
        Label1.Text = "CGA/SS"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtTotalTotal)
        Me.Panel1.Controls.Add(Label13)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 331)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1106, 25)
        Me.Panel1.TabIndex = 2
        '
        'txtTotalTotal
        '
        Me.txtTotalTotal.AllowDrag = False
        Me.txtTotalTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalTotal.CustomStyle = "Masked"
        Me.txtTotalTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalTotal.Location = New System.Drawing.Point(615, 3)
        Me.txtTotalTotal.Name = "txtTotalTotal"
        Me.txtTotalTotal.ReadOnly = True
        Me.txtTotalTotal.Size = New System.Drawing.Size(82, 20)
        Me.txtTotalTotal.TabIndex = 1
        Me.txtTotalTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(540, 2)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(71, 21)
        Label13.TabIndex = 0
        Label13.Text = "TOTAL"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGPessoal.ColumnHeadersHeight = 35
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNome, Me.dgtVencimento, Me.dgtTaxaSSCGA, Me.dgtValorSSCGA, Me.dgtSubRefeicaoDia, Me.dgtSubRefeicaoNumDias, Me.dgtSubRefeicaoTotal, Me.dgtHorasVencimento, Me.dgtPOCH, Me.dgtHorasMensais, Me.dgtTotalImputado, Me.dgtTipo, Me.dgtCmbConta, Me.dgtNumLanc, Me.dgtNumDocDespesa, Me.dgtDataDespesa, Me.dgtCmbTipoDocumento, Me.dgtNumDocPagamento, Me.dgtDataPagamento, Me.dgtCmbTipoPagamento})
        Me.DGPessoal.Location = New System.Drawing.Point(0, 25)
        Me.DGPessoal.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.Size = New System.Drawing.Size(1105, 305)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.Frozen = True
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 185
        '
        'dgtVencimento
        '
        Me.dgtVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtVencimento.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtVencimento.Frozen = True
        Me.dgtVencimento.HeaderText = "Venc."
        Me.dgtVencimento.Name = "dgtVencimento"
        Me.dgtVencimento.Width = 55
        '
        'dgtTaxaSSCGA
        '
        Me.dgtTaxaSSCGA.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTaxaSSCGA.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtTaxaSSCGA.Frozen = True
        Me.dgtTaxaSSCGA.HeaderText = "Taxa"
        Me.dgtTaxaSSCGA.Name = "dgtTaxaSSCGA"
        Me.dgtTaxaSSCGA.Width = 40
        '
        'dgtValorSSCGA
        '
        Me.dgtValorSSCGA.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtValorSSCGA.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtValorSSCGA.Frozen = True
        Me.dgtValorSSCGA.HeaderText = "Valor"
        Me.dgtValorSSCGA.Name = "dgtValorSSCGA"
        Me.dgtValorSSCGA.ReadOnly = True
        Me.dgtValorSSCGA.Width = 50
        '
        'dgtSubRefeicaoDia
        '
        Me.dgtSubRefeicaoDia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtSubRefeicaoDia.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtSubRefeicaoDia.Frozen = True
        Me.dgtSubRefeicaoDia.HeaderText = "Subsidio dia"
        Me.dgtSubRefeicaoDia.Name = "dgtSubRefeicaoDia"
        Me.dgtSubRefeicaoDia.Width = 60
        '
        'dgtSubRefeicaoNumDias
        '
        Me.dgtSubRefeicaoNumDias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSubRefeicaoNumDias.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtSubRefeicaoNumDias.Frozen = True
        Me.dgtSubRefeicaoNumDias.HeaderText = "Nº dias"
        Me.dgtSubRefeicaoNumDias.Name = "dgtSubRefeicaoNumDias"
        Me.dgtSubRefeicaoNumDias.Width = 40
        '
        'dgtSubRefeicaoTotal
        '
        Me.dgtSubRefeicaoTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtSubRefeicaoTotal.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtSubRefeicaoTotal.Frozen = True
        Me.dgtSubRefeicaoTotal.HeaderText = "Total"
        Me.dgtSubRefeicaoTotal.Name = "dgtSubRefeicaoTotal"
        Me.dgtSubRefeicaoTotal.ReadOnly = True
        Me.dgtSubRefeicaoTotal.Width = 45
        '
        'dgtHorasVencimento
        '
        Me.dgtHorasVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasVencimento.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtHorasVencimento.Frozen = True
        Me.dgtHorasVencimento.HeaderText = "Horas"
        Me.dgtHorasVencimento.Name = "dgtHorasVencimento"
        Me.dgtHorasVencimento.Width = 45
        '
        'dgtPOCH
        '
        Me.dgtPOCH.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtPOCH.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtPOCH.Frozen = True
        Me.dgtPOCH.HeaderText = "C/H POCH"
        Me.dgtPOCH.Name = "dgtPOCH"
        Me.dgtPOCH.Width = 50
        '
        'dgtHorasMensais
        '
        Me.dgtHorasMensais.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasMensais.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtHorasMensais.Frozen = True
        Me.dgtHorasMensais.HeaderText = "Horas Mensais"
        Me.dgtHorasMensais.Name = "dgtHorasMensais"
        Me.dgtHorasMensais.ReadOnly = True
        Me.dgtHorasMensais.Width = 60
        '
        'dgtTotalImputado
        '
        Me.dgtTotalImputado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtTotalImputado.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTotalImputado.Frozen = True
        Me.dgtTotalImputado.HeaderText = "Total Imputado"
        Me.dgtTotalImputado.Name = "dgtTotalImputado"
        Me.dgtTotalImputado.ReadOnly = True
        Me.dgtTotalImputado.Width = 70
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtTipo.Frozen = True
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Width = 40
        '
        'dgtCmbConta
        '
        Me.dgtCmbConta.AutoComplete = False
        Me.dgtCmbConta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbConta.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbConta.DropDownWidth = 400
        Me.dgtCmbConta.HeaderText = "Conta"
        Me.dgtCmbConta.MaxDropDownItems = 15
        Me.dgtCmbConta.Name = "dgtCmbConta"
        Me.dgtCmbConta.Width = 70
        '
        'dgtNumLanc
        '
        Me.dgtNumLanc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgtNumLanc.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtNumLanc.HeaderText = "Nº Lanc."
        Me.dgtNumLanc.Name = "dgtNumLanc"
        Me.dgtNumLanc.Width = 50
        '
        'dgtNumDocDespesa
        '
        Me.dgtNumDocDespesa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.NullValue = Nothing
        Me.dgtNumDocDespesa.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtNumDocDespesa.HeaderText = "Nº Despesa"
        Me.dgtNumDocDespesa.Name = "dgtNumDocDespesa"
        Me.dgtNumDocDespesa.Width = 60
        '
        'dgtDataDespesa
        '
        Me.dgtDataDespesa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataDespesa.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtDataDespesa.HeaderText = "Data Despesa"
        Me.dgtDataDespesa.Name = "dgtDataDespesa"
        Me.dgtDataDespesa.Width = 70
        '
        'dgtCmbTipoDocumento
        '
        Me.dgtCmbTipoDocumento.AutoComplete = False
        Me.dgtCmbTipoDocumento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbTipoDocumento.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbTipoDocumento.DropDownWidth = 200
        Me.dgtCmbTipoDocumento.HeaderText = "Tipo Doc."
        Me.dgtCmbTipoDocumento.Name = "dgtCmbTipoDocumento"
        Me.dgtCmbTipoDocumento.Width = 40
        '
        'dgtNumDocPagamento
        '
        Me.dgtNumDocPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.NullValue = Nothing
        Me.dgtNumDocPagamento.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtNumDocPagamento.HeaderText = "Nº Pagam."
        Me.dgtNumDocPagamento.Name = "dgtNumDocPagamento"
        Me.dgtNumDocPagamento.Width = 55
        '
        'dgtDataPagamento
        '
        Me.dgtDataPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataPagamento.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtDataPagamento.HeaderText = "Data Pagam."
        Me.dgtDataPagamento.Name = "dgtDataPagamento"
        Me.dgtDataPagamento.Width = 70
        '
        'dgtCmbTipoPagamento
        '
        Me.dgtCmbTipoPagamento.AutoComplete = False
        Me.dgtCmbTipoPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbTipoPagamento.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbTipoPagamento.DropDownWidth = 200
        Me.dgtCmbTipoPagamento.HeaderText = "Tipo Pagam."
        Me.dgtCmbTipoPagamento.Name = "dgtCmbTipoPagamento"
        Me.dgtCmbTipoPagamento.Width = 50
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'MenuFSE03
        '
        Me.Controls.Add(Panel5)
        Me.Controls.Add(Panel2)
        Me.Size = New System.Drawing.Size(1106, 390)
        Panel2.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btExportar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtVencimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTaxaSSCGA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSubRefeicaoDia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSubRefeicaoNumDias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSubRefeicaoTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPOCH As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasMensais As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalImputado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorSSCGA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtTotalTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbAnoMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtHorasVencimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCmbConta As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtNumLanc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumDocDespesa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataDespesa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCmbTipoDocumento As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtNumDocPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCmbTipoPagamento As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
End Class
