<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JExportaExcelFSE03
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGMeses = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtExcel = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DGMeses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btImprimir
        '
        Me.btImprimir.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btImprimir.BackColor = System.Drawing.Color.White
        Me.btImprimir.CustomTemplate = "BtOk_Style"
        Me.btImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImprimir.Location = New System.Drawing.Point(273, 335)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(23, 25)
        Me.btImprimir.TabIndex = 0
        Me.btImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImprimir, "Imprimir")
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(249, 2)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(23, 24)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar Todos")
        '
        'DGMeses
        '
        Me.DGMeses.AllowDrag = False
        Me.DGMeses.AllowUserToAddRows = False
        Me.DGMeses.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMeses.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMeses.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGMeses.BackgroundColor = System.Drawing.Color.White
        Me.DGMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGMeses.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMeses.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGMeses.ColumnHeadersHeight = 26
        Me.DGMeses.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtMes, Me.dgtExcel})
        Me.DGMeses.DisableNavigation = True
        Me.DGMeses.ItemsPerPage = 50
        Me.DGMeses.Location = New System.Drawing.Point(13, 26)
        Me.DGMeses.MultiSelect = False
        Me.DGMeses.Name = "DGMeses"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMeses.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGMeses.RowHeadersVisible = False
        Me.DGMeses.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGMeses.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGMeses.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMeses.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGMeses.Size = New System.Drawing.Size(281, 303)
        Me.DGMeses.TabIndex = 0
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtMes.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtMes.Width = 220
        '
        'dgtExcel
        '
        Me.dgtExcel.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtExcel.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtExcel.HeaderText = "Exc."
        Me.dgtExcel.Name = "dgtExcel"
        Me.dgtExcel.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtExcel.Width = 50
        '
        'JExportaExcelFSE03
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btImprimir)
        Me.Controls.Add(Me.DGMeses)
        Me.Controls.Add(Me.chkTodos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(307, 366)
        Me.Text = "SELECIONAR DADOS PARA O FICHEIRO EXCEL"
        CType(Me.DGMeses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGMeses As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtExcel As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
