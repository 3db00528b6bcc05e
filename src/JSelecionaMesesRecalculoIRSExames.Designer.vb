Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSelecionaMesesRecalculoIRSExames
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
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btnAplicar = New Gizmox.WebGUI.Forms.Button()
        Me.DGMeses = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDescricaoMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtChkSelecionar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DGMeses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkTodos
        '
        Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(382, 32)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(16, 18)
        Me.chkTodos.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar todos os registos")
        '
        'btnAplicar
        '
        Me.btnAplicar.BackColor = System.Drawing.Color.White
        Me.btnAplicar.CustomTemplate = "BtGravar_Style"
        Me.btnAplicar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAplicar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnAplicar.Location = New System.Drawing.Point(380, 131)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(25, 25)
        Me.btnAplicar.TabIndex = 1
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
        Me.DGMeses.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDescricaoMes, Me.dgtChkSelecionar})
        Me.DGMeses.DisableNavigation = True
        Me.DGMeses.ItemsPerPage = 17
        Me.DGMeses.Location = New System.Drawing.Point(5, 27)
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
        Me.DGMeses.Size = New System.Drawing.Size(400, 88)
        Me.DGMeses.TabIndex = 2
        Me.DGMeses.UseInternalPaging = False
        '
        'dgtDescricaoMes
        '
        Me.dgtDescricaoMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(4, 0, 0, 0)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDescricaoMes.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtDescricaoMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescricaoMes.HeaderText = "Mês Adicional"
        Me.dgtDescricaoMes.Name = "dgtDescricaoMes"
        Me.dgtDescricaoMes.ReadOnly = True
        Me.dgtDescricaoMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtChkSelecionar
        '
        Me.dgtChkSelecionar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = False
        Me.dgtChkSelecionar.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtChkSelecionar.HeaderText = " "
        Me.dgtChkSelecionar.Name = "dgtChkSelecionar"
        Me.dgtChkSelecionar.Width = 25
        '
        'JSelecionaMesesRecalculoIRSExames
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.btnAplicar)
        Me.Controls.Add(Me.DGMeses)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(420, 165)
        Me.Text = "RECALCULAR IRS (RUBRICA EXAMES - MÊS ADICIONAL)"
        CType(Me.DGMeses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btnAplicar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGMeses As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDescricaoMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtChkSelecionar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
