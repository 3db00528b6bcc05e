<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAuxilioRetroativosTaxaReducao
    Inherits InovarMais.Core.Web.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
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
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btAplicar = New Gizmox.WebGUI.Forms.Button()
        Me.btAtualizarJaProcessados = New Gizmox.WebGUI.Forms.Button()
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimentoR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSFN = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSFNR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDoenca = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDoencaR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSuplementos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSuplementosR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtGratificacoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtGratificacoesR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.linkL = New Gizmox.WebGUI.Forms.LinkLabel()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(276, 8)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(122, 23)
        Label2.TabIndex = 0
        Label2.Text = "VENCIMENTO"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(398, 8)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(122, 23)
        Label3.TabIndex = 0
        Label3.Text = "SUB. NATAL"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(520, 8)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(122, 23)
        Label1.TabIndex = 0
        Label1.Text = "DOENÇA"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(642, 8)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(122, 23)
        Label4.TabIndex = 0
        Label4.Text = "SUPLEMENTOS"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(764, 8)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(122, 23)
        Label5.TabIndex = 0
        Label5.Text = "GRATIFICAÇÕES"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdExcel
        '
        Me.CmdExcel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdExcel.BackColor = System.Drawing.Color.White
        Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdExcel.Location = New System.Drawing.Point(929, 351)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(23, 26)
        Me.CmdExcel.TabIndex = 0
        Me.CmdExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.CmdExcel, "Gerar Ficheiro Excel")
        '
        'btAplicar
        '
        Me.btAplicar.BackColor = System.Drawing.Color.Orange
        Me.btAplicar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAplicar.ForeColor = System.Drawing.Color.White
        Me.btAplicar.Location = New System.Drawing.Point(9, 6)
        Me.btAplicar.Name = "btAplicar"
        Me.btAplicar.Size = New System.Drawing.Size(184, 25)
        Me.btAplicar.TabIndex = 0
        Me.btAplicar.Text = "Aplicar Valores Retroativos"
        Me.ToolTip1.SetToolTip(Me.btAplicar, "Aplicar estes valores ao vencimento atual")
        Me.btAplicar.Visible = False
        '
        'btAtualizarJaProcessados
        '
        Me.btAtualizarJaProcessados.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btAtualizarJaProcessados.BackColor = System.Drawing.Color.White
        Me.btAtualizarJaProcessados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtualizarJaProcessados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAtualizarJaProcessados.Location = New System.Drawing.Point(243, 6)
        Me.btAtualizarJaProcessados.Name = "btAtualizarJaProcessados"
        Me.btAtualizarJaProcessados.Size = New System.Drawing.Size(23, 26)
        Me.btAtualizarJaProcessados.TabIndex = 0
        Me.btAtualizarJaProcessados.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btAtualizarJaProcessados, "Atualizar lista de vencimentos já processados")
        '
        'DGAbonos
        '
        Me.DGAbonos.AllowDrag = False
        Me.DGAbonos.AllowUserToAddRows = False
        Me.DGAbonos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAbonos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAbonos.BackgroundColor = System.Drawing.Color.White
        Me.DGAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGAbonos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAbonos.ColumnHeadersHeight = 26
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtFF, Me.dgtVencimento, Me.dgtVencimentoR, Me.dgtSFN, Me.dgtSFNR, Me.dgtDoenca, Me.dgtDoencaR, Me.dgtSuplementos, Me.dgtSuplementosR, Me.dgtGratificacoes, Me.dgtGratificacoesR, Me.dgtTotal})
        Me.DGAbonos.DisableNavigation = True
        Me.DGAbonos.ItemsPerPage = 17
        Me.DGAbonos.Location = New System.Drawing.Point(0, 31)
        Me.DGAbonos.MultiSelect = False
        Me.DGAbonos.Name = "DGAbonos"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.Size = New System.Drawing.Size(952, 316)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 60
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 190
        '
        'dgtFF
        '
        Me.dgtFF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFF.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtFF.HeaderText = "FF"
        Me.dgtFF.Name = "dgtFF"
        Me.dgtFF.ReadOnly = True
        Me.dgtFF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFF.Width = 30
        '
        'dgtVencimento
        '
        Me.dgtVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtVencimento.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtVencimento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtVencimento.HeaderText = "Anterior"
        Me.dgtVencimento.Name = "dgtVencimento"
        Me.dgtVencimento.ReadOnly = True
        Me.dgtVencimento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtVencimento.Width = 60
        '
        'dgtVencimentoR
        '
        Me.dgtVencimentoR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVencimentoR.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtVencimentoR.HeaderText = "Retro."
        Me.dgtVencimentoR.Name = "dgtVencimentoR"
        Me.dgtVencimentoR.ReadOnly = True
        Me.dgtVencimentoR.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtVencimentoR.Width = 60
        '
        'dgtSFN
        '
        Me.dgtSFN.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSFN.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtSFN.HeaderText = "Anterior"
        Me.dgtSFN.Name = "dgtSFN"
        Me.dgtSFN.ReadOnly = True
        Me.dgtSFN.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSFN.Width = 60
        '
        'dgtSFNR
        '
        Me.dgtSFNR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSFNR.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtSFNR.HeaderText = "Retro."
        Me.dgtSFNR.Name = "dgtSFNR"
        Me.dgtSFNR.ReadOnly = True
        Me.dgtSFNR.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSFNR.Width = 60
        '
        'dgtDoenca
        '
        Me.dgtDoenca.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDoenca.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtDoenca.HeaderText = "Anterior"
        Me.dgtDoenca.Name = "dgtDoenca"
        Me.dgtDoenca.ReadOnly = True
        Me.dgtDoenca.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDoenca.Width = 60
        '
        'dgtDoencaR
        '
        Me.dgtDoencaR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDoencaR.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDoencaR.HeaderText = "Retro."
        Me.dgtDoencaR.Name = "dgtDoencaR"
        Me.dgtDoencaR.ReadOnly = True
        Me.dgtDoencaR.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDoencaR.Width = 60
        '
        'dgtSuplementos
        '
        Me.dgtSuplementos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSuplementos.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtSuplementos.HeaderText = "Anterior"
        Me.dgtSuplementos.Name = "dgtSuplementos"
        Me.dgtSuplementos.ReadOnly = True
        Me.dgtSuplementos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSuplementos.Width = 60
        '
        'dgtSuplementosR
        '
        Me.dgtSuplementosR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.dgtSuplementosR.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtSuplementosR.HeaderText = "Retro."
        Me.dgtSuplementosR.Name = "dgtSuplementosR"
        Me.dgtSuplementosR.ReadOnly = True
        Me.dgtSuplementosR.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSuplementosR.Width = 60
        '
        'dgtGratificacoes
        '
        Me.dgtGratificacoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtGratificacoes.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtGratificacoes.HeaderText = "Anterior"
        Me.dgtGratificacoes.Name = "dgtGratificacoes"
        Me.dgtGratificacoes.ReadOnly = True
        Me.dgtGratificacoes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtGratificacoes.Width = 60
        '
        'dgtGratificacoesR
        '
        Me.dgtGratificacoesR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtGratificacoesR.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtGratificacoesR.HeaderText = "Retro."
        Me.dgtGratificacoesR.Name = "dgtGratificacoesR"
        Me.dgtGratificacoesR.ReadOnly = True
        Me.dgtGratificacoesR.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtGratificacoesR.Width = 60
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotal.Width = 60
        '
        'linkL
        '
        Me.linkL.AutoSize = True
        Me.linkL.ClientMode = False
        Me.linkL.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.linkL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkL.LinkColor = System.Drawing.Color.Blue
        Me.linkL.Location = New System.Drawing.Point(897, 12)
        Me.linkL.Name = "linkL"
        Me.linkL.Size = New System.Drawing.Size(56, 13)
        Me.linkL.TabIndex = 0
        Me.linkL.TabStop = True
        Me.linkL.Text = "Ajuda ?"
        Me.linkL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JAuxilioRetroativosTaxaReducao
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdExcel)
        Me.Controls.Add(Me.linkL)
        Me.Controls.Add(Me.btAtualizarJaProcessados)
        Me.Controls.Add(Me.btAplicar)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.DGAbonos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(955, 382)
        Me.Text = "RETROATIVOS TAXA REDUÇÃO SALARIAL - Setembro 2014"
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGAbonos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSFN As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSFNR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDoenca As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDoencaR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSuplementos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSuplementosR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtGratificacoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtGratificacoesR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencimentoR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtFF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btAplicar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btAtualizarJaProcessados As Gizmox.WebGUI.Forms.Button
    Friend WithEvents linkL As Gizmox.WebGUI.Forms.LinkLabel
End Class
