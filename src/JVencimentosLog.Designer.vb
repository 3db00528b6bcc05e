<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JVencimentosLog
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim dgtNumFuncionario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGLog = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAbonosAnterior = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontosAnterior = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtReceberAnterior = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAbonosActual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescontosActual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtReceberActual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIP = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtUtilizador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblInfo = New Gizmox.WebGUI.Forms.Label()
        dgtNumFuncionario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgtNumFuncionario
        '
        dgtNumFuncionario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtNumFuncionario.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtNumFuncionario.HeaderText = " "
        dgtNumFuncionario.Name = "DataGridViewTextBoxColumn1"
        dgtNumFuncionario.ReadOnly = True
        dgtNumFuncionario.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtNumFuncionario.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        dgtNumFuncionario.Width = 25
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.White
        Label10.Location = New System.Drawing.Point(195, 4)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(225, 22)
        Label10.TabIndex = 3
        Label10.Text = "Antes de Gravar"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(422, 4)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(224, 22)
        Label1.TabIndex = 3
        Label1.Text = "Depois de Gravar"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGLog
        '
        Me.DGLog.AllowDrag = False
        Me.DGLog.AllowUserToAddRows = False
        Me.DGLog.AllowUserToResizeColumns = False
        Me.DGLog.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGLog.BackgroundColor = System.Drawing.Color.White
        Me.DGLog.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGLog.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.DGLog.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGLog.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGLog.ColumnHeadersHeight = 26
        Me.DGLog.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTipo, Me.dgtData, Me.dgtAbonosAnterior, Me.dgtDescontosAnterior, Me.dgtReceberAnterior, Me.dgtAbonosActual, Me.dgtDescontosActual, Me.dgtReceberActual, Me.dgtIP, Me.dgtUtilizador, dgtNumFuncionario})
        Me.DGLog.Location = New System.Drawing.Point(5, 27)
        Me.DGLog.Name = "DGLog"
        Me.DGLog.ReadOnly = True
        Me.DGLog.RowHeadersVisible = False
        Me.DGLog.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGLog.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGLog.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLog.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGLog.Size = New System.Drawing.Size(887, 340)
        Me.DGLog.TabIndex = 0
        Me.DGLog.UseInternalPaging = False
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTipo.Width = 80
        '
        'dgtData
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtData.Width = 110
        '
        'dgtAbonosAnterior
        '
        Me.dgtAbonosAnterior.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAbonosAnterior.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtAbonosAnterior.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAbonosAnterior.HeaderText = "T. Abonos"
        Me.dgtAbonosAnterior.Name = "dgtAbonosAnterior"
        Me.dgtAbonosAnterior.ReadOnly = True
        Me.dgtAbonosAnterior.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAbonosAnterior.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAbonosAnterior.Width = 70
        '
        'dgtDescontosAnterior
        '
        Me.dgtDescontosAnterior.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescontosAnterior.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDescontosAnterior.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescontosAnterior.HeaderText = "T. Descontos"
        Me.dgtDescontosAnterior.Name = "dgtDescontosAnterior"
        Me.dgtDescontosAnterior.ReadOnly = True
        Me.dgtDescontosAnterior.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescontosAnterior.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDescontosAnterior.Width = 90
        '
        'dgtReceberAnterior
        '
        Me.dgtReceberAnterior.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtReceberAnterior.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtReceberAnterior.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtReceberAnterior.HeaderText = "Receber"
        Me.dgtReceberAnterior.Name = "dgtReceberAnterior"
        Me.dgtReceberAnterior.ReadOnly = True
        Me.dgtReceberAnterior.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtReceberAnterior.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtReceberAnterior.Width = 65
        '
        'dgtAbonosActual
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAbonosActual.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtAbonosActual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAbonosActual.HeaderText = "T. Abonos"
        Me.dgtAbonosActual.Name = "dgtAbonosActual"
        Me.dgtAbonosActual.ReadOnly = True
        Me.dgtAbonosActual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAbonosActual.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAbonosActual.Width = 70
        '
        'dgtDescontosActual
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescontosActual.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDescontosActual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescontosActual.HeaderText = "T. Descontos"
        Me.dgtDescontosActual.Name = "dgtDescontosActual"
        Me.dgtDescontosActual.ReadOnly = True
        Me.dgtDescontosActual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescontosActual.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDescontosActual.Width = 90
        '
        'dgtReceberActual
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtReceberActual.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtReceberActual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtReceberActual.HeaderText = "Receber"
        Me.dgtReceberActual.Name = "dgtReceberActual"
        Me.dgtReceberActual.ReadOnly = True
        Me.dgtReceberActual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtReceberActual.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtReceberActual.Width = 65
        '
        'dgtIP
        '
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIP.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtIP.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIP.HeaderText = "Endereço IP"
        Me.dgtIP.Name = "dgtIP"
        Me.dgtIP.ReadOnly = True
        Me.dgtIP.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIP.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtIP.Width = 80
        '
        'dgtUtilizador
        '
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtUtilizador.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtUtilizador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtUtilizador.HeaderText = "Utilizador"
        Me.dgtUtilizador.Name = "dgtUtilizador"
        Me.dgtUtilizador.ReadOnly = True
        Me.dgtUtilizador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtUtilizador.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtUtilizador.Width = 140
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(5, 367)
        Me.lblInfo.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(269, 23)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "(i) Gravou vencimento sem recalcular os descontos"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInfo.Visible = False
        '
        'JVencimentosLog
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Me.DGLog)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(908, 393)
        Me.Text = "REGISTO DE ALTERAÇÕES NO VENCIMENTO"
        CType(Me.DGLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGLog As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAbonosAnterior As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescontosAnterior As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtReceberAnterior As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAbonosActual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescontosActual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtReceberActual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIP As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtUtilizador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblInfo As Gizmox.WebGUI.Forms.Label
End Class
