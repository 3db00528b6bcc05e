<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabBalSocQ5
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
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
    Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim Panel4 As Gizmox.WebGUI.Forms.Panel
    Dim lbID As Gizmox.WebGUI.Forms.Label
    Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Dim Label6 As Gizmox.WebGUI.Forms.Label
    Dim Label12 As Gizmox.WebGUI.Forms.Label
    Dim Label13 As Gizmox.WebGUI.Forms.Label
    Dim Label14 As Gizmox.WebGUI.Forms.Label
    Me.txtTotal = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtTotalF = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtTotalM = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtOutroF = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtCPLPF = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtOutroM = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtCPLPM = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtUniaoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.txtUniaoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
    Me.dgtCargo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgt6064M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgt6064F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgt6569M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgt6569F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtMais70M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtMais70F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtTotalM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtTotalF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
    Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
    Me.btExcel = New Gizmox.WebGUI.Forms.Button()
    Panel4 = New Gizmox.WebGUI.Forms.Panel()
    lbID = New Gizmox.WebGUI.Forms.Label()
    DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Label6 = New Gizmox.WebGUI.Forms.Label()
    Label12 = New Gizmox.WebGUI.Forms.Label()
    Label13 = New Gizmox.WebGUI.Forms.Label()
    Label14 = New Gizmox.WebGUI.Forms.Label()
    Panel4.SuspendLayout()
    CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel6.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel4
    '
    Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
    Panel4.Controls.Add(Me.btExcel)
    Panel4.Controls.Add(Me.txtTotal)
    Panel4.Controls.Add(Me.txtTotalF)
    Panel4.Controls.Add(Me.txtTotalM)
    Panel4.Controls.Add(Me.txtOutroF)
    Panel4.Controls.Add(Me.txtCPLPF)
    Panel4.Controls.Add(Me.txtOutroM)
    Panel4.Controls.Add(Me.txtCPLPM)
    Panel4.Controls.Add(Me.txtUniaoF)
    Panel4.Controls.Add(Me.txtUniaoM)
    Panel4.Controls.Add(lbID)
    Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
    Panel4.Location = New System.Drawing.Point(0, 270)
    Panel4.Name = "Panel1"
    Panel4.Size = New System.Drawing.Size(946, 24)
    Panel4.TabIndex = 0
    '
    'txtTotal
    '
    Me.txtTotal.AllowDrag = False
    Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtTotal.CustomStyle = "Masked"
    Me.txtTotal.Enabled = False
    Me.txtTotal.ForeColor = System.Drawing.Color.DimGray
    Me.txtTotal.Location = New System.Drawing.Point(882, 2)
    Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtTotal.Name = "txtTotal"
    Me.txtTotal.ReadOnly = True
    Me.txtTotal.Size = New System.Drawing.Size(50, 20)
    Me.txtTotal.TabIndex = 1
    Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtTotalF
    '
    Me.txtTotalF.AllowDrag = False
    Me.txtTotalF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtTotalF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtTotalF.CustomStyle = "Masked"
    Me.txtTotalF.Enabled = False
    Me.txtTotalF.ForeColor = System.Drawing.Color.DimGray
    Me.txtTotalF.Location = New System.Drawing.Point(832, 2)
    Me.txtTotalF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtTotalF.Name = "txtTotalF"
    Me.txtTotalF.ReadOnly = True
    Me.txtTotalF.Size = New System.Drawing.Size(50, 20)
    Me.txtTotalF.TabIndex = 1
    Me.txtTotalF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtTotalM
    '
    Me.txtTotalM.AllowDrag = False
    Me.txtTotalM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtTotalM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtTotalM.CustomStyle = "Masked"
    Me.txtTotalM.Enabled = False
    Me.txtTotalM.ForeColor = System.Drawing.Color.DimGray
    Me.txtTotalM.Location = New System.Drawing.Point(782, 2)
    Me.txtTotalM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtTotalM.Name = "txtTotalM"
    Me.txtTotalM.ReadOnly = True
    Me.txtTotalM.Size = New System.Drawing.Size(50, 20)
    Me.txtTotalM.TabIndex = 1
    Me.txtTotalM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtOutroF
    '
    Me.txtOutroF.AllowDrag = False
    Me.txtOutroF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtOutroF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtOutroF.CustomStyle = "Masked"
    Me.txtOutroF.Enabled = False
    Me.txtOutroF.ForeColor = System.Drawing.Color.DimGray
    Me.txtOutroF.Location = New System.Drawing.Point(732, 2)
    Me.txtOutroF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtOutroF.Name = "txtOutroF"
    Me.txtOutroF.ReadOnly = True
    Me.txtOutroF.Size = New System.Drawing.Size(50, 20)
    Me.txtOutroF.TabIndex = 1
    Me.txtOutroF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtCPLPF
    '
    Me.txtCPLPF.AllowDrag = False
    Me.txtCPLPF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtCPLPF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtCPLPF.CustomStyle = "Masked"
    Me.txtCPLPF.Enabled = False
    Me.txtCPLPF.ForeColor = System.Drawing.Color.DimGray
    Me.txtCPLPF.Location = New System.Drawing.Point(632, 2)
    Me.txtCPLPF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtCPLPF.Name = "txtCPLPF"
    Me.txtCPLPF.ReadOnly = True
    Me.txtCPLPF.Size = New System.Drawing.Size(50, 20)
    Me.txtCPLPF.TabIndex = 1
    Me.txtCPLPF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtOutroM
    '
    Me.txtOutroM.AllowDrag = False
    Me.txtOutroM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtOutroM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtOutroM.CustomStyle = "Masked"
    Me.txtOutroM.Enabled = False
    Me.txtOutroM.ForeColor = System.Drawing.Color.DimGray
    Me.txtOutroM.Location = New System.Drawing.Point(682, 2)
    Me.txtOutroM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtOutroM.Name = "txtOutroM"
    Me.txtOutroM.ReadOnly = True
    Me.txtOutroM.Size = New System.Drawing.Size(50, 20)
    Me.txtOutroM.TabIndex = 1
    Me.txtOutroM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtCPLPM
    '
    Me.txtCPLPM.AllowDrag = False
    Me.txtCPLPM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtCPLPM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtCPLPM.CustomStyle = "Masked"
    Me.txtCPLPM.Enabled = False
    Me.txtCPLPM.ForeColor = System.Drawing.Color.DimGray
    Me.txtCPLPM.Location = New System.Drawing.Point(582, 2)
    Me.txtCPLPM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtCPLPM.Name = "txtCPLPM"
    Me.txtCPLPM.ReadOnly = True
    Me.txtCPLPM.Size = New System.Drawing.Size(50, 20)
    Me.txtCPLPM.TabIndex = 1
    Me.txtCPLPM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtUniaoF
    '
    Me.txtUniaoF.AllowDrag = False
    Me.txtUniaoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtUniaoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtUniaoF.CustomStyle = "Masked"
    Me.txtUniaoF.Enabled = False
    Me.txtUniaoF.ForeColor = System.Drawing.Color.DimGray
    Me.txtUniaoF.Location = New System.Drawing.Point(532, 2)
    Me.txtUniaoF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtUniaoF.Name = "txtUniaoF"
    Me.txtUniaoF.ReadOnly = True
    Me.txtUniaoF.Size = New System.Drawing.Size(50, 20)
    Me.txtUniaoF.TabIndex = 1
    Me.txtUniaoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtUniaoM
    '
    Me.txtUniaoM.AllowDrag = False
    Me.txtUniaoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtUniaoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.txtUniaoM.CustomStyle = "Masked"
    Me.txtUniaoM.Enabled = False
    Me.txtUniaoM.ForeColor = System.Drawing.Color.DimGray
    Me.txtUniaoM.Location = New System.Drawing.Point(482, 2)
    Me.txtUniaoM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
    Me.txtUniaoM.Name = "txtUniaoM"
    Me.txtUniaoM.ReadOnly = True
    Me.txtUniaoM.Size = New System.Drawing.Size(50, 20)
    Me.txtUniaoM.TabIndex = 1
    Me.txtUniaoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'lbID
    '
    lbID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    lbID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lbID.Location = New System.Drawing.Point(170, 1)
    lbID.Name = "Label1"
    lbID.Size = New System.Drawing.Size(298, 23)
    lbID.TabIndex = 0
    lbID.Text = "TOTAL"
    lbID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
    'Label6
    '
    Label6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label6.Location = New System.Drawing.Point(800, 0)
    Label6.Name = "Label6"
    Label6.Size = New System.Drawing.Size(100, 21)
    Label6.TabIndex = 0
    Label6.Text = "TOTAL"
    Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label12
    '
    Label12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label12.Location = New System.Drawing.Point(503, 0)
    Label12.Name = "Label12"
    Label12.Size = New System.Drawing.Size(100, 21)
    Label12.TabIndex = 0
    Label12.Text = "União Europeia"
    Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label13
    '
    Label13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label13.Location = New System.Drawing.Point(602, 0)
    Label13.Name = "Label13"
    Label13.Size = New System.Drawing.Size(100, 21)
    Label13.TabIndex = 0
    Label13.Text = "CPLP"
    Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label14
    '
    Label14.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label14.Location = New System.Drawing.Point(701, 0)
    Label14.Name = "Label14"
    Label14.Size = New System.Drawing.Size(100, 21)
    Label14.TabIndex = 0
    Label14.Text = "Outros Países"
    Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'DGPessoal
    '
    Me.DGPessoal.AllowDrag = False
    Me.DGPessoal.AllowUserToAddRows = False
    Me.DGPessoal.AllowUserToResizeColumns = False
    Me.DGPessoal.AllowUserToResizeRows = False
    DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
    Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
    Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
    DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
    Me.DGPessoal.ColumnHeadersHeight = 32
    Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCargo, Me.dgt6064M, Me.dgt6064F, Me.dgt6569M, Me.dgt6569F, Me.dgtMais70M, Me.dgtMais70F, Me.dgtTotalM, Me.dgtTotalF, Me.dgtTotal, DataGridViewTextBoxColumn2})
    Me.DGPessoal.Location = New System.Drawing.Point(0, 20)
    Me.DGPessoal.Name = "DGPessoal"
    Me.DGPessoal.ReadOnly = True
    Me.DGPessoal.RowHeadersVisible = False
    Me.DGPessoal.RowHeadersWidth = 50
    DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
    DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.DimGray
    Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle7
    Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGPessoal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.DGPessoal.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
    Me.DGPessoal.Size = New System.Drawing.Size(946, 249)
    Me.DGPessoal.TabIndex = 0
    Me.DGPessoal.UseInternalPaging = False
    '
    'dgtCargo
    '
    Me.dgtCargo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtCargo.DefaultCellStyle = DataGridViewCellStyle8
    Me.dgtCargo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtCargo.HeaderText = "Cargo / Carreira / Grupo"
    Me.dgtCargo.Name = "dgtCargo"
    Me.dgtCargo.ReadOnly = True
    Me.dgtCargo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtCargo.Width = 490
    '
    'dgt6064M
    '
    Me.dgt6064M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgt6064M.DefaultCellStyle = DataGridViewCellStyle9
    Me.dgt6064M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgt6064M.HeaderText = "M"
    Me.dgt6064M.Name = "dgt6064M"
    Me.dgt6064M.ReadOnly = True
    Me.dgt6064M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgt6064M.Width = 50
    '
    'dgt6064F
    '
    Me.dgt6064F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle10.Format = "0"
    DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgt6064F.DefaultCellStyle = DataGridViewCellStyle10
    Me.dgt6064F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgt6064F.HeaderText = "F"
    Me.dgt6064F.Name = "dgt6064F"
    Me.dgt6064F.ReadOnly = True
    Me.dgt6064F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgt6064F.Width = 50
    '
    'dgt6569M
    '
    Me.dgt6569M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgt6569M.DefaultCellStyle = DataGridViewCellStyle11
    Me.dgt6569M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgt6569M.HeaderText = "M"
    Me.dgt6569M.Name = "dgt6569M"
    Me.dgt6569M.ReadOnly = True
    Me.dgt6569M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgt6569M.Width = 50
    '
    'dgt6569F
    '
    Me.dgt6569F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgt6569F.DefaultCellStyle = DataGridViewCellStyle12
    Me.dgt6569F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgt6569F.HeaderText = "F"
    Me.dgt6569F.Name = "dgt6569F"
    Me.dgt6569F.ReadOnly = True
    Me.dgt6569F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgt6569F.Width = 50
    '
    'dgtMais70M
    '
    Me.dgtMais70M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtMais70M.DefaultCellStyle = DataGridViewCellStyle13
    Me.dgtMais70M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtMais70M.HeaderText = "M"
    Me.dgtMais70M.Name = "dgtMais70M"
    Me.dgtMais70M.ReadOnly = True
    Me.dgtMais70M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtMais70M.Width = 50
    '
    'dgtMais70F
    '
    Me.dgtMais70F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle14.NullValue = Nothing
    Me.dgtMais70F.DefaultCellStyle = DataGridViewCellStyle14
    Me.dgtMais70F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtMais70F.HeaderText = "F"
    Me.dgtMais70F.Name = "dgtMais70F"
    Me.dgtMais70F.ReadOnly = True
    Me.dgtMais70F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtMais70F.Width = 50
    '
    'dgtTotalM
    '
    Me.dgtTotalM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtTotalM.DefaultCellStyle = DataGridViewCellStyle15
    Me.dgtTotalM.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtTotalM.HeaderText = "M"
    Me.dgtTotalM.Name = "dgtTotalM"
    Me.dgtTotalM.ReadOnly = True
    Me.dgtTotalM.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtTotalM.Width = 50
    '
    'dgtTotalF
    '
    Me.dgtTotalF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle16.NullValue = Nothing
    Me.dgtTotalF.DefaultCellStyle = DataGridViewCellStyle16
    Me.dgtTotalF.HeaderText = "F"
    Me.dgtTotalF.Name = "dgtTotalF"
    Me.dgtTotalF.ReadOnly = True
    Me.dgtTotalF.Width = 50
    '
    'dgtTotal
    '
    Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle17.NullValue = Nothing
    Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle17
    Me.dgtTotal.HeaderText = "Total"
    Me.dgtTotal.Name = "dgtTotal"
    Me.dgtTotal.ReadOnly = True
    Me.dgtTotal.Width = 50
    '
    'Panel6
    '
    Me.Panel6.AutoScroll = True
    Me.Panel6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
    Me.Panel6.Controls.Add(Label14)
    Me.Panel6.Controls.Add(Label13)
    Me.Panel6.Controls.Add(Label12)
    Me.Panel6.Controls.Add(Label6)
    Me.Panel6.Controls.Add(Me.DGPessoal)
    Me.Panel6.Controls.Add(Panel4)
    Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Panel6.Location = New System.Drawing.Point(0, 0)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Size = New System.Drawing.Size(946, 294)
    Me.Panel6.TabIndex = 1
    '
    'btExcel
    '
    Me.btExcel.BackColor = System.Drawing.Color.White
    Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btExcel.Location = New System.Drawing.Point(3, 0)
    Me.btExcel.Name = "btExcel"
    Me.btExcel.Size = New System.Drawing.Size(23, 25)
    Me.btExcel.TabIndex = 2
    Me.btExcel.Text = "E"
    Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
    '
    'TabBalSocQ5
    '
    Me.Controls.Add(Me.Panel6)
    Me.Size = New System.Drawing.Size(946, 294)
    Panel4.ResumeLayout(False)
    CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel6.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents txtUniaoM As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
  Friend WithEvents dgtCargo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgt6064M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgt6064F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgt6569M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgt6569F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgtMais70M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgtMais70F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgtTotalM As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
  Friend WithEvents txtCPLPF As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents txtCPLPM As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents txtUniaoF As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents txtOutroM As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents dgtTotalF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents txtTotalF As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents txtTotalM As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents txtOutroF As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
End Class
