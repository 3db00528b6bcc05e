<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JColocarCodigoCGA00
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
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSSValorAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIRSSRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkProcessar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(545, 5)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(171, 23)
        Label2.TabIndex = 0
        Label2.Text = "MÊS ATUAL"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(374, 5)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(172, 23)
        Label1.TabIndex = 0
        Label1.Text = "MÊS ANTERIOR"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdExcel
        '
        Me.CmdExcel.BackColor = System.Drawing.Color.White
        Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdExcel.Location = New System.Drawing.Point(5, 353)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(23, 24)
        Me.CmdExcel.TabIndex = 0
        Me.CmdExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.CmdExcel, "Gerar Ficheiro Excel")
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(778, 352)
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
        Me.chkTodos.Location = New System.Drawing.Point(744, 8)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(16, 18)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar todos os registos")
        '
        'DGAbonos
        '
        Me.DGAbonos.AllowDrag = False
        Me.DGAbonos.AllowUserToAddRows = False
        Me.DGAbonos.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGAbonos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAbonos.BackgroundColor = System.Drawing.Color.White
        Me.DGAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGAbonos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DGAbonos.ColumnHeadersHeight = 26
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtIRSAtual, Me.dgtIRSRecalculado, Me.dgtIRSSValorAtual, Me.dgtIRSSRecalculado, Me.dgtchkProcessar})
        Me.DGAbonos.DisableNavigation = True
        Me.DGAbonos.ItemsPerPage = 17
        Me.DGAbonos.Location = New System.Drawing.Point(5, 27)
        Me.DGAbonos.MultiSelect = False
        Me.DGAbonos.Name = "DGAbonos"
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.Size = New System.Drawing.Size(795, 320)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle12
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
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle13.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 300
        '
        'dgtIRSAtual
        '
        Me.dgtIRSAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtIRSAtual.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtIRSAtual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIRSAtual.HeaderText = "Venc. Base"
        Me.dgtIRSAtual.Name = "dgtIRSAtual"
        Me.dgtIRSAtual.ReadOnly = True
        Me.dgtIRSAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSAtual.Width = 80
        '
        'dgtIRSRecalculado
        '
        Me.dgtIRSRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtIRSRecalculado.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtIRSRecalculado.HeaderText = "Taxa Red."
        Me.dgtIRSRecalculado.Name = "dgtIRSRecalculado"
        Me.dgtIRSRecalculado.ReadOnly = True
        Me.dgtIRSRecalculado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSRecalculado.Width = 90
        '
        'dgtIRSSValorAtual
        '
        Me.dgtIRSSValorAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtIRSSValorAtual.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtIRSSValorAtual.HeaderText = "Venc. Base"
        Me.dgtIRSSValorAtual.Name = "dgtIRSSValorAtual"
        Me.dgtIRSSValorAtual.ReadOnly = True
        Me.dgtIRSSValorAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSSValorAtual.Width = 80
        '
        'dgtIRSSRecalculado
        '
        Me.dgtIRSSRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtIRSSRecalculado.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtIRSSRecalculado.HeaderText = "Taxa Red."
        Me.dgtIRSSRecalculado.Name = "dgtIRSSRecalculado"
        Me.dgtIRSSRecalculado.ReadOnly = True
        Me.dgtIRSSRecalculado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIRSSRecalculado.Width = 90
        '
        'dgtchkProcessar
        '
        Me.dgtchkProcessar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkProcessar.HeaderText = "Inserir"
        Me.dgtchkProcessar.Name = "dgtchkProcessar"
        Me.dgtchkProcessar.Width = 80
        '
        'JColocarCodigoCGA00
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdExcel)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.DGAbonos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(807, 385)
        Me.Text = "COLOCAR CÓDIGO CGA 00"
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGAbonos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSSValorAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSSRecalculado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIRSRecalculado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkProcessar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents CmdExcel As Gizmox.WebGUI.Forms.Button
End Class
