<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRecalculaIRSMesAdicionalExames
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGResultado = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkProcessar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DGResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(712, 351)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Processar/Gravar processos assinalados")
        '
        'chkTodos
        '
        Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(692, 8)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(16, 18)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Selecionar todos os registos")
        '
        'DGResultado
        '
        Me.DGResultado.AllowDrag = False
        Me.DGResultado.AllowUserToAddRows = False
        Me.DGResultado.AllowUserToDeleteRows = False
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGResultado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        Me.DGResultado.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGResultado.BackgroundColor = System.Drawing.Color.White
        Me.DGResultado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGResultado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGResultado.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGResultado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DGResultado.ColumnHeadersHeight = 30
        Me.DGResultado.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtFF, Me.dgtIRSAtual, Me.dgtIRSRecalculado, Me.dgtchkProcessar})
        Me.DGResultado.DisableNavigation = True
        Me.DGResultado.ItemsPerPage = 17
        Me.DGResultado.Location = New System.Drawing.Point(5, 27)
        Me.DGResultado.MultiSelect = False
        Me.DGResultado.Name = "DGResultado"
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGResultado.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.DGResultado.RowHeadersVisible = False
        Me.DGResultado.RowHeadersWidth = 50
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGResultado.RowsDefaultCellStyle = DataGridViewCellStyle37
        Me.DGResultado.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGResultado.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGResultado.Size = New System.Drawing.Size(730, 320)
        Me.DGResultado.TabIndex = 0
        Me.DGResultado.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle39.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle39.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtFF
        '
        Me.dgtFF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFF.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgtFF.HeaderText = "FF"
        Me.dgtFF.Name = "dgtFF"
        Me.dgtFF.ReadOnly = True
        Me.dgtFF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFF.Width = 65
        '
        'dgtIRSAtual
        '
        Me.dgtIRSAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle41.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtIRSAtual.DefaultCellStyle = DataGridViewCellStyle41
        Me.dgtIRSAtual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIRSAtual.HeaderText = "Valor Atual"
        Me.dgtIRSAtual.Name = "dgtIRSAtual"
        Me.dgtIRSAtual.ReadOnly = True
        Me.dgtIRSAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSAtual.Width = 90
        '
        'dgtIRSRecalculado
        '
        Me.dgtIRSRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle42.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtIRSRecalculado.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgtIRSRecalculado.HeaderText = "Valor Recalc."
        Me.dgtIRSRecalculado.Name = "dgtIRSRecalculado"
        Me.dgtIRSRecalculado.ReadOnly = True
        Me.dgtIRSRecalculado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSRecalculado.Width = 90
        '
        'dgtchkProcessar
        '
        Me.dgtchkProcessar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle43.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.NullValue = False
        Me.dgtchkProcessar.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgtchkProcessar.HeaderText = "Processar"
        Me.dgtchkProcessar.Name = "dgtchkProcessar"
        Me.dgtchkProcessar.Width = 65
        '
        'JRecalculaIRSMesAdicionalExames
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.DGResultado)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(742, 381)
        Me.Text = "RECALCULAR IRS (RUBRICA EXAMES - MÊS ADICIONAL)"
        CType(Me.DGResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGResultado As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSRecalculado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkProcessar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
