<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuUtilizadores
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
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.lblFiltro = New Gizmox.WebGUI.Forms.Label
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.btExcel = New Gizmox.WebGUI.Forms.Button
        Me.btCriarUtilizador = New Gizmox.WebGUI.Forms.Button
        Me.DGUtilizadores = New Gizmox.WebGUI.Forms.DataGridView
        Me.PK_Utilizador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DGTBNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtLogin = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DGTBPerfis = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtFiltro = New Gizmox.WebGUI.Forms.TextBox
        Me.chkPerfil = New Gizmox.WebGUI.Forms.CheckBox
        Me.btAtualizarUtilizadores = New Gizmox.WebGUI.Forms.Button
        Me.btAuxilioPerfisDuplicados = New Gizmox.WebGUI.Forms.Button
        Me.btConfigMFA = New Gizmox.WebGUI.Forms.Button
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel
        Me.btLigacaoPessoal_Alunos = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel1.SuspendLayout()
        CType(Me.DGUtilizadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFiltro
        '
        Me.lblFiltro.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblFiltro.Location = New System.Drawing.Point(0, 2)
        Me.lblFiltro.Name = "lblFiltro"
        Me.lblFiltro.Size = New System.Drawing.Size(47, 23)
        Me.lblFiltro.TabIndex = 0
        Me.lblFiltro.Text = "Filtrar :"
        Me.lblFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 324.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 644.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 2)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1000, 400)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Panel1.Controls.Add(Me.btExcel)
        Me.Panel1.Controls.Add(Me.btCriarUtilizador)
        Me.Panel1.Controls.Add(Me.DGUtilizadores)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(350, 13)
        Me.Panel1.Name = "Panel1"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel1, 2)
        Me.Panel1.Size = New System.Drawing.Size(644, 385)
        Me.Panel1.TabIndex = 0
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.CustomTemplate = "btnExcel_Style"
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(102, 3)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'btCriarUtilizador
        '
        Me.btCriarUtilizador.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btCriarUtilizador.BackColor = System.Drawing.Color.White
        Me.btCriarUtilizador.CustomTemplate = "BtAdicionar_Style"
        Me.btCriarUtilizador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCriarUtilizador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCriarUtilizador.Location = New System.Drawing.Point(621, 0)
        Me.btCriarUtilizador.Name = "btCriarUtilizador"
        Me.btCriarUtilizador.Size = New System.Drawing.Size(23, 25)
        Me.btCriarUtilizador.TabIndex = 0
        Me.btCriarUtilizador.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btCriarUtilizador, "Novo Utilizador")
        Me.btCriarUtilizador.Visible = False
        '
        'DGUtilizadores
        '
        Me.DGUtilizadores.AllowDrag = False
        Me.DGUtilizadores.AllowUserToAddRows = False
        Me.DGUtilizadores.AllowUserToDeleteRows = False
        Me.DGUtilizadores.AllowUserToResizeColumns = False
        Me.DGUtilizadores.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGUtilizadores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGUtilizadores.BackgroundColor = System.Drawing.Color.White
        Me.DGUtilizadores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGUtilizadores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGUtilizadores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGUtilizadores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGUtilizadores.ColumnHeadersHeight = 26
        Me.DGUtilizadores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.PK_Utilizador, Me.DGTBNome, Me.dgtLogin, Me.DGTBPerfis})
        Me.DGUtilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGUtilizadores.ItemsPerPage = 100
        Me.DGUtilizadores.Location = New System.Drawing.Point(0, 0)
        Me.DGUtilizadores.Name = "DGUtilizadores"
        Me.DGUtilizadores.ReadOnly = True
        Me.DGUtilizadores.RowHeadersVisible = False
        Me.DGUtilizadores.RowHeadersWidth = 50
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGUtilizadores.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGUtilizadores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGUtilizadores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGUtilizadores.Size = New System.Drawing.Size(644, 385)
        Me.DGUtilizadores.TabIndex = 0
        '
        'PK_Utilizador
        '
        Me.PK_Utilizador.DataPropertyName = "PK_Utilizador"
        Me.PK_Utilizador.DefaultCellStyle = DataGridViewCellStyle14
        Me.PK_Utilizador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.PK_Utilizador.HeaderText = "PK_Utilizador"
        Me.PK_Utilizador.Name = "PK_Utilizador"
        Me.PK_Utilizador.ReadOnly = True
        Me.PK_Utilizador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.PK_Utilizador.Visible = False
        '
        'DGTBNome
        '
        Me.DGTBNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 0)
        Me.DGTBNome.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGTBNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DGTBNome.HeaderText = "Nome"
        Me.DGTBNome.Name = "DGTBNome"
        Me.DGTBNome.ReadOnly = True
        Me.DGTBNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGTBNome.Width = 434
        '
        'dgtLogin
        '
        Me.dgtLogin.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtLogin.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtLogin.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtLogin.HeaderText = "Login"
        Me.dgtLogin.Name = "dgtLogin"
        Me.dgtLogin.ReadOnly = True
        Me.dgtLogin.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtLogin.Visible = False
        '
        'DGTBPerfis
        '
        Me.DGTBPerfis.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.DGTBPerfis.DefaultCellStyle = DataGridViewCellStyle17
        Me.DGTBPerfis.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DGTBPerfis.HeaderText = "Perfis"
        Me.DGTBPerfis.Name = "DGTBPerfis"
        Me.DGTBPerfis.ReadOnly = True
        Me.DGTBPerfis.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGTBPerfis.Width = 124
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Panel2.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(18, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(324, 74)
        Me.Panel2.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFiltro)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtFiltro)
        Me.FlowLayoutPanel1.Controls.Add(Me.chkPerfil)
        Me.FlowLayoutPanel1.Controls.Add(Me.btAtualizarUtilizadores)
        Me.FlowLayoutPanel1.Controls.Add(Me.btAuxilioPerfisDuplicados)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(324, 30)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtFiltro
        '
        Me.txtFiltro.AllowDrag = False
        Me.txtFiltro.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtFiltro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFiltro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFiltro.ForeColor = System.Drawing.Color.DimGray
        Me.txtFiltro.Location = New System.Drawing.Point(52, 5)
        Me.txtFiltro.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtFiltro.MaxLength = 50
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(137, 20)
        Me.txtFiltro.TabIndex = 0
        Me.txtFiltro.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'chkPerfil
        '
        Me.chkPerfil.Checked = True
        Me.chkPerfil.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkPerfil.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkPerfil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerfil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPerfil.Location = New System.Drawing.Point(193, 0)
        Me.chkPerfil.Margin = New Gizmox.WebGUI.Forms.Padding(4, 0, 0, 0)
        Me.chkPerfil.Name = "chkPerfil"
        Me.chkPerfil.Size = New System.Drawing.Size(74, 24)
        Me.chkPerfil.TabIndex = 1
        Me.chkPerfil.Text = "C/ perfil"
        Me.ToolTip1.SetToolTip(Me.chkPerfil, "Mostrar apenas utilizadores com perfil na aplicação")
        '
        'btAtualizarUtilizadores
        '
        Me.btAtualizarUtilizadores.BackColor = System.Drawing.Color.White
        Me.btAtualizarUtilizadores.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtualizarUtilizadores.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAtualizarUtilizadores.Location = New System.Drawing.Point(272, 0)
        Me.btAtualizarUtilizadores.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btAtualizarUtilizadores.Name = "btAtualizarUtilizadores"
        Me.btAtualizarUtilizadores.Size = New System.Drawing.Size(23, 25)
        Me.btAtualizarUtilizadores.TabIndex = 0
        Me.btAtualizarUtilizadores.Text = "U"
        Me.ToolTip1.SetToolTip(Me.btAtualizarUtilizadores, "Atualizar Utilizadores")
        Me.btAtualizarUtilizadores.Visible = False
        '
        'btAuxilioPerfisDuplicados
        '
        Me.btAuxilioPerfisDuplicados.BackColor = System.Drawing.Color.White
        Me.btAuxilioPerfisDuplicados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAuxilioPerfisDuplicados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAuxilioPerfisDuplicados.Location = New System.Drawing.Point(300, 0)
        Me.btAuxilioPerfisDuplicados.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btAuxilioPerfisDuplicados.Name = "btAuxilioPerfisDuplicados"
        Me.btAuxilioPerfisDuplicados.Size = New System.Drawing.Size(23, 25)
        Me.btAuxilioPerfisDuplicados.TabIndex = 0
        Me.btAuxilioPerfisDuplicados.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btAuxilioPerfisDuplicados, "Corrigir Duplicação de Perfis")
        Me.btAuxilioPerfisDuplicados.Visible = False
        '
        'btConfigMFA
        '
        Me.btConfigMFA.BackColor = System.Drawing.Color.White
        Me.btConfigMFA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btConfigMFA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btConfigMFA.Location = New System.Drawing.Point(260, 5)
        Me.btConfigMFA.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btConfigMFA.Name = "btConfigMFA"
        Me.btConfigMFA.Size = New System.Drawing.Size(60, 25)
        Me.btConfigMFA.TabIndex = 0
        Me.btConfigMFA.Text = "MFA"
        Me.ToolTip1.SetToolTip(Me.btConfigMFA, "Configurar MFA por Perfil")
        Me.btConfigMFA.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btLigacaoPessoal_Alunos)
        Me.Panel3.Controls.Add(Me.btConfigMFA)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(15, 84)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(324, 311)
        Me.Panel3.TabIndex = 0
        '
        'btLigacaoPessoal_Alunos
        '
        Me.btLigacaoPessoal_Alunos.BackColor = System.Drawing.Color.White
        Me.btLigacaoPessoal_Alunos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLigacaoPessoal_Alunos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btLigacaoPessoal_Alunos.Location = New System.Drawing.Point(4, 5)
        Me.btLigacaoPessoal_Alunos.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btLigacaoPessoal_Alunos.Name = "btLigacaoPessoal_Alunos"
        Me.btLigacaoPessoal_Alunos.Size = New System.Drawing.Size(251, 25)
        Me.btLigacaoPessoal_Alunos.TabIndex = 0
        Me.btLigacaoPessoal_Alunos.Text = "Ligação Inovar Pessoal/Alunos (Logins)"
        Me.ToolTip1.SetToolTip(Me.btLigacaoPessoal_Alunos, "Verificar a ligação entre os programas Inovar Pessoal e Inovar Alunos em termos d" & _
                "e utilizadores docentes")
        Me.btLigacaoPessoal_Alunos.Visible = False
        '
        'MenuUtilizadores
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(1000, 400)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGUtilizadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btCriarUtilizador As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGUtilizadores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents PK_Utilizador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGTBNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtLogin As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGTBPerfis As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtFiltro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblFiltro As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btAtualizarUtilizadores As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btAuxilioPerfisDuplicados As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btLigacaoPessoal_Alunos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkPerfil As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btConfigMFA As Gizmox.WebGUI.Forms.Button
End Class
