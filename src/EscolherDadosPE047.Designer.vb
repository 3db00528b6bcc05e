<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EscolherDadosPE047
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle166 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle167 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkFF111 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFF123 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFF242 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGListaProfessores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtImprimir = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btImprimir
        '
        Me.btImprimir.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btImprimir.BackColor = System.Drawing.Color.White
        Me.btImprimir.CustomTemplate = "BtImprime_Style"
        Me.btImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImprimir.Location = New System.Drawing.Point(446, 336)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(23, 25)
        Me.btImprimir.TabIndex = 0
        Me.btImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImprimir, "Imprimir")
        '
        'chkFF111
        '
        Me.chkFF111.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFF111.Checked = True
        Me.chkFF111.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFF111.Location = New System.Drawing.Point(13, 334)
        Me.chkFF111.Name = "chkFF111"
        Me.chkFF111.Size = New System.Drawing.Size(80, 24)
        Me.chkFF111.TabIndex = 1
        Me.chkFF111.Text = "FF 111"
        Me.chkFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkFF111, "Fonte Financiamento 111")
        '
        'chkFF123
        '
        Me.chkFF123.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFF123.Location = New System.Drawing.Point(93, 334)
        Me.chkFF123.Name = "chkFF123"
        Me.chkFF123.Size = New System.Drawing.Size(95, 24)
        Me.chkFF123.TabIndex = 1
        Me.chkFF123.Text = "FF 123_"
        Me.chkFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkFF123, "Fonte Financiamento 123_")
        '
        'chkFF242
        '
        Me.chkFF242.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFF242.Checked = True
        Me.chkFF242.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFF242.Location = New System.Drawing.Point(188, 334)
        Me.chkFF242.Name = "chkFF242"
        Me.chkFF242.Size = New System.Drawing.Size(91, 24)
        Me.chkFF242.TabIndex = 1
        Me.chkFF242.Text = "FF 242"
        Me.chkFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkFF242, "Fonte Financiamento 242")
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(427, 2)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(23, 24)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar Todos")
        '
        'DGListaProfessores
        '
        Me.DGListaProfessores.AllowDrag = False
        Me.DGListaProfessores.AllowUserToAddRows = False
        Me.DGListaProfessores.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGListaProfessores.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGListaProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGListaProfessores.ColumnHeadersHeight = 26
        Me.DGListaProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtImprimir})
        Me.DGListaProfessores.DisableNavigation = True
        Me.DGListaProfessores.ItemsPerPage = 50
        Me.DGListaProfessores.Location = New System.Drawing.Point(13, 26)
        Me.DGListaProfessores.MultiSelect = False
        Me.DGListaProfessores.Name = "DGListaProfessores"
        DataGridViewCellStyle81.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle81.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle81.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.RowHeadersDefaultCellStyle = DataGridViewCellStyle81
        Me.DGListaProfessores.RowHeadersVisible = False
        Me.DGListaProfessores.RowHeadersWidth = 50
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle82.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle82.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGListaProfessores.RowsDefaultCellStyle = DataGridViewCellStyle82
        Me.DGListaProfessores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaProfessores.Size = New System.Drawing.Size(456, 303)
        Me.DGListaProfessores.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle166.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle166.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle166.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle166.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle166
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Rubrica"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 80
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle167.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle167.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle167.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle167.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle167
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Designação"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 320
        '
        'dgtImprimir
        '
        Me.dgtImprimir.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtImprimir.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtImprimir.HeaderText = "Imp."
        Me.dgtImprimir.Name = "dgtImprimir"
        Me.dgtImprimir.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtImprimir.Width = 50
        '
        'EscolherDadosPE047
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btImprimir)
        Me.Controls.Add(Me.DGListaProfessores)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.chkFF242)
        Me.Controls.Add(Me.chkFF123)
        Me.Controls.Add(Me.chkFF111)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(478, 366)
        Me.Text = "SELECIONAR DADOS PARA A IMPRESSÃO"
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkFF111 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFF123 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFF242 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGListaProfessores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtImprimir As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
