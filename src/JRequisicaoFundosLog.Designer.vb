<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRequisicaoFundosLog : Inherits InovarMais.Core.Web.FormBase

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
        Dim DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGLog = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEnderecoIP = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtUtilizador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn3.HeaderText = " "
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn3.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Automatic
        DataGridViewTextBoxColumn3.Width = 25
        '
        'DGLog
        '
        Me.DGLog.AllowDrag = False
        Me.DGLog.AllowUserToAddRows = False
        Me.DGLog.AllowUserToResizeColumns = False
        Me.DGLog.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGLog.BackgroundColor = System.Drawing.Color.White
        Me.DGLog.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGLog.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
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
        Me.DGLog.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTipo, Me.dgtData, Me.dgtEnderecoIP, Me.dgtUtilizador, DataGridViewTextBoxColumn3})
        Me.DGLog.Location = New System.Drawing.Point(5, 9)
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
        Me.DGLog.Size = New System.Drawing.Size(895, 358)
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
        Me.dgtTipo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgtTipo.Width = 190
        '
        'dgtData
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgtData.Width = 140
        '
        'dgtEnderecoIP
        '
        Me.dgtEnderecoIP.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEnderecoIP.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtEnderecoIP.HeaderText = "Endereço IP"
        Me.dgtEnderecoIP.Name = "dgtEnderecoIP"
        Me.dgtEnderecoIP.ReadOnly = True
        Me.dgtEnderecoIP.Width = 230
        '
        'dgtUtilizador
        '
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtUtilizador.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtUtilizador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtUtilizador.HeaderText = "Utilizador"
        Me.dgtUtilizador.Name = "dgtUtilizador"
        Me.dgtUtilizador.ReadOnly = True
        Me.dgtUtilizador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtUtilizador.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgtUtilizador.Width = 310
        '
        'JRequisicaoFundosLog
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.DGLog)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(908, 374)
        Me.Text = "REGISTO DE ALTERAÇÕES"
        CType(Me.DGLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGLog As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtUtilizador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEnderecoIP As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
