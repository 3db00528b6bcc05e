<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MenuMunicipioSIGA_V2
    Inherits InovarMais.Core.Web.UserControlBase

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
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btListagemFunc = New Gizmox.WebGUI.Forms.Button()
        Me.txtDataFim = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btEnviarFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.btProcuraFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.chkTodasFaltas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.pnlListagem = New Gizmox.WebGUI.Forms.Panel()
        Me.DGFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcessoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEnviarFalta = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DGLog = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFicheiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtErros = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblTotalFuncionariosAte = New Gizmox.WebGUI.Forms.Label()
        Me.DGFuncionarios = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumMunicipio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtExpImp = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlListagem.SuspendLayout()
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(457, 6)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(16, 15)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar Todos")
        '
        'btListagemFunc
        '
        Me.btListagemFunc.BackColor = System.Drawing.Color.White
        Me.btListagemFunc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemFunc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemFunc.Location = New System.Drawing.Point(490, 7)
        Me.btListagemFunc.Name = "btListagemFunc"
        Me.btListagemFunc.Size = New System.Drawing.Size(277, 24)
        Me.btListagemFunc.TabIndex = 0
        Me.btListagemFunc.Text = "Gerar ficheiros de funcionários"
        Me.ToolTip1.SetToolTip(Me.btListagemFunc, "Exportar Registos")
        '
        'txtDataFim
        '
        Me.txtDataFim.AllowDrag = False
        Me.txtDataFim.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataFim.CustomStyle = "Masked"
        Me.txtDataFim.Location = New System.Drawing.Point(140, 193)
        Me.txtDataFim.Mask = "##-##-####"
        Me.txtDataFim.Name = "txtDataFim"
        Me.txtDataFim.Size = New System.Drawing.Size(69, 20)
        Me.txtDataFim.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataFim, "Data fim para listagem de faltas")
        '
        'btEnviarFaltas
        '
        Me.btEnviarFaltas.BackColor = System.Drawing.Color.White
        Me.btEnviarFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEnviarFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btEnviarFaltas.Location = New System.Drawing.Point(471, 226)
        Me.btEnviarFaltas.Name = "btEnviarFaltas"
        Me.btEnviarFaltas.Size = New System.Drawing.Size(94, 25)
        Me.btEnviarFaltas.TabIndex = 0
        Me.btEnviarFaltas.Text = "Enviar faltas"
        Me.ToolTip1.SetToolTip(Me.btEnviarFaltas, "Enviar listagem de faltas")
        '
        'btProcuraFaltas
        '
        Me.btProcuraFaltas.BackColor = System.Drawing.Color.White
        Me.btProcuraFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcuraFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btProcuraFaltas.Location = New System.Drawing.Point(219, 190)
        Me.btProcuraFaltas.Name = "btProcuraFaltas"
        Me.btProcuraFaltas.Size = New System.Drawing.Size(86, 25)
        Me.btProcuraFaltas.TabIndex = 0
        Me.btProcuraFaltas.Text = "Listar faltas"
        Me.ToolTip1.SetToolTip(Me.btProcuraFaltas, "Listar as faltas registadas até á data indicada e que serão enviadas.")
        '
        'chkTodasFaltas
        '
        Me.chkTodasFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodasFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodasFaltas.Location = New System.Drawing.Point(529, 7)
        Me.chkTodasFaltas.Name = "chkTodasFaltas"
        Me.chkTodasFaltas.Size = New System.Drawing.Size(16, 15)
        Me.chkTodasFaltas.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodasFaltas, "Marcar / desmarcar todos")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btListagemFunc)
        Me.Panel1.Controls.Add(Me.chkTodos)
        Me.Panel1.Controls.Add(Me.DGFuncionarios)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1066, 514)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlListagem)
        Me.GroupBox1.Controls.Add(Me.btProcuraFaltas)
        Me.GroupBox1.Controls.Add(Me.DGLog)
        Me.GroupBox1.Controls.Add(Me.txtDataFim)
        Me.GroupBox1.Controls.Add(Me.lblTotalFuncionariosAte)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(485, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(576, 474)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Listagem de faltas (envio de faltas para o SIGA) : "
        '
        'pnlListagem
        '
        Me.pnlListagem.Controls.Add(Me.chkTodasFaltas)
        Me.pnlListagem.Controls.Add(Me.DGFaltas)
        Me.pnlListagem.Controls.Add(Me.btEnviarFaltas)
        Me.pnlListagem.Location = New System.Drawing.Point(3, 218)
        Me.pnlListagem.Name = "pnlListagem"
        Me.pnlListagem.Size = New System.Drawing.Size(570, 253)
        Me.pnlListagem.TabIndex = 1
        Me.pnlListagem.Visible = False
        '
        'DGFaltas
        '
        Me.DGFaltas.AllowDrag = False
        Me.DGFaltas.AllowUserToAddRows = False
        Me.DGFaltas.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGFaltas.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGFaltas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGFaltas.ColumnHeadersHeight = 26
        Me.DGFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcessoFalta, Me.dgtFalta, Me.dgtDiaFalta, Me.dgtHoras, Me.dgtEnviarFalta})
        Me.DGFaltas.DisableNavigation = True
        Me.DGFaltas.ItemsPerPage = 50
        Me.DGFaltas.Location = New System.Drawing.Point(1, 0)
        Me.DGFaltas.MultiSelect = False
        Me.DGFaltas.Name = "DGFaltas"
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltas.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGFaltas.RowHeadersVisible = False
        Me.DGFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGFaltas.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DGFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltas.Size = New System.Drawing.Size(569, 222)
        Me.DGFaltas.TabIndex = 0
        '
        'dgtProcessoFalta
        '
        Me.dgtProcessoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcessoFalta.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtProcessoFalta.HeaderText = "Processo"
        Me.dgtProcessoFalta.Name = "dgtProcessoFalta"
        Me.dgtProcessoFalta.ReadOnly = True
        Me.dgtProcessoFalta.Width = 60
        '
        'dgtFalta
        '
        Me.dgtFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtFalta.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtFalta.HeaderText = "Falta"
        Me.dgtFalta.Name = "dgtFalta"
        Me.dgtFalta.ReadOnly = True
        Me.dgtFalta.Width = 310
        '
        'dgtDiaFalta
        '
        Me.dgtDiaFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDiaFalta.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtDiaFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaFalta.HeaderText = "Dia"
        Me.dgtDiaFalta.Name = "dgtDiaFalta"
        Me.dgtDiaFalta.ReadOnly = True
        Me.dgtDiaFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaFalta.Width = 70
        '
        'dgtHoras
        '
        Me.dgtHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHoras.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtHoras.HeaderText = "Horas"
        Me.dgtHoras.Name = "dgtHoras"
        Me.dgtHoras.ReadOnly = True
        Me.dgtHoras.Width = 50
        '
        'dgtEnviarFalta
        '
        Me.dgtEnviarFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        Me.dgtEnviarFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEnviarFalta.HeaderText = "Env.       "
        Me.dgtEnviarFalta.Name = "dgtEnviarFalta"
        Me.dgtEnviarFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtEnviarFalta.ToolTipText = "Enviar falta"
        Me.dgtEnviarFalta.Width = 60
        '
        'DGLog
        '
        Me.DGLog.AllowDrag = False
        Me.DGLog.AllowUserToAddRows = False
        Me.DGLog.AllowUserToResizeColumns = False
        Me.DGLog.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DGLog.BackgroundColor = System.Drawing.Color.White
        Me.DGLog.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGLog.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGLog.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGLog.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DGLog.ColumnHeadersHeight = 26
        Me.DGLog.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtData, Me.dgtFicheiro, Me.dgtErros})
        Me.DGLog.ItemsPerPage = 50
        Me.DGLog.Location = New System.Drawing.Point(6, 21)
        Me.DGLog.Name = "DGLog"
        Me.DGLog.ReadOnly = True
        Me.DGLog.RowHeadersVisible = False
        Me.DGLog.RowHeadersWidth = 50
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGLog.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGLog.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGLog.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGLog.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGLog.Size = New System.Drawing.Size(565, 163)
        Me.DGLog.TabIndex = 0
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.Width = 150
        '
        'dgtFicheiro
        '
        Me.dgtFicheiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.dgtFicheiro.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtFicheiro.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFicheiro.HeaderText = "Ficheiro"
        Me.dgtFicheiro.Name = "dgtFicheiro"
        Me.dgtFicheiro.ReadOnly = True
        Me.dgtFicheiro.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFicheiro.Width = 260
        '
        'dgtErros
        '
        Me.dgtErros.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtErros.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtErros.HeaderText = "Erros no envio"
        Me.dgtErros.Name = "dgtErros"
        Me.dgtErros.ReadOnly = True
        Me.dgtErros.Width = 110
        '
        'lblTotalFuncionariosAte
        '
        Me.lblTotalFuncionariosAte.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblTotalFuncionariosAte.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFuncionariosAte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalFuncionariosAte.Location = New System.Drawing.Point(5, 186)
        Me.lblTotalFuncionariosAte.Name = "lblTotalFuncionariosAte"
        Me.lblTotalFuncionariosAte.Size = New System.Drawing.Size(131, 32)
        Me.lblTotalFuncionariosAte.TabIndex = 0
        Me.lblTotalFuncionariosAte.Text = "Faltas registadas até"
        Me.lblTotalFuncionariosAte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGFuncionarios
        '
        Me.DGFuncionarios.AllowDrag = False
        Me.DGFuncionarios.AllowUserToAddRows = False
        Me.DGFuncionarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGFuncionarios.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGFuncionarios.BackgroundColor = System.Drawing.Color.White
        Me.DGFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGFuncionarios.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGFuncionarios.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGFuncionarios.ColumnHeadersHeight = 26
        Me.DGFuncionarios.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNumMunicipio, Me.dgtNome, Me.dgtExpImp})
        Me.DGFuncionarios.DisableNavigation = True
        Me.DGFuncionarios.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.DGFuncionarios.ItemsPerPage = 17
        Me.DGFuncionarios.Location = New System.Drawing.Point(0, 0)
        Me.DGFuncionarios.MultiSelect = False
        Me.DGFuncionarios.Name = "DGFuncionarios"
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGFuncionarios.RowHeadersVisible = False
        Me.DGFuncionarios.RowHeadersWidth = 50
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGFuncionarios.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGFuncionarios.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFuncionarios.Size = New System.Drawing.Size(480, 514)
        Me.DGFuncionarios.TabIndex = 0
        Me.DGFuncionarios.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Width = 60
        '
        'dgtNumMunicipio
        '
        Me.dgtNumMunicipio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumMunicipio.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtNumMunicipio.HeaderText = "Nº Munic."
        Me.dgtNumMunicipio.Name = "dgtNumMunicipio"
        Me.dgtNumMunicipio.ReadOnly = True
        Me.dgtNumMunicipio.ToolTipText = "Número Municipio"
        Me.dgtNumMunicipio.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Funcionário"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.Width = 270
        '
        'dgtExpImp
        '
        Me.dgtExpImp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedHeader
        Me.dgtExpImp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtExpImp.HeaderText = "Exp.       "
        Me.dgtExpImp.Name = "dgtExpImp"
        Me.dgtExpImp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtExpImp.Width = 80
        '
        'MenuMunicipioSIGA_V2
        '
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(0, -30)
        Me.Size = New System.Drawing.Size(1066, 514)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlListagem.ResumeLayout(False)
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGFuncionarios As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtExpImp As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btListagemFunc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtNumMunicipio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtDataFim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lblTotalFuncionariosAte As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btEnviarFaltas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGLog As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFicheiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlListagem As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btProcuraFaltas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtErros As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcessoFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEnviarFalta As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkTodasFaltas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dgtHoras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
