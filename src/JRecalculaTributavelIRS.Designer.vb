<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRecalculaTributavelIRS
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
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdFechar = New Gizmox.WebGUI.Forms.Button()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGIRS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTributavelAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTributavelRecalculado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiferenca = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Dim Label13 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Panel1.SuspendLayout()
        CType(Me.DGIRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel1.Controls.Add(Me.CmdFechar)
        Panel1.Controls.Add(Me.Label4)
        Panel1.CustomTemplate = "PanelPopUp"
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(549, 26)
        Panel1.TabIndex = 1
        '
        'CmdFechar
        '
        Me.CmdFechar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdFechar.BackColor = System.Drawing.Color.White
        Me.CmdFechar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdFechar.Location = New System.Drawing.Point(526, 0)
        Me.CmdFechar.Name = "CmdFechar"
        Me.CmdFechar.Size = New System.Drawing.Size(23, 25)
        Me.CmdFechar.TabIndex = 0
        Me.CmdFechar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdFechar, "Fechar")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(232, 21)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "RECALCULAR TRIBUTAVEL IRS"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel2.CustomTemplate = "PanelPopUp"
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 388)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(549, 26)
        Panel2.TabIndex = 2
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(19, 35)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(70, 23)
        Label11.TabIndex = 0
        Label11.Text = "Processo"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(23, 53)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(107, 23)
        Label13.TabIndex = 0
        Label13.Text = "Mês Início Cálculo"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdRecalcular
        '
        Me.CmdRecalcular.BackColor = System.Drawing.Color.White
        Me.CmdRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdRecalcular.Location = New System.Drawing.Point(504, 34)
        Me.CmdRecalcular.Name = "CmdRecalcular"
        Me.CmdRecalcular.Size = New System.Drawing.Size(23, 24)
        Me.CmdRecalcular.TabIndex = 0
        Me.CmdRecalcular.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdRecalcular, "Validar")
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(153, 36)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(348, 20)
        Me.txtNome.TabIndex = 6
        '
        'DGIRS
        '
        Me.DGIRS.AllowDrag = False
        Me.DGIRS.AllowUserToAddRows = False
        Me.DGIRS.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGIRS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGIRS.BackgroundColor = System.Drawing.Color.White
        Me.DGIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGIRS.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGIRS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGIRS.ColumnHeadersHeight = 31
        Me.DGIRS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtMes, Me.dgtFF, Me.dgtTributavelAtual, Me.dgtDescAtual, Me.dgtTributavelRecalculado, Me.dgtDiferenca})
        Me.DGIRS.Dock = Gizmox.WebGUI.Forms.DockStyle.[Fill]
        Me.DGIRS.ItemsPerPage = 30
        Me.DGIRS.Location = New System.Drawing.Point(0, 0)
        Me.DGIRS.Name = "DGIRS"
        Me.DGIRS.ReadOnly = True
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGIRS.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGIRS.RowHeadersVisible = False
        Me.DGIRS.RowHeadersWidth = 50
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGIRS.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGIRS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGIRS.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGIRS.Size = New System.Drawing.Size(501, 303)
        Me.DGIRS.TabIndex = 0
        Me.DGIRS.UseInternalPaging = False
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtMes.Width = 120
        '
        'dgtFF
        '
        Me.dgtFF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        Me.dgtFF.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtFF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFF.HeaderText = "FF"
        Me.dgtFF.Name = "dgtFF"
        Me.dgtFF.ReadOnly = True
        Me.dgtFF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtFF.Width = 40
        '
        'dgtTributavelAtual
        '
        Me.dgtTributavelAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtTributavelAtual.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtTributavelAtual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTributavelAtual.HeaderText = "Tributável Atual"
        Me.dgtTributavelAtual.Name = "dgtTributavelAtual"
        Me.dgtTributavelAtual.ReadOnly = True
        Me.dgtTributavelAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTributavelAtual.Width = 90
        '
        'dgtDescAtual
        '
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtDescAtual.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtDescAtual.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescAtual.HeaderText = "Desc. Atual"
        Me.dgtDescAtual.Name = "dgtDescAtual"
        Me.dgtDescAtual.ReadOnly = True
        Me.dgtDescAtual.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDescAtual.Width = 60
        '
        'dgtTributavelRecalculado
        '
        Me.dgtTributavelRecalculado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtTributavelRecalculado.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtTributavelRecalculado.HeaderText = "Trib. Recalculado"
        Me.dgtTributavelRecalculado.Name = "dgtTributavelRecalculado"
        Me.dgtTributavelRecalculado.ReadOnly = True
        Me.dgtTributavelRecalculado.Width = 90
        '
        'dgtDiferenca
        '
        Me.dgtDiferenca.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtDiferenca.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtDiferenca.HeaderText = "Diferença"
        Me.dgtDiferenca.Name = "dgtDiferenca"
        Me.dgtDiferenca.ReadOnly = True
        Me.dgtDiferenca.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 192
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(81, 36)
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(66, 20)
        Me.txtProcesso.TabIndex = 6
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DGIRS)
        Me.Panel3.Location = New System.Drawing.Point(22, 70)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(501, 303)
        Me.Panel3.TabIndex = 7
        '
        'JRecalculaTributavelIRS
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.CmdRecalcular)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Panel2)
        Me.Controls.Add(Panel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(549, 414)
        Panel1.ResumeLayout(False)
        CType(Me.DGIRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdFechar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGIRS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTributavelAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtTributavelRecalculado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiferenca As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
