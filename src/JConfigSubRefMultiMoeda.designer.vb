<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JConfigSubRefMultiMoeda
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.btExcel = New Gizmox.WebGUI.Forms.Button
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.chkPD = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkPND = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox
        Me.btAplicar = New Gizmox.WebGUI.Forms.Button
        Me.txtValorSubRefDefault = New Gizmox.WebGUI.Forms.TextBox
        Me.DGListaProfessores = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtCkRecebeMT = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtValorMT = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        lblPrefixo = New Gizmox.WebGUI.Forms.Label
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPrefixo
        '
        lblPrefixo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblPrefixo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPrefixo.Location = New System.Drawing.Point(12, 7)
        lblPrefixo.Name = "lblPrefixo"
        lblPrefixo.Size = New System.Drawing.Size(97, 18)
        lblPrefixo.TabIndex = 0
        lblPrefixo.Text = "Valor Sub. Ref."
        lblPrefixo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(9, 369)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(45, 25)
        Me.btExcel.TabIndex = 0
        Me.btExcel.Text = "Excel"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar para Excel")
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(573, 369)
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
        Me.chkPD.Location = New System.Drawing.Point(211, 6)
        Me.chkPD.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPD.Name = "chkPD"
        Me.chkPD.Size = New System.Drawing.Size(32, 24)
        Me.chkPD.TabIndex = 1
        Me.chkPD.Text = "D"
        Me.ToolTip1.SetToolTip(Me.chkPD, "Mostrar apenas Docentes")
        '
        'chkPND
        '
        Me.chkPND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPND.Location = New System.Drawing.Point(243, 6)
        Me.chkPND.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPND.Name = "chkPND"
        Me.chkPND.Size = New System.Drawing.Size(41, 24)
        Me.chkPND.TabIndex = 1
        Me.chkPND.Text = "ND"
        Me.ToolTip1.SetToolTip(Me.chkPND, "Mostrar apenas Não Docentes")
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(421, 4)
        Me.chkTodos.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(17, 24)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Marcar / Desmarcar Todos")
        '
        'btAplicar
        '
        Me.btAplicar.BackColor = System.Drawing.Color.White
        Me.btAplicar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAplicar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAplicar.Location = New System.Drawing.Point(167, 5)
        Me.btAplicar.Name = "btAplicar"
        Me.btAplicar.Size = New System.Drawing.Size(23, 25)
        Me.btAplicar.TabIndex = 0
        Me.btAplicar.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btAplicar, "Aplicar valor ao Pessoal selecionado")
        '
        'txtValorSubRefDefault
        '
        Me.txtValorSubRefDefault.AllowDrag = False
        Me.txtValorSubRefDefault.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtValorSubRefDefault.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorSubRefDefault.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorSubRefDefault.Location = New System.Drawing.Point(104, 7)
        Me.txtValorSubRefDefault.MaxLength = 10
        Me.txtValorSubRefDefault.Name = "txtValorSubRefDefault"
        Me.txtValorSubRefDefault.Size = New System.Drawing.Size(60, 20)
        Me.txtValorSubRefDefault.TabIndex = 0
        Me.txtValorSubRefDefault.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValorSubRefDefault, "Valor de Referência (Valor Diário)")
        '
        'DGListaProfessores
        '
        Me.DGListaProfessores.AllowDrag = False
        Me.DGListaProfessores.AllowUserToAddRows = False
        Me.DGListaProfessores.AllowUserToDeleteRows = False
        Me.DGListaProfessores.AllowUserToResizeColumns = False
        Me.DGListaProfessores.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaProfessores.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGListaProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaProfessores.ColumnHeadersHeight = 26
        Me.DGListaProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocente, Me.dgtCkRecebeMT, Me.dgtValorMT})
        Me.DGListaProfessores.Location = New System.Drawing.Point(9, 31)
        Me.DGListaProfessores.MultiSelect = False
        Me.DGListaProfessores.Name = "DGListaProfessores"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaProfessores.RowHeadersVisible = False
        Me.DGListaProfessores.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGListaProfessores.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaProfessores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaProfessores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaProfessores.Size = New System.Drawing.Size(587, 334)
        Me.DGListaProfessores.TabIndex = 0
        Me.DGListaProfessores.UseInternalPaging = False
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
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 80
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
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 260
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDocente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocente.HeaderText = "Doc"
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDocente.Width = 40
        '
        'dgtCkRecebeMT
        '
        Me.dgtCkRecebeMT.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCkRecebeMT.HeaderText = "Recebe (X)"
        Me.dgtCkRecebeMT.Name = "dgtCkRecebeMT"
        Me.dgtCkRecebeMT.ToolTipText = "Recebe Sub. Refeição (X)"
        Me.dgtCkRecebeMT.Width = 90
        '
        'dgtValorMT
        '
        Me.dgtValorMT.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtValorMT.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtValorMT.HeaderText = "Valor (X)"
        Me.dgtValorMT.Name = "dgtValorMT"
        Me.dgtValorMT.Width = 101
        '
        'JConfigSubRefMultiMoeda
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.btAplicar)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.txtValorSubRefDefault)
        Me.Controls.Add(lblPrefixo)
        Me.Controls.Add(Me.chkPND)
        Me.Controls.Add(Me.chkPD)
        Me.Controls.Add(Me.DGListaProfessores)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(605, 399)
        Me.Text = "CONFIGURAR SUBSÍDIO REFEIÇÃO ()"
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGListaProfessores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkPD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPND As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtValorSubRefDefault As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dgtCkRecebeMT As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtValorMT As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btAplicar As Gizmox.WebGUI.Forms.Button
End Class
