<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabValidacaoFolhasReqNegativo
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGRubricasPorFolha = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroFolha = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor190 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor191 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor192 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor197 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor198 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor199 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor957 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor519 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel2.SuspendLayout()
        CType(Me.DGRubricasPorFolha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 15
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel2.Controls.Add(Me.DGRubricasPorFolha)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(784, 391)
        Me.Panel2.TabIndex = 3
        '
        'DGRubricasPorFolha
        '
        Me.DGRubricasPorFolha.AllowDrag = False
        Me.DGRubricasPorFolha.AllowUserToAddRows = False
        Me.DGRubricasPorFolha.AllowUserToResizeColumns = False
        Me.DGRubricasPorFolha.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasPorFolha.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DGRubricasPorFolha.BackgroundColor = System.Drawing.Color.White
        Me.DGRubricasPorFolha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGRubricasPorFolha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGRubricasPorFolha.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRubricasPorFolha.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGRubricasPorFolha.ColumnHeadersHeight = 26
        Me.DGRubricasPorFolha.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroFolha, Me.dgtRubrica, Me.dgtValor190, Me.dgtValor191, Me.dgtValor192, Me.dgtValor197, Me.dgtValor198, Me.dgtValor199, Me.dgtValor957, Me.dgtValor519, Me.dgtTotal, DataGridViewTextBoxColumn2})
        Me.DGRubricasPorFolha.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGRubricasPorFolha.Location = New System.Drawing.Point(0, 0)
        Me.DGRubricasPorFolha.Name = "DGRubricasPorFolha"
        Me.DGRubricasPorFolha.ReadOnly = True
        Me.DGRubricasPorFolha.RowHeadersVisible = False
        Me.DGRubricasPorFolha.RowHeadersWidth = 50
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRubricasPorFolha.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.DGRubricasPorFolha.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasPorFolha.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRubricasPorFolha.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGRubricasPorFolha.Size = New System.Drawing.Size(784, 391)
        Me.DGRubricasPorFolha.TabIndex = 0
        Me.DGRubricasPorFolha.UseInternalPaging = False
        '
        'dgtNumeroFolha
        '
        Me.dgtNumeroFolha.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroFolha.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtNumeroFolha.HeaderText = "Nº Folha"
        Me.dgtNumeroFolha.Name = "dgtNumeroFolha"
        Me.dgtNumeroFolha.ReadOnly = True
        Me.dgtNumeroFolha.Width = 75
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtRubrica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica.HeaderText = "Rubrica"
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        Me.dgtRubrica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica.Width = 101
        '
        'dgtValor190
        '
        Me.dgtValor190.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor190.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtValor190.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor190.HeaderText = " 190"
        Me.dgtValor190.Name = "dgtValor190"
        Me.dgtValor190.ReadOnly = True
        Me.dgtValor190.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor190.Width = 65
        '
        'dgtValor191
        '
        Me.dgtValor191.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor191.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtValor191.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor191.HeaderText = " 191"
        Me.dgtValor191.Name = "dgtValor191"
        Me.dgtValor191.ReadOnly = True
        Me.dgtValor191.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor191.Width = 65
        '
        'dgtValor192
        '
        Me.dgtValor192.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor192.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtValor192.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor192.HeaderText = " 192"
        Me.dgtValor192.Name = "dgtValor192"
        Me.dgtValor192.ReadOnly = True
        Me.dgtValor192.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor192.Width = 65
        '
        'dgtValor197
        '
        Me.dgtValor197.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor197.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtValor197.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor197.HeaderText = " 197"
        Me.dgtValor197.Name = "dgtValor197"
        Me.dgtValor197.ReadOnly = True
        Me.dgtValor197.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor197.Width = 66
        '
        'dgtValor198
        '
        Me.dgtValor198.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor198.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtValor198.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor198.HeaderText = " 198"
        Me.dgtValor198.Name = "dgtValor198"
        Me.dgtValor198.ReadOnly = True
        Me.dgtValor198.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor198.Width = 66
        '
        'dgtValor199
        '
        Me.dgtValor199.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.NullValue = Nothing
        Me.dgtValor199.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtValor199.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor199.HeaderText = " 199"
        Me.dgtValor199.Name = "dgtValor199"
        Me.dgtValor199.ReadOnly = True
        Me.dgtValor199.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor199.Width = 65
        '
        'dgtValor957
        '
        Me.dgtValor957.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.NullValue = Nothing
        Me.dgtValor957.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgtValor957.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor957.HeaderText = " 957"
        Me.dgtValor957.Name = "dgtValor957"
        Me.dgtValor957.ReadOnly = True
        Me.dgtValor957.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor957.Width = 65
        '
        'dgtValor519
        '
        Me.dgtValor519.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle29.NullValue = Nothing
        Me.dgtValor519.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgtValor519.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor519.HeaderText = " 519"
        Me.dgtValor519.Name = "dgtValor519"
        Me.dgtValor519.ReadOnly = True
        Me.dgtValor519.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor519.Width = 65
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtTotal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotal.Width = 65
        '
        'TabValidacaoFolhasReqNegativo
        '
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(784, 391)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGRubricasPorFolha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGRubricasPorFolha As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroFolha As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor190 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor191 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor192 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor197 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor198 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor199 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor957 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor519 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
