<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFaltasDescontouTempoServico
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
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiasFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTemposFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblTitulo = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
        DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn3.HeaderText = " "
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn3.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn3.Width = 42
        '
        'DGFaltas
        '
        Me.DGFaltas.AllowDrag = False
        Me.DGFaltas.AllowUserToAddRows = False
        Me.DGFaltas.AllowUserToDeleteRows = False
        Me.DGFaltas.AllowUserToOrderColumns = True
        Me.DGFaltas.AllowUserToResizeColumns = False
        Me.DGFaltas.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGFaltas.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.DGFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGFaltas.ColumnHeadersHeight = 26
        Me.DGFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtData, Me.dgtTipoFalta, Me.dgtDiasFalta, Me.dgtTemposFalta, DataGridViewTextBoxColumn3})
        Me.DGFaltas.Location = New System.Drawing.Point(15, 38)
        Me.DGFaltas.Name = "DGFaltas"
        Me.DGFaltas.ReadOnly = True
        Me.DGFaltas.RowHeadersVisible = False
        Me.DGFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFaltas.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltas.Size = New System.Drawing.Size(504, 285)
        Me.DGFaltas.TabIndex = 0
        Me.DGFaltas.UseInternalPaging = False
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtData.Width = 85
        '
        'dgtTipoFalta
        '
        Me.dgtTipoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipoFalta.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtTipoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoFalta.HeaderText = "Tipo"
        Me.dgtTipoFalta.Name = "dgtTipoFalta"
        Me.dgtTipoFalta.ReadOnly = True
        Me.dgtTipoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipoFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTipoFalta.Width = 280
        '
        'dgtDiasFalta
        '
        Me.dgtDiasFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasFalta.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDiasFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasFalta.HeaderText = "D"
        Me.dgtDiasFalta.Name = "dgtDiasFalta"
        Me.dgtDiasFalta.ReadOnly = True
        Me.dgtDiasFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasFalta.Width = 35
        '
        'dgtTemposFalta
        '
        Me.dgtTemposFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTemposFalta.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtTemposFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTemposFalta.HeaderText = "T"
        Me.dgtTemposFalta.Name = "dgtTemposFalta"
        Me.dgtTemposFalta.ReadOnly = True
        Me.dgtTemposFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTemposFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTemposFalta.Width = 35
        '
        'lblTitulo
        '
        Me.lblTitulo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(12, 6)
        Me.lblTitulo.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(504, 23)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Ano Lectivo"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JFaltasDescontouTempoServico
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.DGFaltas)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(537, 334)
        Me.Text = "FALTAS"
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTipoFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiasFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTemposFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTitulo As Gizmox.WebGUI.Forms.Label
End Class
