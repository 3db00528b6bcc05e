<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRelFuncMudarFF
    Inherits InovarMais.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.cmbAtividade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbTipoEntPatronal = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtMontanteImputar = New Pessoal.TextBoxComVirgula()
        Me.DGFuncionarios = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAtividade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipoEP = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorIliquido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEntPatronal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtChkImputar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtTotalIliquido = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalEntPatronal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalFinal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblMontante = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbAtividade
        '
        Me.cmbAtividade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAtividade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAtividade.Location = New System.Drawing.Point(345, 10)
        Me.cmbAtividade.Name = "cmbAtividade"
        Me.cmbAtividade.Size = New System.Drawing.Size(46, 21)
        Me.cmbAtividade.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAtividade, "Atividade")
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(700, 418)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 2
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(678, 10)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(23, 24)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar Todos")
        '
        'cmbTipoEntPatronal
        '
        Me.cmbTipoEntPatronal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoEntPatronal.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoEntPatronal.Location = New System.Drawing.Point(392, 10)
        Me.cmbTipoEntPatronal.Name = "cmbTipoEntPatronal"
        Me.cmbTipoEntPatronal.Size = New System.Drawing.Size(48, 21)
        Me.cmbTipoEntPatronal.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbTipoEntPatronal, "Tipo de Entidade Patronal")
        '
        'txtMontanteImputar
        '
        Me.txtMontanteImputar.AllowDrag = False
        Me.txtMontanteImputar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtMontanteImputar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMontanteImputar.ForeColor = System.Drawing.Color.DimGray
        Me.txtMontanteImputar.Location = New System.Drawing.Point(136, 5)
        Me.txtMontanteImputar.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMontanteImputar.Name = "txtMontanteImputar"
        Me.txtMontanteImputar.Size = New System.Drawing.Size(82, 20)
        Me.txtMontanteImputar.TabIndex = 0
        Me.txtMontanteImputar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMontanteImputar, "Depois de introduzir o montante faça ""enter""")
        '
        'DGFuncionarios
        '
        Me.DGFuncionarios.AllowDrag = False
        Me.DGFuncionarios.AllowUserToAddRows = False
        Me.DGFuncionarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFuncionarios.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGFuncionarios.BackgroundColor = System.Drawing.Color.White
        Me.DGFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGFuncionarios.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGFuncionarios.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFuncionarios.ColumnHeadersHeight = 26
        Me.DGFuncionarios.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.DataGridViewTextBoxColumn2, Me.dgtAtividade, Me.dgtTipoEP, Me.dgtValorIliquido, Me.dgtEntPatronal, Me.dgtTotal, Me.dgtChkImputar, Me.DataGridViewTextBoxColumn1})
        Me.DGFuncionarios.DisableNavigation = True
        Me.DGFuncionarios.ItemsPerPage = 17
        Me.DGFuncionarios.Location = New System.Drawing.Point(9, 31)
        Me.DGFuncionarios.MultiSelect = False
        Me.DGFuncionarios.Name = "DGFuncionarios"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFuncionarios.RowHeadersVisible = False
        Me.DGFuncionarios.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGFuncionarios.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFuncionarios.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFuncionarios.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGFuncionarios.Size = New System.Drawing.Size(715, 383)
        Me.DGFuncionarios.TabIndex = 0
        Me.DGFuncionarios.UseInternalPaging = False
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 60
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 230
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn2.HeaderText = "F. F."
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'dgtAtividade
        '
        Me.dgtAtividade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAtividade.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtAtividade.HeaderText = "Ativ."
        Me.dgtAtividade.Name = "dgtAtividade"
        Me.dgtAtividade.ReadOnly = True
        Me.dgtAtividade.Width = 45
        '
        'dgtTipoEP
        '
        Me.dgtTipoEP.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipoEP.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtTipoEP.HeaderText = "Desc."
        Me.dgtTipoEP.Name = "dgtTipoEP"
        Me.dgtTipoEP.ReadOnly = True
        Me.dgtTipoEP.ToolTipText = "Tipo de desconto para entidade patronal"
        Me.dgtTipoEP.Width = 45
        '
        'dgtValorIliquido
        '
        Me.dgtValorIliquido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtValorIliquido.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtValorIliquido.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorIliquido.HeaderText = "V. Ilíquido"
        Me.dgtValorIliquido.Name = "dgtValorIliquido"
        Me.dgtValorIliquido.ReadOnly = True
        Me.dgtValorIliquido.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValorIliquido.Width = 80
        '
        'dgtEntPatronal
        '
        Me.dgtEntPatronal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtEntPatronal.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtEntPatronal.HeaderText = "Ent. Patronal"
        Me.dgtEntPatronal.Name = "dgtEntPatronal"
        Me.dgtEntPatronal.ReadOnly = True
        Me.dgtEntPatronal.Width = 85
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Width = 80
        '
        'dgtChkImputar
        '
        Me.dgtChkImputar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtChkImputar.HeaderText = "I"
        Me.dgtChkImputar.Name = "dgtChkImputar"
        Me.dgtChkImputar.ToolTipText = "Imputar vencimento assinalado"
        Me.dgtChkImputar.Width = 20
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 20
        '
        'txtTotalIliquido
        '
        Me.txtTotalIliquido.AllowDrag = False
        Me.txtTotalIliquido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalIliquido.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalIliquido.CustomStyle = "Masked"
        Me.txtTotalIliquido.Enabled = False
        Me.txtTotalIliquido.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalIliquido.Location = New System.Drawing.Point(436, 416)
        Me.txtTotalIliquido.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalIliquido.Name = "txtTotalIliquido"
        Me.txtTotalIliquido.ReadOnly = True
        Me.txtTotalIliquido.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalIliquido.TabIndex = 1
        Me.txtTotalIliquido.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalEntPatronal
        '
        Me.txtTotalEntPatronal.AllowDrag = False
        Me.txtTotalEntPatronal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalEntPatronal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalEntPatronal.CustomStyle = "Masked"
        Me.txtTotalEntPatronal.Enabled = False
        Me.txtTotalEntPatronal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalEntPatronal.Location = New System.Drawing.Point(516, 416)
        Me.txtTotalEntPatronal.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalEntPatronal.Name = "txtTotalEntPatronal"
        Me.txtTotalEntPatronal.ReadOnly = True
        Me.txtTotalEntPatronal.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalEntPatronal.TabIndex = 1
        Me.txtTotalEntPatronal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalFinal
        '
        Me.txtTotalFinal.AllowDrag = False
        Me.txtTotalFinal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalFinal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFinal.CustomStyle = "Masked"
        Me.txtTotalFinal.Enabled = False
        Me.txtTotalFinal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalFinal.Location = New System.Drawing.Point(602, 416)
        Me.txtTotalFinal.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalFinal.Name = "txtTotalFinal"
        Me.txtTotalFinal.ReadOnly = True
        Me.txtTotalFinal.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalFinal.TabIndex = 1
        Me.txtTotalFinal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblMontante
        '
        Me.lblMontante.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMontante.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblMontante.Location = New System.Drawing.Point(9, 5)
        Me.lblMontante.Name = "lblMontante"
        Me.lblMontante.Size = New System.Drawing.Size(125, 18)
        Me.lblMontante.TabIndex = 0
        Me.lblMontante.Text = "Montante a imputar"
        Me.lblMontante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JRelFuncMudarFF
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblMontante)
        Me.Controls.Add(Me.txtMontanteImputar)
        Me.Controls.Add(Me.cmbTipoEntPatronal)
        Me.Controls.Add(Me.DGFuncionarios)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.txtTotalFinal)
        Me.Controls.Add(Me.txtTotalEntPatronal)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.txtTotalIliquido)
        Me.Controls.Add(Me.cmbAtividade)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(733, 447)
        Me.Text = "Rubrica"
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGFuncionarios As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorIliquido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbAtividade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtAtividade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalIliquido As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEntPatronal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtChkImputar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents txtTotalEntPatronal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalFinal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbTipoEntPatronal As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtTipoEP As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMontanteImputar As Pessoal.TextBoxComVirgula
    Friend WithEvents lblMontante As Gizmox.WebGUI.Forms.Label
End Class
