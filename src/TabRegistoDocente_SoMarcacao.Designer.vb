<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TabRegistoDocente_SoMarcacao
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'WebGUI Form Designer is used to modify this method
    '- do not modify with VB code editor
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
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
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGListaFaltasDocente = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDataCriacaoComunicacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataComunicacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataAutorizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTempos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbSegundaFalta = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtDataDespacho = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgvVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtLog = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.btResumoFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.btNovaComunicacao = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarComunicacao = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1.SuspendLayout()
        CType(Me.DGListaFaltasDocente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 650.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(660, 324)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Raised
        Me.Panel1.Controls.Add(Me.DGListaFaltasDocente)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 289)
        Me.Panel1.TabIndex = 0
        '
        'DGListaFaltasDocente
        '
        Me.DGListaFaltasDocente.AllowDrag = False
        Me.DGListaFaltasDocente.AllowUserToAddRows = False
        Me.DGListaFaltasDocente.AllowUserToDeleteRows = False
        Me.DGListaFaltasDocente.AllowUserToResizeColumns = False
        Me.DGListaFaltasDocente.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFaltasDocente.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltasDocente.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltasDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFaltasDocente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaFaltasDocente.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFaltasDocente.ColumnHeadersHeight = 26
        Me.DGListaFaltasDocente.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataCriacaoComunicacao, Me.dgtDataComunicacao, Me.dgtDataAutorizacao, Me.dgtDataFalta, Me.dgtTipo, Me.dgtDiaDaSemana, Me.dgtTempos, Me.dgckbSegundaFalta, Me.dgtDataDespacho, Me.dgvVencimento, Me.dgtLog})
        Me.DGListaFaltasDocente.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaFaltasDocente.ItemsPerPage = 30
        Me.DGListaFaltasDocente.Location = New System.Drawing.Point(0, 0)
        Me.DGListaFaltasDocente.Name = "DGListaFaltasDocente"
        Me.DGListaFaltasDocente.ReadOnly = True
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFaltasDocente.RowHeadersVisible = False
        Me.DGListaFaltasDocente.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltasDocente.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFaltasDocente.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltasDocente.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGListaFaltasDocente.Size = New System.Drawing.Size(650, 289)
        Me.DGListaFaltasDocente.TabIndex = 0
        '
        'dgtDataCriacaoComunicacao
        '
        Me.dgtDataCriacaoComunicacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataCriacaoComunicacao.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtDataCriacaoComunicacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataCriacaoComunicacao.HeaderText = "Data Com."
        Me.dgtDataCriacaoComunicacao.Name = "dgtDataCriacaoComunicacao"
        Me.dgtDataCriacaoComunicacao.ReadOnly = True
        Me.dgtDataCriacaoComunicacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataCriacaoComunicacao.Width = 70
        '
        'dgtDataComunicacao
        '
        Me.dgtDataComunicacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataComunicacao.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDataComunicacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataComunicacao.HeaderText = "Pedido"
        Me.dgtDataComunicacao.Name = "dgtDataComunicacao"
        Me.dgtDataComunicacao.ReadOnly = True
        Me.dgtDataComunicacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataComunicacao.Width = 60
        '
        'dgtDataAutorizacao
        '
        Me.dgtDataAutorizacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataAutorizacao.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDataAutorizacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataAutorizacao.HeaderText = "Autoriza"
        Me.dgtDataAutorizacao.Name = "dgtDataAutorizacao"
        Me.dgtDataAutorizacao.ReadOnly = True
        Me.dgtDataAutorizacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataAutorizacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtDataAutorizacao.Width = 60
        '
        'dgtDataFalta
        '
        Me.dgtDataFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFalta.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDataFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataFalta.HeaderText = "Falta"
        Me.dgtDataFalta.MinimumWidth = 50
        Me.dgtDataFalta.Name = "dgtDataFalta"
        Me.dgtDataFalta.ReadOnly = True
        Me.dgtDataFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataFalta.Width = 70
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 60
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTipo.Width = 248
        '
        'dgtDiaDaSemana
        '
        Me.dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaDaSemana.HeaderText = "D"
        Me.dgtDiaDaSemana.MinimumWidth = 25
        Me.dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        Me.dgtDiaDaSemana.ReadOnly = True
        Me.dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaDaSemana.Width = 25
        '
        'dgtTempos
        '
        Me.dgtTempos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTempos.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtTempos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTempos.HeaderText = "T"
        Me.dgtTempos.MinimumWidth = 20
        Me.dgtTempos.Name = "dgtTempos"
        Me.dgtTempos.ReadOnly = True
        Me.dgtTempos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTempos.Width = 22
        '
        'dgckbSegundaFalta
        '
        Me.dgckbSegundaFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgckbSegundaFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckbSegundaFalta.HeaderText = "2ª F"
        Me.dgckbSegundaFalta.MinimumWidth = 35
        Me.dgckbSegundaFalta.Name = "dgckbSegundaFalta"
        Me.dgckbSegundaFalta.ReadOnly = True
        Me.dgckbSegundaFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgckbSegundaFalta.Visible = False
        Me.dgckbSegundaFalta.Width = 35
        '
        'dgtDataDespacho
        '
        Me.dgtDataDespacho.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataDespacho.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtDataDespacho.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataDespacho.HeaderText = "Despacho"
        Me.dgtDataDespacho.MinimumWidth = 80
        Me.dgtDataDespacho.Name = "dgtDataDespacho"
        Me.dgtDataDespacho.ReadOnly = True
        Me.dgtDataDespacho.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataDespacho.Width = 80
        '
        'dgvVencimento
        '
        Me.dgvVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgvVencimento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgvVencimento.HeaderText = "Venc."
        Me.dgvVencimento.Name = "dgvVencimento"
        Me.dgvVencimento.ReadOnly = True
        Me.dgvVencimento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgvVencimento.Width = 42
        '
        'dgtLog
        '
        Me.dgtLog.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtLog.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtLog.HeaderText = " "
        Me.dgtLog.Name = "dgtLog"
        Me.dgtLog.ReadOnly = True
        Me.dgtLog.ToolTipText = "Registo de Criação/Alteração"
        Me.dgtLog.Width = 25
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btResumoFaltas)
        Me.Panel2.Controls.Add(Me.btNovaComunicacao)
        Me.Panel2.Controls.Add(Me.btApagarComunicacao)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(5, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(650, 30)
        Me.Panel2.TabIndex = 0
        '
        'btResumoFaltas
        '
        Me.btResumoFaltas.BackColor = System.Drawing.Color.White
        Me.btResumoFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btResumoFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btResumoFaltas.Location = New System.Drawing.Point(391, 3)
        Me.btResumoFaltas.Name = "btResumoFaltas"
        Me.btResumoFaltas.Size = New System.Drawing.Size(188, 25)
        Me.btResumoFaltas.TabIndex = 2
        Me.btResumoFaltas.Text = "Resumo das faltas"
        '
        'btNovaComunicacao
        '
        Me.btNovaComunicacao.BackColor = System.Drawing.Color.White
        Me.btNovaComunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovaComunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovaComunicacao.Location = New System.Drawing.Point(4, 3)
        Me.btNovaComunicacao.Name = "btNovaComunicacao"
        Me.btNovaComunicacao.Size = New System.Drawing.Size(188, 25)
        Me.btNovaComunicacao.TabIndex = 1
        Me.btNovaComunicacao.Text = "Nova comunicação de falta"
        '
        'btApagarComunicacao
        '
        Me.btApagarComunicacao.BackColor = System.Drawing.Color.White
        Me.btApagarComunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarComunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarComunicacao.Location = New System.Drawing.Point(197, 3)
        Me.btApagarComunicacao.Name = "btApagarComunicacao"
        Me.btApagarComunicacao.Size = New System.Drawing.Size(188, 25)
        Me.btApagarComunicacao.TabIndex = 3
        Me.btApagarComunicacao.Text = "Apagar comunicação de falta"
        '
        'TabRegistoDocente_SoMarcacao
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(660, 324)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGListaFaltasDocente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents DGListaFaltasDocente As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataComunicacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataAutorizacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbSegundaFalta As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTempos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataDespacho As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btApagarComunicacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovaComunicacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtDataCriacaoComunicacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgvVencimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtLog As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btResumoFaltas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel

End Class
