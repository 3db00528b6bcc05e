<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrNotasMensais
    Inherits UserControlWithAnoLectivo

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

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
        Me.DGLista = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtLocal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescricao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMontante = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtConclusao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgImgEditar = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.dgImgApagar = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtDescricao = New Gizmox.WebGUI.Forms.TextBox()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.cmbConclusao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMontante = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbProcesso = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbLocal = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btnAdicionar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.btCopiarAnoAnterior = New Gizmox.WebGUI.Forms.Button()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGLista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGLista
        '
        Me.DGLista.AllowDrag = False
        Me.DGLista.AllowUserToAddRows = False
        Me.DGLista.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLista.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGLista.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGLista.BackgroundColor = System.Drawing.Color.White
        Me.DGLista.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGLista.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGLista.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGLista.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGLista.ColumnHeadersHeight = 26
        Me.DGLista.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtLocal, Me.dgtDescricao, Me.dgtMontante, Me.dgtMes, Me.dgtConclusao, Me.dgImgEditar, Me.dgImgApagar, Me.DataGridViewTextBoxColumn5})
        Me.DGLista.DisableNavigation = True
        Me.DGLista.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGLista.Location = New System.Drawing.Point(0, 41)
        Me.DGLista.MultiSelect = False
        Me.DGLista.Name = "DGLista"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGLista.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGLista.RowHeadersVisible = False
        Me.DGLista.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(160, 216, 241)
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGLista.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGLista.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLista.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGLista.Size = New System.Drawing.Size(880, 342)
        Me.DGLista.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.MinimumWidth = 60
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
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.MinimumWidth = 100
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 200
        '
        'dgtLocal
        '
        Me.dgtLocal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtLocal.HeaderText = "Local"
        Me.dgtLocal.MinimumWidth = 100
        Me.dgtLocal.Name = "dgtLocal"
        Me.dgtLocal.ReadOnly = True
        '
        'dgtDescricao
        '
        Me.dgtDescricao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtDescricao.HeaderText = "Descrição"
        Me.dgtDescricao.MinimumWidth = 100
        Me.dgtDescricao.Name = "dgtDescricao"
        Me.dgtDescricao.ReadOnly = True
        Me.dgtDescricao.Width = 200
        '
        'dgtMontante
        '
        Me.dgtMontante.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMontante.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtMontante.HeaderText = "Montante"
        Me.dgtMontante.MinimumWidth = 50
        Me.dgtMontante.Name = "dgtMontante"
        Me.dgtMontante.ReadOnly = True
        Me.dgtMontante.Width = 80
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.MinimumWidth = 30
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Width = 80
        '
        'dgtConclusao
        '
        Me.dgtConclusao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtConclusao.HeaderText = "Conclusão"
        Me.dgtConclusao.MinimumWidth = 90
        Me.dgtConclusao.Name = "dgtConclusao"
        Me.dgtConclusao.ReadOnly = True
        Me.dgtConclusao.Width = 90
        '
        'dgImgEditar
        '
        Me.dgImgEditar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgImgEditar.HeaderText = " "
        Me.dgImgEditar.MinimumWidth = 25
        Me.dgImgEditar.Name = "dgImgEditar"
        Me.dgImgEditar.Width = 25
        '
        'dgImgApagar
        '
        Me.dgImgApagar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgImgApagar.HeaderText = " "
        Me.dgImgApagar.MinimumWidth = 25
        Me.dgImgApagar.Name = "dgImgApagar"
        Me.dgImgApagar.Width = 25
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.HeaderText = " "
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'txtDescricao
        '
        Me.txtDescricao.AllowDrag = False
        Me.txtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(36, 152, 181))
        Me.txtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricao.Location = New System.Drawing.Point(360, 7)
        Me.txtDescricao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(200, 21)
        Me.txtDescricao.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmbConclusao)
        Me.Panel2.Controls.Add(Me.txtNome)
        Me.Panel2.Controls.Add(Me.txtMontante)
        Me.Panel2.Controls.Add(Me.cmbProcesso)
        Me.Panel2.Controls.Add(Me.cmbMes)
        Me.Panel2.Controls.Add(Me.cmbLocal)
        Me.Panel2.Controls.Add(Me.txtDescricao)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(853, 41)
        Me.Panel2.TabIndex = 3
        '
        'cmbConclusao
        '
        Me.cmbConclusao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbConclusao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConclusao.DropDownWidth = 100
        Me.cmbConclusao.ForeColor = System.Drawing.Color.Gray
        Me.cmbConclusao.Location = New System.Drawing.Point(720, 7)
        Me.cmbConclusao.Name = "cmbConclusao"
        Me.cmbConclusao.Size = New System.Drawing.Size(90, 21)
        Me.cmbConclusao.TabIndex = 0
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(36, 152, 181))
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(60, 7)
        Me.txtNome.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(200, 21)
        Me.txtNome.TabIndex = 0
        '
        'txtMontante
        '
        Me.txtMontante.AllowDrag = False
        Me.txtMontante.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(36, 152, 181))
        Me.txtMontante.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMontante.ForeColor = System.Drawing.Color.DimGray
        Me.txtMontante.Location = New System.Drawing.Point(560, 7)
        Me.txtMontante.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMontante.Name = "txtMontante"
        Me.txtMontante.Size = New System.Drawing.Size(80, 21)
        Me.txtMontante.TabIndex = 0
        '
        'cmbProcesso
        '
        Me.cmbProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbProcesso.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbProcesso.DropDownWidth = 100
        Me.cmbProcesso.ForeColor = System.Drawing.Color.Gray
        Me.cmbProcesso.Location = New System.Drawing.Point(0, 7)
        Me.cmbProcesso.Name = "cmbProcesso"
        Me.cmbProcesso.Size = New System.Drawing.Size(60, 21)
        Me.cmbProcesso.TabIndex = 0
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.DropDownWidth = 100
        Me.cmbMes.ForeColor = System.Drawing.Color.Gray
        Me.cmbMes.Location = New System.Drawing.Point(640, 7)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(80, 21)
        Me.cmbMes.TabIndex = 0
        '
        'cmbLocal
        '
        Me.cmbLocal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbLocal.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocal.DropDownWidth = 100
        Me.cmbLocal.ForeColor = System.Drawing.Color.Gray
        Me.cmbLocal.Location = New System.Drawing.Point(260, 7)
        Me.cmbLocal.Name = "cmbLocal"
        Me.cmbLocal.Size = New System.Drawing.Size(100, 21)
        Me.cmbLocal.TabIndex = 0
        '
        'btnAdicionar
        '
        Me.btnAdicionar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnAdicionar.BackColor = System.Drawing.Color.White
        Me.btnAdicionar.CustomTemplate = "BtAdicionar_Style"
        Me.btnAdicionar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionar.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.btnAdicionar.Location = New System.Drawing.Point(853, 43)
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(23, 25)
        Me.btnAdicionar.TabIndex = 1
        Me.btnAdicionar.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnAdicionar, "Nova nota")
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.CustomTemplate = "btnExcel_Style"
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.btExcel.Location = New System.Drawing.Point(853, 7)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'btCopiarAnoAnterior
        '
        Me.btCopiarAnoAnterior.BackColor = System.Drawing.Color.White
        Me.btCopiarAnoAnterior.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopiarAnoAnterior.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.btCopiarAnoAnterior.Location = New System.Drawing.Point(7, 7)
        Me.btCopiarAnoAnterior.Name = "btCopiarAnoAnterior"
        Me.btCopiarAnoAnterior.Size = New System.Drawing.Size(147, 25)
        Me.btCopiarAnoAnterior.TabIndex = 2
        Me.btCopiarAnoAnterior.Text = "Copiar do ano anterior"
        Me.ToolTip1.SetToolTip(Me.btCopiarAnoAnterior, "Copia notas criadas do ano civil anterior para o ano civil ativo")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btCopiarAnoAnterior)
        Me.Panel1.Controls.Add(Me.btExcel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 383)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(880, 36)
        Me.Panel1.TabIndex = 4
        '
        'CtrNotasMensais
        '
        Me.BackColor = System.Drawing.Color.FromArgb(233, 246, 221)
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(63, 134, 4))
        Me.Controls.Add(Me.btnAdicionar)
        Me.Controls.Add(Me.DGLista)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(880, 419)
        CType(Me.DGLista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGLista As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btnAdicionar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtLocal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescricao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMontante As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtConclusao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgImgApagar As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgImgEditar As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btCopiarAnoAnterior As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbProcesso As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbLocal As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtMontante As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbConclusao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
End Class
