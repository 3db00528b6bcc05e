<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabRegistoDocente
    Inherits Pessoal.UserControlWithAnoLectivo

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btFaltasApagadas = New Gizmox.WebGUI.Forms.Button()
        Me.btResumoFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarFalta = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarComunicacao = New Gizmox.WebGUI.Forms.Button()
        Me.btNovaFalta = New Gizmox.WebGUI.Forms.Button()
        Me.btNovaComunicacao = New Gizmox.WebGUI.Forms.Button()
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
        Me.dgtCheckJustificacao = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1.SuspendLayout
        CType(Me.DGListaFaltasDocente,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101,Byte),Integer), CType(CType(147,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 779!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(792, 324)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btFaltasApagadas)
        Me.Panel1.Controls.Add(Me.btResumoFaltas)
        Me.Panel1.Controls.Add(Me.btApagarFalta)
        Me.Panel1.Controls.Add(Me.btApagarComunicacao)
        Me.Panel1.Controls.Add(Me.btNovaFalta)
        Me.Panel1.Controls.Add(Me.btNovaComunicacao)
        Me.Panel1.Controls.Add(Me.DGListaFaltasDocente)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(779, 314)
        Me.Panel1.TabIndex = 0
        '
        'btFaltasApagadas
        '
        Me.btFaltasApagadas.BackColor = System.Drawing.Color.White
        Me.btFaltasApagadas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btFaltasApagadas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btFaltasApagadas.Location = New System.Drawing.Point(462, 1)
        Me.btFaltasApagadas.Name = "btFaltasApagadas"
        Me.btFaltasApagadas.Size = New System.Drawing.Size(23, 25)
        Me.btFaltasApagadas.TabIndex = 2
        Me.btFaltasApagadas.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btFaltasApagadas, "Registo de faltas apagadas")
        '
        'btResumoFaltas
        '
        Me.btResumoFaltas.BackColor = System.Drawing.Color.White
        Me.btResumoFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btResumoFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btResumoFaltas.Location = New System.Drawing.Point(485, 1)
        Me.btResumoFaltas.Name = "btResumoFaltas"
        Me.btResumoFaltas.Size = New System.Drawing.Size(23, 25)
        Me.btResumoFaltas.TabIndex = 2
        Me.btResumoFaltas.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btResumoFaltas, "Resumo das faltas")
        '
        'btApagarFalta
        '
        Me.btApagarFalta.BackColor = System.Drawing.Color.White
        Me.btApagarFalta.CustomTemplate = "BtApagar_Style"
        Me.btApagarFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btApagarFalta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btApagarFalta.Location = New System.Drawing.Point(302, 1)
        Me.btApagarFalta.Name = "btApagarFalta"
        Me.btApagarFalta.Size = New System.Drawing.Size(23, 25)
        Me.btApagarFalta.TabIndex = 3
        Me.btApagarFalta.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarFalta, "Apagar Registo de Falta")
        '
        'btApagarComunicacao
        '
        Me.btApagarComunicacao.BackColor = System.Drawing.Color.White
        Me.btApagarComunicacao.CustomTemplate = "BtApagar_Style"
        Me.btApagarComunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btApagarComunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btApagarComunicacao.Location = New System.Drawing.Point(129, 1)
        Me.btApagarComunicacao.Name = "btApagarComunicacao"
        Me.btApagarComunicacao.Size = New System.Drawing.Size(23, 25)
        Me.btApagarComunicacao.TabIndex = 3
        Me.btApagarComunicacao.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarComunicacao, "Apagar Comunicação de Falta")
        '
        'btNovaFalta
        '
        Me.btNovaFalta.BackColor = System.Drawing.Color.White
        Me.btNovaFalta.CustomTemplate = "BtAdicionar_Style"
        Me.btNovaFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btNovaFalta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btNovaFalta.Location = New System.Drawing.Point(280, 1)
        Me.btNovaFalta.Name = "btNovaFalta"
        Me.btNovaFalta.Size = New System.Drawing.Size(23, 25)
        Me.btNovaFalta.TabIndex = 2
        Me.btNovaFalta.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovaFalta, "Novo Registo de Falta")
        '
        'btNovaComunicacao
        '
        Me.btNovaComunicacao.BackColor = System.Drawing.Color.White
        Me.btNovaComunicacao.CustomTemplate = "BtAdicionar_Style"
        Me.btNovaComunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btNovaComunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btNovaComunicacao.Location = New System.Drawing.Point(107, 1)
        Me.btNovaComunicacao.Name = "btNovaComunicacao"
        Me.btNovaComunicacao.Size = New System.Drawing.Size(23, 25)
        Me.btNovaComunicacao.TabIndex = 1
        Me.btNovaComunicacao.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovaComunicacao, "Nova Comunicação de Falta")
        '
        'DGListaFaltasDocente
        '
        Me.DGListaFaltasDocente.AllowDrag = false
        Me.DGListaFaltasDocente.AllowUserToAddRows = false
        Me.DGListaFaltasDocente.AllowUserToDeleteRows = false
        Me.DGListaFaltasDocente.AllowUserToResizeColumns = false
        Me.DGListaFaltasDocente.AllowUserToResizeRows = false
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.DGListaFaltasDocente.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltasDocente.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltasDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFaltasDocente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGListaFaltasDocente.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.DGListaFaltasDocente.ColumnHeadersHeight = 26
        Me.DGListaFaltasDocente.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataCriacaoComunicacao, Me.dgtDataComunicacao, Me.dgtDataAutorizacao, Me.dgtDataFalta, Me.dgtTipo, Me.dgtDiaDaSemana, Me.dgtTempos, Me.dgckbSegundaFalta, Me.dgtDataDespacho, Me.dgvVencimento, Me.dgtLog, Me.dgtCheckJustificacao, Me.DataGridViewTextBoxColumn1})
        Me.DGListaFaltasDocente.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaFaltasDocente.ItemsPerPage = 30
        Me.DGListaFaltasDocente.Location = New System.Drawing.Point(0, 0)
        Me.DGListaFaltasDocente.Name = "DGListaFaltasDocente"
        Me.DGListaFaltasDocente.ReadOnly = true
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DGListaFaltasDocente.RowHeadersVisible = false
        Me.DGListaFaltasDocente.RowHeadersWidth = 50
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltasDocente.RowsDefaultCellStyle = DataGridViewCellStyle29
        Me.DGListaFaltasDocente.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltasDocente.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGListaFaltasDocente.Size = New System.Drawing.Size(779, 314)
        Me.DGListaFaltasDocente.TabIndex = 0
        '
        'dgtDataCriacaoComunicacao
        '
        Me.dgtDataCriacaoComunicacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtDataCriacaoComunicacao.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtDataCriacaoComunicacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataCriacaoComunicacao.HeaderText = "Data Com."
        Me.dgtDataCriacaoComunicacao.Name = "dgtDataCriacaoComunicacao"
        Me.dgtDataCriacaoComunicacao.ReadOnly = true
        Me.dgtDataCriacaoComunicacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataCriacaoComunicacao.Width = 70
        '
        'dgtDataComunicacao
        '
        Me.dgtDataComunicacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtDataComunicacao.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtDataComunicacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataComunicacao.HeaderText = "Pedido"
        Me.dgtDataComunicacao.Name = "dgtDataComunicacao"
        Me.dgtDataComunicacao.ReadOnly = true
        Me.dgtDataComunicacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataComunicacao.Width = 60
        '
        'dgtDataAutorizacao
        '
        Me.dgtDataAutorizacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtDataAutorizacao.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtDataAutorizacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataAutorizacao.HeaderText = "Autoriza"
        Me.dgtDataAutorizacao.Name = "dgtDataAutorizacao"
        Me.dgtDataAutorizacao.ReadOnly = true
        Me.dgtDataAutorizacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataAutorizacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtDataAutorizacao.Width = 60
        '
        'dgtDataFalta
        '
        Me.dgtDataFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFalta.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgtDataFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataFalta.HeaderText = "Falta"
        Me.dgtDataFalta.MinimumWidth = 50
        Me.dgtDataFalta.Name = "dgtDataFalta"
        Me.dgtDataFalta.ReadOnly = true
        Me.dgtDataFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataFalta.Width = 70
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 60
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = true
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTipo.Width = 248
        '
        'dgtDiaDaSemana
        '
        Me.dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaDaSemana.HeaderText = "D"
        Me.dgtDiaDaSemana.MinimumWidth = 25
        Me.dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        Me.dgtDiaDaSemana.ReadOnly = true
        Me.dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaDaSemana.Width = 25
        '
        'dgtTempos
        '
        Me.dgtTempos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTempos.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgtTempos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTempos.HeaderText = "T"
        Me.dgtTempos.MinimumWidth = 20
        Me.dgtTempos.Name = "dgtTempos"
        Me.dgtTempos.ReadOnly = true
        Me.dgtTempos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTempos.Width = 22
        '
        'dgckbSegundaFalta
        '
        Me.dgckbSegundaFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.NullValue = false
        Me.dgckbSegundaFalta.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgckbSegundaFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckbSegundaFalta.HeaderText = "2ª F"
        Me.dgckbSegundaFalta.MinimumWidth = 35
        Me.dgckbSegundaFalta.Name = "dgckbSegundaFalta"
        Me.dgckbSegundaFalta.ReadOnly = true
        Me.dgckbSegundaFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgckbSegundaFalta.Visible = false
        Me.dgckbSegundaFalta.Width = 35
        '
        'dgtDataDespacho
        '
        Me.dgtDataDespacho.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataDespacho.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgtDataDespacho.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataDespacho.HeaderText = "Despacho"
        Me.dgtDataDespacho.MinimumWidth = 80
        Me.dgtDataDespacho.Name = "dgtDataDespacho"
        Me.dgtDataDespacho.ReadOnly = true
        Me.dgtDataDespacho.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataDespacho.Width = 110
        '
        'dgvVencimento
        '
        Me.dgvVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgvVencimento.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgvVencimento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgvVencimento.HeaderText = "Venc."
        Me.dgvVencimento.Name = "dgvVencimento"
        Me.dgvVencimento.ReadOnly = true
        Me.dgvVencimento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgvVencimento.Width = 42
        '
        'dgtLog
        '
        Me.dgtLog.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtLog.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgtLog.HeaderText = " "
        Me.dgtLog.Name = "dgtLog"
        Me.dgtLog.ReadOnly = true
        Me.dgtLog.ToolTipText = "Registo de Criação/Alteração"
        Me.dgtLog.Width = 25
        '
        'dgtCheckJustificacao
        '
        Me.dgtCheckJustificacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle45.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.NullValue = false
        Me.dgtCheckJustificacao.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgtCheckJustificacao.HeaderText = "J"
        Me.dgtCheckJustificacao.Name = "dgtCheckJustificacao"
        Me.dgtCheckJustificacao.ReadOnly = true
        Me.dgtCheckJustificacao.ToolTipText = "Com registo de justificação"
        Me.dgtCheckJustificacao.Width = 20
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        '
        'TabRegistoDocente
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(792, 324)
        Me.Panel1.ResumeLayout(false)
        CType(Me.DGListaFaltasDocente,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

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
    Friend WithEvents btNovaFalta As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovaComunicacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtDataCriacaoComunicacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btApagarFalta As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgvVencimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtLog As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btResumoFaltas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btFaltasApagadas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCheckJustificacao As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
