<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabFaltasVencimentos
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
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim dgtCodigoFaltaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim AlternatingRowsDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim ColumnHeadersDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim RowsDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtCodigoFaltaDefaultCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtTipoFaltaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_SR_RegConvergenteDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_Vencimento_RegConvergenteDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_Doenca_RegConvergenteDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_Parentalidade_RegConvergenteDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_INJ_RegConvergenteDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_CGA_RegConvergenteDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_SR_RegSSDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_Vencimento_RegSSDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_Doenca_RegSSDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_Parentalidade_RegSSDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_Inj_RegSSDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgckb_SS_RegSSDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGFaltasVencimentos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCodigoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckb_SR_RegConvergente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_Vencimento_RegConvergente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_Doenca_RegConvergente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_Parentalidade_RegConvergente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_INJ_RegConvergente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_CGA_RegConvergente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_SR_RegSS = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_Vencimento_RegSS = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_Doenca_RegSS = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_Parentalidade_RegSS = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_Inj_RegSS = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgckb_SS_RegSS = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGFaltasVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel2.Controls.Add(Label1)
        Panel2.Controls.Add(Label4)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(915, 16)
        Panel2.TabIndex = 0
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(775, 2)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(158, 22)
        Label1.TabIndex = 3
        Label1.Text = "Regime Seg. Social"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(534, 2)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(238, 22)
        Label4.TabIndex = 3
        Label4.Text = "Regime Convergente"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn1.DefaultCellStyle = dgtCodigoFaltaDefaultCellStyle
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 52
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 946.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(956, 324)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.DGFaltasVencimentos)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(8, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 286)
        Me.Panel1.TabIndex = 0
        '
        'DGFaltasVencimentos
        '
        Me.DGFaltasVencimentos.AllowDrag = False
        Me.DGFaltasVencimentos.AllowUserToAddRows = False
        Me.DGFaltasVencimentos.AllowUserToResizeColumns = False
        Me.DGFaltasVencimentos.AllowUserToResizeRows = False
        AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        AlternatingRowsDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltasVencimentos.AlternatingRowsDefaultCellStyle = AlternatingRowsDefaultCellStyle
        Me.DGFaltasVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltasVencimentos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGFaltasVencimentos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGFaltasVencimentos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.SunkenVertical
        ColumnHeadersDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        ColumnHeadersDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        ColumnHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        ColumnHeadersDefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        ColumnHeadersDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltasVencimentos.ColumnHeadersDefaultCellStyle = ColumnHeadersDefaultCellStyle
        Me.DGFaltasVencimentos.ColumnHeadersHeight = 26
        Me.DGFaltasVencimentos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCodigoFalta, Me.dgtTipoFalta, Me.dgckb_SR_RegConvergente, Me.dgckb_Vencimento_RegConvergente, Me.dgckb_Doenca_RegConvergente, Me.dgckb_Parentalidade_RegConvergente, Me.dgckb_INJ_RegConvergente, Me.dgckb_CGA_RegConvergente, Me.dgckb_SR_RegSS, Me.dgckb_Vencimento_RegSS, Me.dgckb_Doenca_RegSS, Me.dgckb_Parentalidade_RegSS, Me.dgckb_Inj_RegSS, Me.dgckb_SS_RegSS, DataGridViewTextBoxColumn1})
        Me.DGFaltasVencimentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGFaltasVencimentos.ItemsPerPage = 30
        Me.DGFaltasVencimentos.Location = New System.Drawing.Point(0, 0)
        Me.DGFaltasVencimentos.Name = "DGFaltasVencimentos"
        Me.DGFaltasVencimentos.ReadOnly = True
        Me.DGFaltasVencimentos.RowHeadersVisible = False
        Me.DGFaltasVencimentos.RowHeadersWidth = 50
        RowsDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RowsDefaultCellStyle.ForeColor = System.Drawing.Color.DimGray
        RowsDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        RowsDefaultCellStyle.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFaltasVencimentos.RowsDefaultCellStyle = RowsDefaultCellStyle
        Me.DGFaltasVencimentos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltasVencimentos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltasVencimentos.Size = New System.Drawing.Size(915, 286)
        Me.DGFaltasVencimentos.TabIndex = 0
        Me.DGFaltasVencimentos.UseInternalPaging = False
        '
        'dgtCodigoFalta
        '
        Me.dgtCodigoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgtCodigoFaltaDefaultCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgtCodigoFaltaDefaultCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCodigoFalta.DefaultCellStyle = dgtCodigoFaltaDefaultCellStyle1
        Me.dgtCodigoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodigoFalta.HeaderText = "Cód."
        Me.dgtCodigoFalta.Name = "dgtCodigoFalta"
        Me.dgtCodigoFalta.ReadOnly = True
        Me.dgtCodigoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCodigoFalta.Width = 45
        '
        'dgtTipoFalta
        '
        Me.dgtTipoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgtTipoFaltaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dgtTipoFaltaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtTipoFaltaDefaultCellStyle.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtTipoFalta.DefaultCellStyle = dgtTipoFaltaDefaultCellStyle
        Me.dgtTipoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoFalta.HeaderText = "Tipo de Falta"
        Me.dgtTipoFalta.Name = "dgtTipoFalta"
        Me.dgtTipoFalta.ReadOnly = True
        Me.dgtTipoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipoFalta.Width = 488
        '
        'dgckb_SR_RegConvergente
        '
        Me.dgckb_SR_RegConvergente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_SR_RegConvergenteDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_SR_RegConvergenteDefaultCellStyle.NullValue = False
        Me.dgckb_SR_RegConvergente.DefaultCellStyle = dgckb_SR_RegConvergenteDefaultCellStyle
        Me.dgckb_SR_RegConvergente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_SR_RegConvergente.HeaderText = "SR"
        Me.dgckb_SR_RegConvergente.Name = "dgckb_SR_RegConvergente"
        Me.dgckb_SR_RegConvergente.ReadOnly = True
        Me.dgckb_SR_RegConvergente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_SR_RegConvergente.Width = 40
        '
        'dgckb_Vencimento_RegConvergente
        '
        Me.dgckb_Vencimento_RegConvergente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_Vencimento_RegConvergenteDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_Vencimento_RegConvergenteDefaultCellStyle.NullValue = False
        Me.dgckb_Vencimento_RegConvergente.DefaultCellStyle = dgckb_Vencimento_RegConvergenteDefaultCellStyle
        Me.dgckb_Vencimento_RegConvergente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_Vencimento_RegConvergente.HeaderText = "Venc."
        Me.dgckb_Vencimento_RegConvergente.Name = "dgckb_Vencimento_RegConvergente"
        Me.dgckb_Vencimento_RegConvergente.ReadOnly = True
        Me.dgckb_Vencimento_RegConvergente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_Vencimento_RegConvergente.Width = 40
        '
        'dgckb_Doenca_RegConvergente
        '
        Me.dgckb_Doenca_RegConvergente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_Doenca_RegConvergenteDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_Doenca_RegConvergenteDefaultCellStyle.NullValue = False
        Me.dgckb_Doenca_RegConvergente.DefaultCellStyle = dgckb_Doenca_RegConvergenteDefaultCellStyle
        Me.dgckb_Doenca_RegConvergente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_Doenca_RegConvergente.HeaderText = "Doe."
        Me.dgckb_Doenca_RegConvergente.Name = "dgckb_Doenca_RegConvergente"
        Me.dgckb_Doenca_RegConvergente.ReadOnly = True
        Me.dgckb_Doenca_RegConvergente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_Doenca_RegConvergente.Width = 40
        '
        'dgckb_Parentalidade_RegConvergente
        '
        Me.dgckb_Parentalidade_RegConvergente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_Parentalidade_RegConvergenteDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_Parentalidade_RegConvergenteDefaultCellStyle.NullValue = False
        Me.dgckb_Parentalidade_RegConvergente.DefaultCellStyle = dgckb_Parentalidade_RegConvergenteDefaultCellStyle
        Me.dgckb_Parentalidade_RegConvergente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_Parentalidade_RegConvergente.HeaderText = "Par."
        Me.dgckb_Parentalidade_RegConvergente.Name = "dgckb_Parentalidade_RegConvergente"
        Me.dgckb_Parentalidade_RegConvergente.ReadOnly = True
        Me.dgckb_Parentalidade_RegConvergente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_Parentalidade_RegConvergente.Width = 40
        '
        'dgckb_INJ_RegConvergente
        '
        Me.dgckb_INJ_RegConvergente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_INJ_RegConvergenteDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_INJ_RegConvergenteDefaultCellStyle.NullValue = False
        Me.dgckb_INJ_RegConvergente.DefaultCellStyle = dgckb_INJ_RegConvergenteDefaultCellStyle
        Me.dgckb_INJ_RegConvergente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_INJ_RegConvergente.HeaderText = "Inj"
        Me.dgckb_INJ_RegConvergente.Name = "dgckb_INJ_RegConvergente"
        Me.dgckb_INJ_RegConvergente.ReadOnly = True
        Me.dgckb_INJ_RegConvergente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_INJ_RegConvergente.Width = 40
        '
        'dgckb_CGA_RegConvergente
        '
        Me.dgckb_CGA_RegConvergente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_CGA_RegConvergenteDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_CGA_RegConvergenteDefaultCellStyle.NullValue = False
        Me.dgckb_CGA_RegConvergente.DefaultCellStyle = dgckb_CGA_RegConvergenteDefaultCellStyle
        Me.dgckb_CGA_RegConvergente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_CGA_RegConvergente.HeaderText = "CGA"
        Me.dgckb_CGA_RegConvergente.Name = "dgckb_CGA_RegConvergente"
        Me.dgckb_CGA_RegConvergente.ReadOnly = True
        Me.dgckb_CGA_RegConvergente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_CGA_RegConvergente.Width = 40
        '
        'dgckb_SR_RegSS
        '
        Me.dgckb_SR_RegSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_SR_RegSSDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_SR_RegSSDefaultCellStyle.NullValue = False
        Me.dgckb_SR_RegSS.DefaultCellStyle = dgckb_SR_RegSSDefaultCellStyle
        Me.dgckb_SR_RegSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_SR_RegSS.HeaderText = "SR"
        Me.dgckb_SR_RegSS.Name = "dgckb_SR_RegSS"
        Me.dgckb_SR_RegSS.ReadOnly = True
        Me.dgckb_SR_RegSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_SR_RegSS.Width = 40
        '
        'dgckb_Vencimento_RegSS
        '
        Me.dgckb_Vencimento_RegSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_Vencimento_RegSSDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_Vencimento_RegSSDefaultCellStyle.NullValue = False
        Me.dgckb_Vencimento_RegSS.DefaultCellStyle = dgckb_Vencimento_RegSSDefaultCellStyle
        Me.dgckb_Vencimento_RegSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_Vencimento_RegSS.HeaderText = "Venc."
        Me.dgckb_Vencimento_RegSS.Name = "dgckb_Vencimento_RegSS"
        Me.dgckb_Vencimento_RegSS.ReadOnly = True
        Me.dgckb_Vencimento_RegSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_Vencimento_RegSS.Width = 40
        '
        'dgckb_Doenca_RegSS
        '
        Me.dgckb_Doenca_RegSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_Doenca_RegSSDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_Doenca_RegSSDefaultCellStyle.NullValue = False
        Me.dgckb_Doenca_RegSS.DefaultCellStyle = dgckb_Doenca_RegSSDefaultCellStyle
        Me.dgckb_Doenca_RegSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_Doenca_RegSS.HeaderText = "Doe."
        Me.dgckb_Doenca_RegSS.Name = "dgckb_Doenca_RegSS"
        Me.dgckb_Doenca_RegSS.ReadOnly = True
        Me.dgckb_Doenca_RegSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_Doenca_RegSS.Visible = False
        Me.dgckb_Doenca_RegSS.Width = 40
        '
        'dgckb_Parentalidade_RegSS
        '
        Me.dgckb_Parentalidade_RegSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_Parentalidade_RegSSDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_Parentalidade_RegSSDefaultCellStyle.NullValue = False
        Me.dgckb_Parentalidade_RegSS.DefaultCellStyle = dgckb_Parentalidade_RegSSDefaultCellStyle
        Me.dgckb_Parentalidade_RegSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_Parentalidade_RegSS.HeaderText = "Par."
        Me.dgckb_Parentalidade_RegSS.Name = "dgckb_Parentalidade_RegSS"
        Me.dgckb_Parentalidade_RegSS.ReadOnly = True
        Me.dgckb_Parentalidade_RegSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_Parentalidade_RegSS.Visible = False
        Me.dgckb_Parentalidade_RegSS.Width = 40
        '
        'dgckb_Inj_RegSS
        '
        Me.dgckb_Inj_RegSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_Inj_RegSSDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_Inj_RegSSDefaultCellStyle.NullValue = False
        Me.dgckb_Inj_RegSS.DefaultCellStyle = dgckb_Inj_RegSSDefaultCellStyle
        Me.dgckb_Inj_RegSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_Inj_RegSS.HeaderText = "Inj"
        Me.dgckb_Inj_RegSS.Name = "dgckb_Inj_RegSS"
        Me.dgckb_Inj_RegSS.ReadOnly = True
        Me.dgckb_Inj_RegSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_Inj_RegSS.Width = 40
        '
        'dgckb_SS_RegSS
        '
        Me.dgckb_SS_RegSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        dgckb_SS_RegSSDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgckb_SS_RegSSDefaultCellStyle.NullValue = False
        Me.dgckb_SS_RegSS.DefaultCellStyle = dgckb_SS_RegSSDefaultCellStyle
        Me.dgckb_SS_RegSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckb_SS_RegSS.HeaderText = " SS"
        Me.dgckb_SS_RegSS.Name = "dgckb_SS_RegSS"
        Me.dgckb_SS_RegSS.ReadOnly = True
        Me.dgckb_SS_RegSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckb_SS_RegSS.Width = 40
        '
        'TabFaltasVencimentos
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(931, 324)
        Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGFaltasVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGFaltasVencimentos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtCodigoFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipoFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgckb_SR_RegConvergente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_Vencimento_RegConvergente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_INJ_RegConvergente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_CGA_RegConvergente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_Inj_RegSS As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_SR_RegSS As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_Vencimento_RegSS As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_SS_RegSS As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_Doenca_RegConvergente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_Parentalidade_RegConvergente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_Doenca_RegSS As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgckb_Parentalidade_RegSS As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
