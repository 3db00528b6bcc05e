<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarRecalculaVencimentosFixo
#Disable Warning IDE0053 ' Usar corpo de expressão para métodos
    Inherits InovarMais.Core.Web.FormBase
#Enable Warning IDE0053 ' Usar corpo de expressão para métodos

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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAcerto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAcertoSR = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lbTotalAbonos = New Gizmox.WebGUI.Forms.Label()
        Me.lbTotalSR = New Gizmox.WebGUI.Forms.Label()
        Me.dgtHorasExtras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lbTotalHorasExtras = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGAbonos
        '
        Me.DGAbonos.AllowDrag = False
        Me.DGAbonos.AllowUserToAddRows = False
        Me.DGAbonos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAbonos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAbonos.BackgroundColor = System.Drawing.Color.White
        Me.DGAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGAbonos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAbonos.ColumnHeadersHeight = 30
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtMes, Me.dgtAcerto, Me.dgtAcertoSR, Me.dgtHorasExtras})
        Me.DGAbonos.DisableNavigation = True
        Me.DGAbonos.ItemsPerPage = 17
        Me.DGAbonos.Location = New System.Drawing.Point(11, 9)
        Me.DGAbonos.MultiSelect = False
        Me.DGAbonos.Name = "DGAbonos"
        Me.DGAbonos.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGAbonos.Size = New System.Drawing.Size(349, 214)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMes.Width = 110
        '
        'dgtAcerto
        '
        Me.dgtAcerto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtAcerto.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtAcerto.HeaderText = "Acerto (Abonos)"
        Me.dgtAcerto.Name = "dgtAcerto"
        Me.dgtAcerto.ReadOnly = True
        Me.dgtAcerto.Width = 70
        '
        'dgtAcertoSR
        '
        Me.dgtAcertoSR.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtAcertoSR.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtAcertoSR.HeaderText = "Acerto (Sub. Ref.)"
        Me.dgtAcertoSR.Name = "dgtAcertoSR"
        Me.dgtAcertoSR.ReadOnly = True
        Me.dgtAcertoSR.Width = 80
        '
        'lbTotalAbonos
        '
        Me.lbTotalAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalAbonos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalAbonos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalAbonos.Location = New System.Drawing.Point(113, 224)
        Me.lbTotalAbonos.Name = "lbTotalAbonos"
        Me.lbTotalAbonos.Size = New System.Drawing.Size(76, 23)
        Me.lbTotalAbonos.TabIndex = 0
        Me.lbTotalAbonos.Text = "0"
        Me.lbTotalAbonos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTotalSR
        '
        Me.lbTotalSR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalSR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalSR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalSR.Location = New System.Drawing.Point(189, 224)
        Me.lbTotalSR.Name = "lbTotalSR"
        Me.lbTotalSR.Size = New System.Drawing.Size(76, 23)
        Me.lbTotalSR.TabIndex = 0
        Me.lbTotalSR.Text = "0"
        Me.lbTotalSR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgtHorasExtras
        '
        Me.dgtHorasExtras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtHorasExtras.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtHorasExtras.HeaderText = "Acerto (Hor. Extr.)"
        Me.dgtHorasExtras.Name = "dgtHorasExtras"
        Me.dgtHorasExtras.ReadOnly = True
        Me.dgtHorasExtras.Width = 80
        '
        'lbTotalHorasExtras
        '
        Me.lbTotalHorasExtras.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbTotalHorasExtras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTotalHorasExtras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTotalHorasExtras.Location = New System.Drawing.Point(265, 224)
        Me.lbTotalHorasExtras.Name = "lbTotalHorasExtras"
        Me.lbTotalHorasExtras.Size = New System.Drawing.Size(76, 23)
        Me.lbTotalHorasExtras.TabIndex = 0
        Me.lbTotalHorasExtras.Text = "0"
        Me.lbTotalHorasExtras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JEditarRecalculaVencimentosFixo
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lbTotalHorasExtras)
        Me.Controls.Add(Me.lbTotalSR)
        Me.Controls.Add(Me.lbTotalAbonos)
        Me.Controls.Add(Me.DGAbonos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(373, 257)
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGAbonos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAcerto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAcertoSR As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbTotalAbonos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTotalSR As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtHorasExtras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbTotalHorasExtras As Gizmox.WebGUI.Forms.Label
End Class
