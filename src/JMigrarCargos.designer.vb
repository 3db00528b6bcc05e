<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JMigrarCargos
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
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lblAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbCargos = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btTodos = New Gizmox.WebGUI.Forms.Button()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumHorasAno1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtReducaoAno1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumHorasAno2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtReducaoAno2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkProcessar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(10, 5)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(47, 23)
        Label2.TabIndex = 0
        Label2.Text = "Cargo"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAno2
        '
        Me.lblAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAno2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno2.Location = New System.Drawing.Point(543, 9)
        Me.lblAno2.Name = "lblAno2"
        Me.lblAno2.Size = New System.Drawing.Size(111, 23)
        Me.lblAno2.TabIndex = 0
        Me.lblAno2.Text = "200..."
        Me.lblAno2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAno1
        '
        Me.lblAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAno1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno1.Location = New System.Drawing.Point(433, 9)
        Me.lblAno1.Name = "lblAno1"
        Me.lblAno1.Size = New System.Drawing.Size(111, 23)
        Me.lblAno1.TabIndex = 0
        Me.lblAno1.Text = "200.."
        Me.lblAno1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(698, 424)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Processar vencimentos Assinalados")
        '
        'chkTodos
        '
        Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(675, 12)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(16, 18)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar todos os registos")
        '
        'cmbCargos
        '
        Me.cmbCargos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbCargos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbCargos.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCargos.DropDownWidth = 400
        Me.cmbCargos.Location = New System.Drawing.Point(57, 7)
        Me.cmbCargos.MaxDropDownItems = 20
        Me.cmbCargos.Name = "cmbCargos"
        Me.cmbCargos.Size = New System.Drawing.Size(343, 21)
        Me.cmbCargos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbCargos, "Mês do Vencimento")
        '
        'btTodos
        '
        Me.btTodos.BackColor = System.Drawing.Color.White
        Me.btTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btTodos.Location = New System.Drawing.Point(404, 5)
        Me.btTodos.Name = "btTodos"
        Me.btTodos.Size = New System.Drawing.Size(23, 25)
        Me.btTodos.TabIndex = 2
        Me.btTodos.Text = "T"
        Me.ToolTip1.SetToolTip(Me.btTodos, "Mostrar todos os cargos do ano letivo anterior")
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPessoal.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGPessoal.ColumnHeadersHeight = 30
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtNumHorasAno1, Me.dgtReducaoAno1, Me.dgtNumHorasAno2, Me.dgtReducaoAno2, Me.dgtchkProcessar})
        Me.DGPessoal.ItemsPerPage = 17
        Me.DGPessoal.Location = New System.Drawing.Point(5, 31)
        Me.DGPessoal.MultiSelect = False
        Me.DGPessoal.Name = "DGPessoal"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGPessoal.Size = New System.Drawing.Size(716, 385)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 360
        '
        'dgtNumHorasAno1
        '
        Me.dgtNumHorasAno1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumHorasAno1.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtNumHorasAno1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumHorasAno1.HeaderText = "Horas"
        Me.dgtNumHorasAno1.Name = "dgtNumHorasAno1"
        Me.dgtNumHorasAno1.ReadOnly = True
        Me.dgtNumHorasAno1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumHorasAno1.Width = 50
        '
        'dgtReducaoAno1
        '
        Me.dgtReducaoAno1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtReducaoAno1.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtReducaoAno1.HeaderText = "Redução CL."
        Me.dgtReducaoAno1.Name = "dgtReducaoAno1"
        Me.dgtReducaoAno1.ReadOnly = True
        Me.dgtReducaoAno1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtReducaoAno1.Width = 60
        '
        'dgtNumHorasAno2
        '
        Me.dgtNumHorasAno2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumHorasAno2.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtNumHorasAno2.HeaderText = "Horas"
        Me.dgtNumHorasAno2.Name = "dgtNumHorasAno2"
        Me.dgtNumHorasAno2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumHorasAno2.Width = 50
        '
        'dgtReducaoAno2
        '
        Me.dgtReducaoAno2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtReducaoAno2.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtReducaoAno2.HeaderText = "Redução CL."
        Me.dgtReducaoAno2.Name = "dgtReducaoAno2"
        Me.dgtReducaoAno2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtReducaoAno2.Width = 60
        '
        'dgtchkProcessar
        '
        Me.dgtchkProcessar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkProcessar.HeaderText = "Processar"
        Me.dgtchkProcessar.Name = "dgtchkProcessar"
        Me.dgtchkProcessar.Width = 65
        '
        'JMigrarCargos
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.btTodos)
        Me.Controls.Add(Me.cmbCargos)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.lblAno1)
        Me.Controls.Add(Me.lblAno2)
        Me.Controls.Add(Me.DGPessoal)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(726, 456)
        Me.Text = "CARGOS - Transição de ano letivo"
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumHorasAno1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumHorasAno2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkProcessar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblAno2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbCargos As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtReducaoAno1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtReducaoAno2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btTodos As Gizmox.WebGUI.Forms.Button
End Class
