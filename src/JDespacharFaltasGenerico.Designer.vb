<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDespacharFaltasGenerico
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkDeferido = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtInfo = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        CType(Me.DGListaFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(634, 366)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'DGListaFaltas
        '
        Me.DGListaFaltas.AllowDrag = False
        Me.DGListaFaltas.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFaltas.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer)))
        Me.DGListaFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFaltas.ColumnHeadersHeight = 26
        Me.DGListaFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtFalta, Me.dgtDiaFalta, Me.dgtDiaDaSemana, Me.dgtchkDeferido, Me.dgtInfo})
        Me.DGListaFaltas.ItemsPerPage = 100
        Me.DGListaFaltas.Location = New System.Drawing.Point(6, 6)
        Me.DGListaFaltas.Name = "DGListaFaltas"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFaltas.RowHeadersVisible = False
        Me.DGListaFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltas.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltas.Size = New System.Drawing.Size(651, 356)
        Me.DGListaFaltas.TabIndex = 0
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtProcesso.Width = 80
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 270
        '
        'dgtFalta
        '
        Me.dgtFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFalta.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFalta.HeaderText = "Falta"
        Me.dgtFalta.MinimumWidth = 50
        Me.dgtFalta.Name = "dgtFalta"
        Me.dgtFalta.ReadOnly = True
        Me.dgtFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtFalta.Width = 70
        '
        'dgtDiaFalta
        '
        Me.dgtDiaFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaFalta.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDiaFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaFalta.HeaderText = "Dia"
        Me.dgtDiaFalta.MinimumWidth = 60
        Me.dgtDiaFalta.Name = "dgtDiaFalta"
        Me.dgtDiaFalta.ReadOnly = True
        Me.dgtDiaFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaFalta.Width = 80
        '
        'dgtDiaDaSemana
        '
        Me.dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaDaSemana.HeaderText = "D"
        Me.dgtDiaDaSemana.MinimumWidth = 20
        Me.dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        Me.dgtDiaDaSemana.ReadOnly = True
        Me.dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaDaSemana.Width = 25
        '
        'dgtchkDeferido
        '
        Me.dgtchkDeferido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtchkDeferido.HeaderText = "Deferido    "
        Me.dgtchkDeferido.Name = "dgtchkDeferido"
        Me.dgtchkDeferido.Width = 80
        '
        'dgtInfo
        '
        Me.dgtInfo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtInfo.HeaderText = "Info"
        Me.dgtInfo.Name = "dgtInfo"
        Me.dgtInfo.ReadOnly = True
        Me.dgtInfo.Width = 32
        '
        'chkTodos
        '
        Me.chkTodos.Location = New System.Drawing.Point(588, 14)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(15, 15)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Marcar/Desmarcar Todos")
        '
        'JDespacharFaltasGenerico
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.DGListaFaltas)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(666, 395)
        Me.Text = "DESPACHAR FALTAS"
        CType(Me.DGListaFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGListaFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtInfo As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents dgtchkDeferido As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
End Class
