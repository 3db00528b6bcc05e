<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabQuadro31
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.txtHorasOutros = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtHorasRemun = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalOutros = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalTrabalhoSupl = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalRefeicao = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalRemunReg = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalSFN = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalRemunBase = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalFunc = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtCargo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNumFunc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtRemunBase = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtSFN = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtSubRefeicao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtSuplRemRegul = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtRemTrabSupl = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtOutrosSupl = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtHorasRemun = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtHorasSupl = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel
        Me.btExcel = New Gizmox.WebGUI.Forms.Button
        Panel1 = New Gizmox.WebGUI.Forms.Panel
        Label1 = New Gizmox.WebGUI.Forms.Label
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Panel1.Controls.Add(Me.btExcel)
        Panel1.Controls.Add(Me.txtHorasOutros)
        Panel1.Controls.Add(Me.txtHorasRemun)
        Panel1.Controls.Add(Me.txtTotalOutros)
        Panel1.Controls.Add(Me.txtTotalTrabalhoSupl)
        Panel1.Controls.Add(Me.txtTotalRefeicao)
        Panel1.Controls.Add(Me.txtTotalRemunReg)
        Panel1.Controls.Add(Me.txtTotalSFN)
        Panel1.Controls.Add(Me.txtTotalRemunBase)
        Panel1.Controls.Add(Me.txtTotalFunc)
        Panel1.Controls.Add(Label1)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel1.Location = New System.Drawing.Point(0, 270)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(946, 24)
        Panel1.TabIndex = 0
        '
        'txtHorasOutros
        '
        Me.txtHorasOutros.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasOutros.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasOutros.Enabled = False
        Me.txtHorasOutros.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasOutros.Location = New System.Drawing.Point(868, 3)
        Me.txtHorasOutros.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtHorasOutros.Name = "txtHorasOutros"
        Me.txtHorasOutros.ReadOnly = True
        Me.txtHorasOutros.Size = New System.Drawing.Size(60, 20)
        Me.txtHorasOutros.TabIndex = 1
        Me.txtHorasOutros.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasRemun
        '
        Me.txtHorasRemun.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasRemun.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasRemun.Enabled = False
        Me.txtHorasRemun.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasRemun.Location = New System.Drawing.Point(809, 3)
        Me.txtHorasRemun.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtHorasRemun.Name = "txtHorasRemun"
        Me.txtHorasRemun.ReadOnly = True
        Me.txtHorasRemun.Size = New System.Drawing.Size(60, 20)
        Me.txtHorasRemun.TabIndex = 1
        Me.txtHorasRemun.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalOutros
        '
        Me.txtTotalOutros.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalOutros.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalOutros.Enabled = False
        Me.txtTotalOutros.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalOutros.Location = New System.Drawing.Point(744, 3)
        Me.txtTotalOutros.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalOutros.Name = "txtTotalOutros"
        Me.txtTotalOutros.ReadOnly = True
        Me.txtTotalOutros.Size = New System.Drawing.Size(66, 20)
        Me.txtTotalOutros.TabIndex = 1
        Me.txtTotalOutros.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalTrabalhoSupl
        '
        Me.txtTotalTrabalhoSupl.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalTrabalhoSupl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalTrabalhoSupl.Enabled = False
        Me.txtTotalTrabalhoSupl.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalTrabalhoSupl.Location = New System.Drawing.Point(679, 3)
        Me.txtTotalTrabalhoSupl.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalTrabalhoSupl.Name = "txtTotalTrabalhoSupl"
        Me.txtTotalTrabalhoSupl.ReadOnly = True
        Me.txtTotalTrabalhoSupl.Size = New System.Drawing.Size(66, 20)
        Me.txtTotalTrabalhoSupl.TabIndex = 1
        Me.txtTotalTrabalhoSupl.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalRefeicao
        '
        Me.txtTotalRefeicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRefeicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRefeicao.Enabled = False
        Me.txtTotalRefeicao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRefeicao.Location = New System.Drawing.Point(517, 3)
        Me.txtTotalRefeicao.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalRefeicao.Name = "txtTotalRefeicao"
        Me.txtTotalRefeicao.ReadOnly = True
        Me.txtTotalRefeicao.Size = New System.Drawing.Size(81, 20)
        Me.txtTotalRefeicao.TabIndex = 1
        Me.txtTotalRefeicao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalRemunReg
        '
        Me.txtTotalRemunReg.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemunReg.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemunReg.Enabled = False
        Me.txtTotalRemunReg.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemunReg.Location = New System.Drawing.Point(597, 3)
        Me.txtTotalRemunReg.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalRemunReg.Name = "txtTotalRemunReg"
        Me.txtTotalRemunReg.ReadOnly = True
        Me.txtTotalRemunReg.Size = New System.Drawing.Size(83, 20)
        Me.txtTotalRemunReg.TabIndex = 1
        Me.txtTotalRemunReg.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalSFN
        '
        Me.txtTotalSFN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalSFN.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSFN.Enabled = False
        Me.txtTotalSFN.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalSFN.Location = New System.Drawing.Point(438, 3)
        Me.txtTotalSFN.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalSFN.Name = "txtTotalSFN"
        Me.txtTotalSFN.ReadOnly = True
        Me.txtTotalSFN.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalSFN.TabIndex = 1
        Me.txtTotalSFN.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalRemunBase
        '
        Me.txtTotalRemunBase.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRemunBase.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemunBase.Enabled = False
        Me.txtTotalRemunBase.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemunBase.Location = New System.Drawing.Point(358, 3)
        Me.txtTotalRemunBase.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalRemunBase.Name = "txtTotalRemunBase"
        Me.txtTotalRemunBase.ReadOnly = True
        Me.txtTotalRemunBase.Size = New System.Drawing.Size(81, 20)
        Me.txtTotalRemunBase.TabIndex = 1
        Me.txtTotalRemunBase.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalFunc
        '
        Me.txtTotalFunc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalFunc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFunc.Enabled = False
        Me.txtTotalFunc.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalFunc.Location = New System.Drawing.Point(306, 3)
        Me.txtTotalFunc.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalFunc.Name = "txtTotalFunc"
        Me.txtTotalFunc.ReadOnly = True
        Me.txtTotalFunc.Size = New System.Drawing.Size(53, 20)
        Me.txtTotalFunc.TabIndex = 1
        Me.txtTotalFunc.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(260, 1)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(47, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 15
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPessoal.ColumnHeadersHeight = 32
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCargo, Me.dgtNumFunc, Me.dgtRemunBase, Me.dgtSFN, Me.dgtSubRefeicao, Me.dgtSuplRemRegul, Me.dgtRemTrabSupl, Me.dgtOutrosSupl, Me.dgtHorasRemun, Me.dgtHorasSupl, DataGridViewTextBoxColumn1})
        Me.DGPessoal.Location = New System.Drawing.Point(0, 0)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = True
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGPessoal.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGPessoal.Size = New System.Drawing.Size(946, 269)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtCargo
        '
        Me.dgtCargo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCargo.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtCargo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargo.HeaderText = "Cargo / Carreira / Grupo"
        Me.dgtCargo.Name = "dgtCargo"
        Me.dgtCargo.ReadOnly = True
        Me.dgtCargo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargo.Width = 310
        '
        'dgtNumFunc
        '
        Me.dgtNumFunc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumFunc.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtNumFunc.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumFunc.HeaderText = "Nº Func."
        Me.dgtNumFunc.Name = "dgtNumFunc"
        Me.dgtNumFunc.ReadOnly = True
        Me.dgtNumFunc.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumFunc.Width = 50
        '
        'dgtRemunBase
        '
        Me.dgtRemunBase.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRemunBase.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtRemunBase.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemunBase.HeaderText = "Remuner. Base"
        Me.dgtRemunBase.Name = "dgtRemunBase"
        Me.dgtRemunBase.ReadOnly = True
        Me.dgtRemunBase.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemunBase.Width = 80
        '
        'dgtSFN
        '
        Me.dgtSFN.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSFN.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtSFN.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSFN.HeaderText = "Sub. Férias Natal"
        Me.dgtSFN.Name = "dgtSFN"
        Me.dgtSFN.ReadOnly = True
        Me.dgtSFN.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSFN.Width = 80
        '
        'dgtSubRefeicao
        '
        Me.dgtSubRefeicao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSubRefeicao.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtSubRefeicao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSubRefeicao.HeaderText = "Sub. Refeição"
        Me.dgtSubRefeicao.Name = "dgtSubRefeicao"
        Me.dgtSubRefeicao.ReadOnly = True
        Me.dgtSubRefeicao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSubRefeicao.Width = 80
        '
        'dgtSuplRemRegul
        '
        Me.dgtSuplRemRegul.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtSuplRemRegul.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtSuplRemRegul.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSuplRemRegul.HeaderText = "Supl. Rem. Regul."
        Me.dgtSuplRemRegul.Name = "dgtSuplRemRegul"
        Me.dgtSuplRemRegul.ReadOnly = True
        Me.dgtSuplRemRegul.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSuplRemRegul.Width = 80
        '
        'dgtRemTrabSupl
        '
        Me.dgtRemTrabSupl.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRemTrabSupl.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtRemTrabSupl.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemTrabSupl.HeaderText = "Trabalho Supl."
        Me.dgtRemTrabSupl.Name = "dgtRemTrabSupl"
        Me.dgtRemTrabSupl.ReadOnly = True
        Me.dgtRemTrabSupl.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemTrabSupl.Width = 65
        '
        'dgtOutrosSupl
        '
        Me.dgtOutrosSupl.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtOutrosSupl.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtOutrosSupl.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtOutrosSupl.HeaderText = "Outros Suplem."
        Me.dgtOutrosSupl.Name = "dgtOutrosSupl"
        Me.dgtOutrosSupl.ReadOnly = True
        Me.dgtOutrosSupl.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtOutrosSupl.Width = 65
        '
        'dgtHorasRemun
        '
        Me.dgtHorasRemun.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.NullValue = Nothing
        Me.dgtHorasRemun.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtHorasRemun.HeaderText = "Horas Remun."
        Me.dgtHorasRemun.Name = "dgtHorasRemun"
        Me.dgtHorasRemun.ReadOnly = True
        Me.dgtHorasRemun.Width = 60
        '
        'dgtHorasSupl
        '
        Me.dgtHorasSupl.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        Me.dgtHorasSupl.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtHorasSupl.HeaderText = "Horas Supl."
        Me.dgtHorasSupl.Name = "dgtHorasSupl"
        Me.dgtHorasSupl.ReadOnly = True
        Me.dgtHorasSupl.Width = 50
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.Controls.Add(Me.DGPessoal)
        Me.Panel6.Controls.Add(Panel1)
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
        Me.btExcel.Location = New System.Drawing.Point(0, 0)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'TabQuadro31
        '
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(946, 294)
        Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTotalFunc As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtCargo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumFunc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemunBase As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSFN As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSubRefeicao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSuplRemRegul As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemTrabSupl As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtOutrosSupl As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtTotalRefeicao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalSFN As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalRemunBase As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalRemunReg As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtHorasRemun As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasSupl As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtHorasOutros As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtHorasRemun As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalOutros As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalTrabalhoSupl As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button

End Class
