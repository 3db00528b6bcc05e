Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabIRT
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
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGTIRT = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDe = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDeValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAte = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAteValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtParcela = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtParcelaValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTaxa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtExcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtExcessoValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdActualizarIRS = New Gizmox.WebGUI.Forms.Button()
        Me.lblDependentes = New Gizmox.WebGUI.Forms.Label()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel2.SuspendLayout()
        CType(Me.DGTIRT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel2.Controls.Add(Me.DGTIRT)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(5, 5)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(921, 25)
        Panel2.TabIndex = 0
        '
        'DGTIRT
        '
        Me.DGTIRT.AllowDrag = False
        Me.DGTIRT.AllowUserToAddRows = False
        Me.DGTIRT.AllowUserToResizeColumns = False
        Me.DGTIRT.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTIRT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGTIRT.BackgroundColor = System.Drawing.Color.White
        Me.DGTIRT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGTIRT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGTIRT.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTIRT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGTIRT.ColumnHeadersHeight = 26
        Me.DGTIRT.ColumnHeadersVisible = False
        Me.DGTIRT.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtEscalao, Me.dgtDe, Me.dgtDeValor, Me.dgtAte, Me.dgtAteValor, Me.dgtParcela, Me.dgtParcelaValor, Me.dgtTaxa, Me.dgtExcesso, Me.dgtExcessoValor, DataGridViewTextBoxColumn1})
        Me.DGTIRT.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGTIRT.Location = New System.Drawing.Point(0, 0)
        Me.DGTIRT.Name = "DGTIRT"
        Me.DGTIRT.RowHeadersVisible = False
        Me.DGTIRT.RowHeadersWidth = 50
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGTIRT.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGTIRT.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTIRT.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTIRT.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGTIRT.Size = New System.Drawing.Size(921, 289)
        Me.DGTIRT.TabIndex = 0
        Me.DGTIRT.UseInternalPaging = False
        '
        'dgtEscalao
        '
        Me.dgtEscalao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEscalao.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtEscalao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscalao.HeaderText = " Escalao"
        Me.dgtEscalao.Name = "dgtEscalao"
        Me.dgtEscalao.ReadOnly = True
        Me.dgtEscalao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEscalao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtEscalao.Width = 99
        '
        'dgtDe
        '
        Me.dgtDe.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        Me.dgtDe.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDe.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDe.HeaderText = "De"
        Me.dgtDe.Name = "dgtDe"
        Me.dgtDe.ReadOnly = True
        Me.dgtDe.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDe.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDe.Width = 30
        '
        'dgtDeValor
        '
        Me.dgtDeValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDeValor.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDeValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDeValor.HeaderText = " LimiteDe"
        Me.dgtDeValor.Name = "dgtDeValor"
        Me.dgtDeValor.ReadOnly = True
        Me.dgtDeValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDeValor.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDeValor.Width = 85
        '
        'dgtAte
        '
        Me.dgtAte.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAte.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtAte.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAte.HeaderText = "Até"
        Me.dgtAte.Name = "dgtAte"
        Me.dgtAte.ReadOnly = True
        Me.dgtAte.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAte.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAte.Width = 20
        '
        'dgtAteValor
        '
        Me.dgtAteValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtAteValor.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtAteValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAteValor.HeaderText = " LimiteAte"
        Me.dgtAteValor.Name = "dgtAteValor"
        Me.dgtAteValor.ReadOnly = True
        Me.dgtAteValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAteValor.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAteValor.Width = 85
        '
        'dgtParcela
        '
        Me.dgtParcela.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtParcela.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtParcela.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtParcela.HeaderText = " Parcela"
        Me.dgtParcela.Name = "dgtParcela"
        Me.dgtParcela.ReadOnly = True
        Me.dgtParcela.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtParcela.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtParcela.Width = 80
        '
        'dgtParcelaValor
        '
        Me.dgtParcelaValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtParcelaValor.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtParcelaValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtParcelaValor.HeaderText = "ParcelaValor"
        Me.dgtParcelaValor.Name = "dgtParcelaValor"
        Me.dgtParcelaValor.ReadOnly = True
        Me.dgtParcelaValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtParcelaValor.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtParcelaValor.Width = 85
        '
        'dgtTaxa
        '
        Me.dgtTaxa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.NullValue = Nothing
        Me.dgtTaxa.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtTaxa.HeaderText = "Taxa"
        Me.dgtTaxa.Name = "dgtTaxa"
        Me.dgtTaxa.ReadOnly = True
        Me.dgtTaxa.Width = 60
        '
        'dgtExcesso
        '
        Me.dgtExcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtExcesso.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtExcesso.HeaderText = "Excesso"
        Me.dgtExcesso.Name = "dgtExcesso"
        Me.dgtExcesso.ReadOnly = True
        Me.dgtExcesso.Width = 90
        '
        'dgtExcessoValor
        '
        Me.dgtExcessoValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtExcessoValor.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtExcessoValor.HeaderText = "ExcessoValor"
        Me.dgtExcessoValor.Name = "dgtExcessoValor"
        Me.dgtExcessoValor.ReadOnly = True
        Me.dgtExcessoValor.Width = 85
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle19
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 15
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(485, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 22)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Taxa"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(129, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(354, 22)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Grupos de Rendimento"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdActualizarIRS
        '
        Me.CmdActualizarIRS.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.CmdActualizarIRS.BackColor = System.Drawing.Color.White
        Me.CmdActualizarIRS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActualizarIRS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdActualizarIRS.Location = New System.Drawing.Point(886, -1)
        Me.CmdActualizarIRS.Name = "CmdActualizarIRS"
        Me.CmdActualizarIRS.Size = New System.Drawing.Size(23, 25)
        Me.CmdActualizarIRS.TabIndex = 0
        Me.CmdActualizarIRS.Text = "A"
        Me.ToolTip1.SetToolTip(Me.CmdActualizarIRS, "Actualizar tabelas de IRT")
        Me.CmdActualizarIRS.Visible = False
        '
        'lblDependentes
        '
        Me.lblDependentes.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDependentes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDependentes.ForeColor = System.Drawing.Color.White
        Me.lblDependentes.Location = New System.Drawing.Point(1, 3)
        Me.lblDependentes.Name = "lblDependentes"
        Me.lblDependentes.Size = New System.Drawing.Size(101, 22)
        Me.lblDependentes.TabIndex = 3
        Me.lblDependentes.Text = "Nº"
        Me.lblDependentes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 921.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Panel2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 3)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(931, 324)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CmdActualizarIRS)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lblDependentes)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(5, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(921, 25)
        Me.Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(921, 289)
        Me.Panel1.TabIndex = 0
        '
        'TabIRT
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(931, 324)
        Panel2.ResumeLayout(False)
        CType(Me.DGTIRT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGTIRT As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDe As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtDeValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAte As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAteValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtParcela As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtParcelaValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdActualizarIRS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblDependentes As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtTaxa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtExcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtExcessoValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel

End Class
