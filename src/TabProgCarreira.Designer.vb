<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabProgCarreira
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim lbnc As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btNovo = New Gizmox.WebGUI.Forms.Button()
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.btVencimentosDez2019 = New Gizmox.WebGUI.Forms.Button()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TxtNumeroProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkAtivos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbGravacao = New Gizmox.WebGUI.Forms.Label()
        Me.DGProgressao = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtchkAtivoVencimento = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocumento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndiceAnterior = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataEscalaoAnterior = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimentoBase = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndiceNovo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataEscalaoAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtJaneiro18 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSetembro18 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMaio19 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDez19 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblSitAtual = New Gizmox.WebGUI.Forms.Label()
        Me.ContextMenuExcel = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.TSContMenuListagemExcel = New Gizmox.WebGUI.Forms.MenuItem()
        Me.TSContMenuRetroativo = New Gizmox.WebGUI.Forms.MenuItem()
        Me.LinkLabel1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        lbnc = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGProgressao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbnc
        '
        lbnc.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lbnc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbnc.ForeColor = System.Drawing.Color.White
        lbnc.Location = New System.Drawing.Point(20, 17)
        lbnc.Name = "Label10"
        lbnc.Size = New System.Drawing.Size(119, 22)
        lbnc.TabIndex = 3
        lbnc.Text = "Concurso"
        lbnc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btNovo
        '
        Me.btNovo.BackColor = System.Drawing.Color.White
        Me.btNovo.CustomTemplate = "BtAdicionar_Style"
        Me.btNovo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovo.Location = New System.Drawing.Point(209, 59)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(23, 25)
        Me.btNovo.TabIndex = 1
        Me.btNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovo, "Inserir Docentes/Funcionários")
        '
        'btApagar
        '
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagar.Location = New System.Drawing.Point(231, 59)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(23, 25)
        Me.btApagar.TabIndex = 1
        Me.btApagar.Text = "x"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar Registo")
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(186, 59)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'btExcel
        '
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(65, 59)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(45, 25)
        Me.btExcel.TabIndex = 0
        Me.btExcel.Text = "Excel"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar para Excel")
        '
        'btVencimentosDez2019
        '
        Me.btVencimentosDez2019.BackColor = System.Drawing.Color.White
        Me.btVencimentosDez2019.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVencimentosDez2019.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVencimentosDez2019.Location = New System.Drawing.Point(680, 35)
        Me.btVencimentosDez2019.Name = "btVencimentosDez2019"
        Me.btVencimentosDez2019.Size = New System.Drawing.Size(119, 21)
        Me.btVencimentosDez2019.TabIndex = 0
        Me.btVencimentosDez2019.Text = "Venc. Dezembro"
        Me.ToolTip1.SetToolTip(Me.btVencimentosDez2019, "Verificar vencimentos de Dezembro de 2019")
        Me.btVencimentosDez2019.Visible = False
        '
        'chkTodos
        '
        Me.chkTodos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(4, 56)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(14, 15)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Marcar / Desmarcar todos")
        '
        'TxtNumeroProcesso
        '
        Me.TxtNumeroProcesso.AllowDrag = False
        Me.TxtNumeroProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtNumeroProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.TxtNumeroProcesso.ForeColor = System.Drawing.Color.Gray
        Me.TxtNumeroProcesso.Location = New System.Drawing.Point(60, 5)
        Me.TxtNumeroProcesso.Name = "TxtNumeroProcesso"
        Me.TxtNumeroProcesso.Size = New System.Drawing.Size(272, 20)
        Me.TxtNumeroProcesso.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TxtNumeroProcesso, "Procurar por número de processo ou nome")
        '
        'chkAtivos
        '
        Me.chkAtivos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtivos.Location = New System.Drawing.Point(60, 29)
        Me.chkAtivos.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkAtivos.Name = "chkAtivos"
        Me.chkAtivos.Size = New System.Drawing.Size(272, 24)
        Me.chkAtivos.TabIndex = 1
        Me.chkAtivos.Text = "Apenas ativos para processamento de vencimento"
        Me.ToolTip1.SetToolTip(Me.chkAtivos, "Mostrar apenas funcionários com situação ativa de progressão na carreira para efei" &
        "tos de processamento de vencimentos")
        '
        'lbGravacao
        '
        Me.lbGravacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lbGravacao.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGravacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbGravacao.Location = New System.Drawing.Point(349, 2)
        Me.lbGravacao.Name = "lbGravacao"
        Me.lbGravacao.Size = New System.Drawing.Size(451, 23)
        Me.lbGravacao.TabIndex = 0
        Me.lbGravacao.Text = "(Gravado em ....)"
        Me.lbGravacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGProgressao
        '
        Me.DGProgressao.AllowDrag = False
        Me.DGProgressao.AllowUserToAddRows = False
        Me.DGProgressao.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGProgressao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGProgressao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGProgressao.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGProgressao.BackgroundColor = System.Drawing.Color.White
        Me.DGProgressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent, System.Drawing.Color.Gainsboro, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent)
        Me.DGProgressao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGProgressao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGProgressao.ColumnHeadersHeight = 34
        Me.DGProgressao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtchkAtivoVencimento, Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocumento, Me.dgtIndiceAnterior, Me.dgtDataEscalaoAnterior, Me.dgtVencimentoBase, Me.dgtIndiceNovo, Me.dgtDataEscalaoAtual, Me.dgtJaneiro18, Me.dgtSetembro18, Me.dgtMaio19, Me.dgtDez19})
        Me.DGProgressao.Location = New System.Drawing.Point(3, 55)
        Me.DGProgressao.MultiSelect = False
        Me.DGProgressao.Name = "DGProgressao"
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGProgressao.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGProgressao.RowHeadersVisible = False
        Me.DGProgressao.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGProgressao.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGProgressao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGProgressao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGProgressao.Size = New System.Drawing.Size(804, 365)
        Me.DGProgressao.TabIndex = 0
        '
        'dgtchkAtivoVencimento
        '
        Me.dgtchkAtivoVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = False
        Me.dgtchkAtivoVencimento.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtchkAtivoVencimento.HeaderText = "A"
        Me.dgtchkAtivoVencimento.Name = "dgtchkAtivoVencimento"
        Me.dgtchkAtivoVencimento.ToolTipText = "Ativo para processamento de vencimento (rubrica de ""Alterações de Posicionamento " &
        "Remuneratório"")"
        Me.dgtchkAtivoVencimento.Width = 20
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 40
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.Width = 195
        '
        'dgtDocumento
        '
        Me.dgtDocumento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocumento.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDocumento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocumento.HeaderText = "Doc"
        Me.dgtDocumento.Name = "dgtDocumento"
        Me.dgtDocumento.ReadOnly = True
        Me.dgtDocumento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDocumento.Width = 35
        '
        'dgtIndiceAnterior
        '
        Me.dgtIndiceAnterior.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndiceAnterior.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtIndiceAnterior.HeaderText = "Indice"
        Me.dgtIndiceAnterior.Name = "dgtIndiceAnterior"
        Me.dgtIndiceAnterior.ReadOnly = True
        Me.dgtIndiceAnterior.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIndiceAnterior.Width = 42
        '
        'dgtDataEscalaoAnterior
        '
        Me.dgtDataEscalaoAnterior.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataEscalaoAnterior.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDataEscalaoAnterior.HeaderText = "Data"
        Me.dgtDataEscalaoAnterior.Name = "dgtDataEscalaoAnterior"
        Me.dgtDataEscalaoAnterior.ReadOnly = True
        Me.dgtDataEscalaoAnterior.Width = 65
        '
        'dgtVencimentoBase
        '
        Me.dgtVencimentoBase.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVencimentoBase.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtVencimentoBase.HeaderText = "Vencim. Base"
        Me.dgtVencimentoBase.Name = "dgtVencimentoBase"
        Me.dgtVencimentoBase.ReadOnly = True
        Me.dgtVencimentoBase.Width = 70
        '
        'dgtIndiceNovo
        '
        Me.dgtIndiceNovo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndiceNovo.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtIndiceNovo.HeaderText = "Indice"
        Me.dgtIndiceNovo.Name = "dgtIndiceNovo"
        Me.dgtIndiceNovo.ReadOnly = True
        Me.dgtIndiceNovo.Width = 42
        '
        'dgtDataEscalaoAtual
        '
        Me.dgtDataEscalaoAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgtDataEscalaoAtual.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDataEscalaoAtual.HeaderText = "Data"
        Me.dgtDataEscalaoAtual.Name = "dgtDataEscalaoAtual"
        Me.dgtDataEscalaoAtual.Width = 65
        '
        'dgtJaneiro18
        '
        Me.dgtJaneiro18.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.NullValue = Nothing
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtJaneiro18.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtJaneiro18.HeaderText = "Jan. 18 (25%)"
        Me.dgtJaneiro18.Name = "dgtJaneiro18"
        Me.dgtJaneiro18.ReadOnly = True
        Me.dgtJaneiro18.Width = 55
        '
        'dgtSetembro18
        '
        Me.dgtSetembro18.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSetembro18.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtSetembro18.HeaderText = "Set. 18 (50%)"
        Me.dgtSetembro18.Name = "dgtSetembro18"
        Me.dgtSetembro18.ReadOnly = True
        Me.dgtSetembro18.Width = 55
        '
        'dgtMaio19
        '
        Me.dgtMaio19.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.NullValue = Nothing
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtMaio19.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtMaio19.HeaderText = "Mai. 19 (75%)"
        Me.dgtMaio19.Name = "dgtMaio19"
        Me.dgtMaio19.ReadOnly = True
        Me.dgtMaio19.Width = 55
        '
        'dgtDez19
        '
        Me.dgtDez19.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDez19.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtDez19.HeaderText = "Dez. 19 (100%)"
        Me.dgtDez19.Name = "dgtDez19"
        Me.dgtDez19.ReadOnly = True
        Me.dgtDez19.Width = 55
        '
        'lblSitAtual
        '
        Me.lblSitAtual.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSitAtual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSitAtual.ForeColor = System.Drawing.Color.White
        Me.lblSitAtual.Location = New System.Drawing.Point(469, 25)
        Me.lblSitAtual.Name = "lblSitAtual"
        Me.lblSitAtual.Size = New System.Drawing.Size(331, 30)
        Me.lblSitAtual.TabIndex = 3
        Me.lblSitAtual.Text = "Progressão"
        Me.lblSitAtual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ContextMenuExcel
        '
        Me.ContextMenuExcel.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.TSContMenuListagemExcel, Me.TSContMenuRetroativo})
        '
        'TSContMenuListagemExcel
        '
        Me.TSContMenuListagemExcel.Index = 0
        Me.TSContMenuListagemExcel.Text = "Listagem dos Funcionários/Docentes"
        '
        'TSContMenuRetroativo
        '
        Me.TSContMenuRetroativo.Index = 1
        Me.TSContMenuRetroativo.Text = "Retroativos de Vencimentos"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Location = New System.Drawing.Point(419, 38)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(46, 13)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Ajuda ?"
        Me.LinkLabel1.Url = "https://drive.google.com/open?id=HELP_DOCUMENT_ID"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Procurar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabProgCarreira
        '
        Me.Controls.Add(Me.chkAtivos)
        Me.Controls.Add(Me.TxtNumeroProcesso)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.btVencimentosDez2019)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.lbGravacao)
        Me.Controls.Add(Me.btApagar)
        Me.Controls.Add(Me.btNovo)
        Me.Controls.Add(Me.lblSitAtual)
        Me.Controls.Add(Me.DGProgressao)
        Me.Size = New System.Drawing.Size(807, 420)
        CType(Me.DGProgressao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGProgressao As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocumento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIndiceAnterior As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataEscalaoAnterior As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIndiceNovo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataEscalaoAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencimentoBase As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtJaneiro18 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSetembro18 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMaio19 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSitAtual As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbGravacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ContextMenuExcel As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents TSContMenuListagemExcel As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents TSContMenuRetroativo As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents LinkLabel1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents dgtDez19 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btVencimentosDez2019 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtchkAtivoVencimento As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TxtNumeroProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkAtivos As Gizmox.WebGUI.Forms.CheckBox
End Class
