<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabRegistoNaoDocente
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btFaltasApagadas = New Gizmox.WebGUI.Forms.Button()
        Me.btResumoFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.btNovaFalta = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarFalta = New Gizmox.WebGUI.Forms.Button()
        Me.btNovaComunicacao = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarComunicacao = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaFaltasNaoDocente = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDataCriacaoComunicacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataComunicacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataAutorizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHora = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbSegundaFalta = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtDataDespacho = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgvVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtLog = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.dgtChkJustificacao = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.DGListaFaltasNaoDocente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 778.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(760, 324)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btFaltasApagadas)
        Me.Panel1.Controls.Add(Me.btResumoFaltas)
        Me.Panel1.Controls.Add(Me.btNovaFalta)
        Me.Panel1.Controls.Add(Me.btApagarFalta)
        Me.Panel1.Controls.Add(Me.btNovaComunicacao)
        Me.Panel1.Controls.Add(Me.btApagarComunicacao)
        Me.Panel1.Controls.Add(Me.DGListaFaltasNaoDocente)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(778, 314)
        Me.Panel1.TabIndex = 0
        '
        'btFaltasApagadas
        '
        Me.btFaltasApagadas.BackColor = System.Drawing.Color.White
        Me.btFaltasApagadas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFaltasApagadas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFaltasApagadas.Location = New System.Drawing.Point(409, 2)
        Me.btFaltasApagadas.Name = "btFaltasApagadas"
        Me.btFaltasApagadas.Size = New System.Drawing.Size(23, 25)
        Me.btFaltasApagadas.TabIndex = 2
        Me.btFaltasApagadas.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btFaltasApagadas, "Registo de faltas apagadas")
        '
        'btResumoFaltas
        '
        Me.btResumoFaltas.BackColor = System.Drawing.Color.White
        Me.btResumoFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btResumoFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btResumoFaltas.Location = New System.Drawing.Point(432, 2)
        Me.btResumoFaltas.Name = "btResumoFaltas"
        Me.btResumoFaltas.Size = New System.Drawing.Size(23, 25)
        Me.btResumoFaltas.TabIndex = 2
        Me.btResumoFaltas.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btResumoFaltas, "Resumo das faltas")
        '
        'btNovaFalta
        '
        Me.btNovaFalta.BackColor = System.Drawing.Color.White
        Me.btNovaFalta.CustomTemplate = "BtAdicionar_Style"
        Me.btNovaFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovaFalta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovaFalta.Location = New System.Drawing.Point(280, 1)
        Me.btNovaFalta.Name = "btNovaFalta"
        Me.btNovaFalta.Size = New System.Drawing.Size(23, 25)
        Me.btNovaFalta.TabIndex = 1
        Me.btNovaFalta.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovaFalta, "Novo Registo de Falta")
        '
        'btApagarFalta
        '
        Me.btApagarFalta.BackColor = System.Drawing.Color.White
        Me.btApagarFalta.CustomTemplate = "BtApagar_Style"
        Me.btApagarFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarFalta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarFalta.Location = New System.Drawing.Point(302, 1)
        Me.btApagarFalta.Name = "btApagarFalta"
        Me.btApagarFalta.Size = New System.Drawing.Size(23, 25)
        Me.btApagarFalta.TabIndex = 2
        Me.btApagarFalta.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarFalta, "Apagar Registo de Falta")
        '
        'btNovaComunicacao
        '
        Me.btNovaComunicacao.BackColor = System.Drawing.Color.White
        Me.btNovaComunicacao.CustomTemplate = "BtAdicionar_Style"
        Me.btNovaComunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovaComunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovaComunicacao.Location = New System.Drawing.Point(107, 1)
        Me.btNovaComunicacao.Name = "btNovaComunicacao"
        Me.btNovaComunicacao.Size = New System.Drawing.Size(23, 25)
        Me.btNovaComunicacao.TabIndex = 3
        Me.btNovaComunicacao.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovaComunicacao, "Nova Comunicação de Falta")
        '
        'btApagarComunicacao
        '
        Me.btApagarComunicacao.BackColor = System.Drawing.Color.White
        Me.btApagarComunicacao.CustomTemplate = "BtApagar_Style"
        Me.btApagarComunicacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarComunicacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarComunicacao.Location = New System.Drawing.Point(129, 1)
        Me.btApagarComunicacao.Name = "btApagarComunicacao"
        Me.btApagarComunicacao.Size = New System.Drawing.Size(23, 25)
        Me.btApagarComunicacao.TabIndex = 2
        Me.btApagarComunicacao.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarComunicacao, "Apagar Comunicação")
        '
        'DGListaFaltasNaoDocente
        '
        Me.DGListaFaltasNaoDocente.AllowDrag = False
        Me.DGListaFaltasNaoDocente.AllowUserToAddRows = False
        Me.DGListaFaltasNaoDocente.AllowUserToDeleteRows = False
        Me.DGListaFaltasNaoDocente.AllowUserToResizeColumns = False
        Me.DGListaFaltasNaoDocente.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasNaoDocente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFaltasNaoDocente.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltasNaoDocente.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltasNaoDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFaltasNaoDocente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaFaltasNaoDocente.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasNaoDocente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFaltasNaoDocente.ColumnHeadersHeight = 26
        Me.DGListaFaltasNaoDocente.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataCriacaoComunicacao, Me.dgtDataComunicacao, Me.dgtDataAutorizacao, Me.dgtDataFalta, Me.dgtTipo, Me.dgtDiaDaSemana, Me.dgtHora, Me.dgckbSegundaFalta, Me.dgtDataDespacho, Me.dgvVencimento, Me.dgtLog, Me.dgtChkJustificacao, Me.DataGridViewTextBoxColumn1})
        Me.DGListaFaltasNaoDocente.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaFaltasNaoDocente.ItemsPerPage = 30
        Me.DGListaFaltasNaoDocente.Location = New System.Drawing.Point(0, 0)
        Me.DGListaFaltasNaoDocente.Name = "DGListaFaltasNaoDocente"
        Me.DGListaFaltasNaoDocente.ReadOnly = True
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasNaoDocente.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFaltasNaoDocente.RowHeadersVisible = False
        Me.DGListaFaltasNaoDocente.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltasNaoDocente.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFaltasNaoDocente.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasNaoDocente.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltasNaoDocente.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGListaFaltasNaoDocente.Size = New System.Drawing.Size(778, 314)
        Me.DGListaFaltasNaoDocente.TabIndex = 0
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
        Me.dgtDataCriacaoComunicacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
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
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 60
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTipo.Width = 195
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
        'dgtHora
        '
        Me.dgtHora.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHora.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtHora.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHora.HeaderText = "H"
        Me.dgtHora.MinimumWidth = 22
        Me.dgtHora.Name = "dgtHora"
        Me.dgtHora.ReadOnly = True
        Me.dgtHora.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtHora.Width = 22
        '
        'dgckbSegundaFalta
        '
        Me.dgckbSegundaFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.NullValue = False
        Me.dgckbSegundaFalta.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgckbSegundaFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckbSegundaFalta.HeaderText = "1/2 Dia"
        Me.dgckbSegundaFalta.MinimumWidth = 35
        Me.dgckbSegundaFalta.Name = "dgckbSegundaFalta"
        Me.dgckbSegundaFalta.ReadOnly = True
        Me.dgckbSegundaFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgckbSegundaFalta.Width = 55
        '
        'dgtDataDespacho
        '
        Me.dgtDataDespacho.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.Padding = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.dgtDataDespacho.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDataDespacho.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataDespacho.HeaderText = "Despacho"
        Me.dgtDataDespacho.MinimumWidth = 82
        Me.dgtDataDespacho.Name = "dgtDataDespacho"
        Me.dgtDataDespacho.ReadOnly = True
        Me.dgtDataDespacho.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataDespacho.Width = 112
        '
        'dgvVencimento
        '
        Me.dgvVencimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgvVencimento.DefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtLog.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtLog.HeaderText = " "
        Me.dgtLog.Name = "dgtLog"
        Me.dgtLog.ReadOnly = True
        Me.dgtLog.ToolTipText = "Registo de Criação/Alteração"
        Me.dgtLog.Width = 25
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'dgtChkJustificacao
        '
        Me.dgtChkJustificacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.NullValue = False
        Me.dgtChkJustificacao.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtChkJustificacao.HeaderText = "J"
        Me.dgtChkJustificacao.Name = "dgtChkJustificacao"
        Me.dgtChkJustificacao.ReadOnly = True
        Me.dgtChkJustificacao.ToolTipText = "Com registo de justificação"
        Me.dgtChkJustificacao.Width = 20
        '
        'TabRegistoNaoDocente
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(792, 324)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGListaFaltasNaoDocente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents DGListaFaltasNaoDocente As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataComunicacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataAutorizacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHora As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbSegundaFalta As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtDataDespacho As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btNovaComunicacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarComunicacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovaFalta As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtDataCriacaoComunicacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btApagarFalta As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgvVencimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtLog As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btResumoFaltas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btFaltasApagadas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtChkJustificacao As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn

End Class
