<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuRemunSuplementos
    Inherits InovarMais.Core.Web.UserControlBase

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
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btExpRemuneracoes = New Gizmox.WebGUI.Forms.Button()
        Me.DGRemuneracoes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtRemunProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemunNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemuneracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCarreira = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCategoria = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPosicao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNivel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btExpSuplementos = New Gizmox.WebGUI.Forms.Button()
        Me.btExpDesempenho = New Gizmox.WebGUI.Forms.Button()
        Me.btGravaSuplementos = New Gizmox.WebGUI.Forms.Button()
        Me.btGravarDesempenho = New Gizmox.WebGUI.Forms.Button()
        Me.DGSuplementos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtSupl_Processo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSupl_Nome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSuplemento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFrequencia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMontante = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TabMinisterioFinancas = New Gizmox.WebGUI.Forms.TabControl()
        Me.TabPageRemuneracoes = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabPageSuplementos = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.TabPageDesempenho = New Gizmox.WebGUI.Forms.TabPage()
        Me.DGDesempenho = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDesempenhoProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesempenhoNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesempenho2011 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesempenho2012 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesempenho2013 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtCodigoSIOE = New Gizmox.WebGUI.Forms.TextBox()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGRemuneracoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGSuplementos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabMinisterioFinancas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMinisterioFinancas.SuspendLayout()
        Me.TabPageRemuneracoes.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPageSuplementos.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPageDesempenho.SuspendLayout()
        CType(Me.DGDesempenho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle19
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 15
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewTextBoxColumn10.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle20
        DataGridViewTextBoxColumn10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn10.HeaderText = " "
        DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        DataGridViewTextBoxColumn10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn10.Width = 15
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(748, 4)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(83, 17)
        Label1.TabIndex = 0
        Label1.Text = "Código SIOE"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewTextBoxColumn8.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle21
        DataGridViewTextBoxColumn8.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn8.HeaderText = " "
        DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        DataGridViewTextBoxColumn8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn8.Width = 15
        '
        'btExpRemuneracoes
        '
        Me.btExpRemuneracoes.BackColor = System.Drawing.Color.White
        Me.btExpRemuneracoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExpRemuneracoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExpRemuneracoes.Location = New System.Drawing.Point(3, 0)
        Me.btExpRemuneracoes.Name = "btExpRemuneracoes"
        Me.btExpRemuneracoes.Size = New System.Drawing.Size(23, 25)
        Me.btExpRemuneracoes.TabIndex = 2
        Me.btExpRemuneracoes.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExpRemuneracoes, "Exportar dados de Remunerações")
        '
        'DGRemuneracoes
        '
        Me.DGRemuneracoes.AllowDrag = False
        Me.DGRemuneracoes.AllowUserToAddRows = False
        Me.DGRemuneracoes.AllowUserToResizeColumns = False
        Me.DGRemuneracoes.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGRemuneracoes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGRemuneracoes.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGRemuneracoes.BackgroundColor = System.Drawing.Color.White
        Me.DGRemuneracoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGRemuneracoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGRemuneracoes.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRemuneracoes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGRemuneracoes.ColumnHeadersHeight = 25
        Me.DGRemuneracoes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRemunProcesso, Me.dgtRemunNome, Me.dgtRemuneracao, Me.dgtCarreira, Me.dgtCategoria, Me.dgtPosicao, Me.dgtNivel, DataGridViewTextBoxColumn2})
        Me.DGRemuneracoes.ItemsPerPage = 50
        Me.DGRemuneracoes.Location = New System.Drawing.Point(3, 3)
        Me.DGRemuneracoes.Name = "DGRemuneracoes"
        Me.DGRemuneracoes.ReadOnly = True
        Me.DGRemuneracoes.RowHeadersVisible = False
        Me.DGRemuneracoes.RowHeadersWidth = 25
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRemuneracoes.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.DGRemuneracoes.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGRemuneracoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRemuneracoes.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGRemuneracoes.Size = New System.Drawing.Size(935, 323)
        Me.DGRemuneracoes.TabIndex = 0
        '
        'dgtRemunProcesso
        '
        Me.dgtRemunProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.dgtRemunProcesso.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtRemunProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemunProcesso.HeaderText = "Nr. Proc."
        Me.dgtRemunProcesso.Name = "dgtRemunProcesso"
        Me.dgtRemunProcesso.ReadOnly = True
        Me.dgtRemunProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemunProcesso.Width = 60
        '
        'dgtRemunNome
        '
        Me.dgtRemunNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle26.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.dgtRemunNome.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtRemunNome.HeaderText = "Nome"
        Me.dgtRemunNome.Name = "dgtRemunNome"
        Me.dgtRemunNome.ReadOnly = True
        Me.dgtRemunNome.Width = 210
        '
        'dgtRemuneracao
        '
        Me.dgtRemuneracao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle27.NullValue = Nothing
        DataGridViewCellStyle27.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRemuneracao.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtRemuneracao.HeaderText = "Remun."
        Me.dgtRemuneracao.Name = "dgtRemuneracao"
        Me.dgtRemuneracao.ReadOnly = True
        Me.dgtRemuneracao.Width = 70
        '
        'dgtCarreira
        '
        Me.dgtCarreira.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle28.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtCarreira.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgtCarreira.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCarreira.HeaderText = "Carreira"
        Me.dgtCarreira.Name = "dgtCarreira"
        Me.dgtCarreira.ReadOnly = True
        Me.dgtCarreira.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCarreira.Width = 300
        '
        'dgtCategoria
        '
        Me.dgtCategoria.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.Format = "0"
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle29.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtCategoria.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgtCategoria.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCategoria.HeaderText = "Categoria"
        Me.dgtCategoria.Name = "dgtCategoria"
        Me.dgtCategoria.ReadOnly = True
        Me.dgtCategoria.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCategoria.Width = 300
        '
        'dgtPosicao
        '
        Me.dgtPosicao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.dgtPosicao.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtPosicao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPosicao.HeaderText = "Posição"
        Me.dgtPosicao.Name = "dgtPosicao"
        Me.dgtPosicao.ReadOnly = True
        Me.dgtPosicao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPosicao.Width = 55
        '
        'dgtNivel
        '
        Me.dgtNivel.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.dgtNivel.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtNivel.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNivel.HeaderText = "Indice"
        Me.dgtNivel.Name = "dgtNivel"
        Me.dgtNivel.ReadOnly = True
        Me.dgtNivel.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNivel.Width = 45
        '
        'btExpSuplementos
        '
        Me.btExpSuplementos.BackColor = System.Drawing.Color.White
        Me.btExpSuplementos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExpSuplementos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExpSuplementos.Location = New System.Drawing.Point(3, 0)
        Me.btExpSuplementos.Name = "btExpSuplementos"
        Me.btExpSuplementos.Size = New System.Drawing.Size(23, 25)
        Me.btExpSuplementos.TabIndex = 2
        Me.btExpSuplementos.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExpSuplementos, "Exportar dados de Suplementos")
        '
        'btExpDesempenho
        '
        Me.btExpDesempenho.BackColor = System.Drawing.Color.White
        Me.btExpDesempenho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExpDesempenho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExpDesempenho.Location = New System.Drawing.Point(3, 0)
        Me.btExpDesempenho.Name = "btExpDesempenho"
        Me.btExpDesempenho.Size = New System.Drawing.Size(23, 25)
        Me.btExpDesempenho.TabIndex = 2
        Me.btExpDesempenho.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExpDesempenho, "Exportar dados de Desempenho")
        '
        'btGravaSuplementos
        '
        Me.btGravaSuplementos.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravaSuplementos.BackColor = System.Drawing.Color.White
        Me.btGravaSuplementos.CustomTemplate = "BtGravar_Style"
        Me.btGravaSuplementos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravaSuplementos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravaSuplementos.Location = New System.Drawing.Point(913, 2)
        Me.btGravaSuplementos.Name = "btGravaSuplementos"
        Me.btGravaSuplementos.Size = New System.Drawing.Size(23, 25)
        Me.btGravaSuplementos.TabIndex = 2
        Me.btGravaSuplementos.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravaSuplementos, "Gravar")
        '
        'btGravarDesempenho
        '
        Me.btGravarDesempenho.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravarDesempenho.BackColor = System.Drawing.Color.White
        Me.btGravarDesempenho.CustomTemplate = "BtGravar_Style"
        Me.btGravarDesempenho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravarDesempenho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravarDesempenho.Location = New System.Drawing.Point(912, 2)
        Me.btGravarDesempenho.Name = "btGravarDesempenho"
        Me.btGravarDesempenho.Size = New System.Drawing.Size(23, 25)
        Me.btGravarDesempenho.TabIndex = 2
        Me.btGravarDesempenho.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravarDesempenho, "Gravar")
        '
        'DGSuplementos
        '
        Me.DGSuplementos.AllowDrag = False
        Me.DGSuplementos.AllowUserToAddRows = False
        Me.DGSuplementos.AllowUserToResizeColumns = False
        Me.DGSuplementos.AllowUserToResizeRows = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGSuplementos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        Me.DGSuplementos.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGSuplementos.BackgroundColor = System.Drawing.Color.White
        Me.DGSuplementos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGSuplementos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGSuplementos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGSuplementos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGSuplementos.ColumnHeadersHeight = 25
        Me.DGSuplementos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtSupl_Processo, Me.dgtSupl_Nome, Me.dgtSuplemento, Me.dgtFrequencia, Me.dgtMontante, Me.dgtTipo, DataGridViewTextBoxColumn10})
        Me.DGSuplementos.ItemsPerPage = 50
        Me.DGSuplementos.Location = New System.Drawing.Point(2, 2)
        Me.DGSuplementos.Name = "DGSuplementos"
        Me.DGSuplementos.RowHeadersVisible = False
        Me.DGSuplementos.RowHeadersWidth = 25
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGSuplementos.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.DGSuplementos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGSuplementos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGSuplementos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGSuplementos.Size = New System.Drawing.Size(934, 322)
        Me.DGSuplementos.TabIndex = 0
        '
        'dgtSupl_Processo
        '
        Me.dgtSupl_Processo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.dgtSupl_Processo.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtSupl_Processo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSupl_Processo.HeaderText = "Nr. Proc."
        Me.dgtSupl_Processo.Name = "dgtSupl_Processo"
        Me.dgtSupl_Processo.ReadOnly = True
        Me.dgtSupl_Processo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSupl_Processo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtSupl_Processo.Width = 60
        '
        'dgtSupl_Nome
        '
        Me.dgtSupl_Nome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle36.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.dgtSupl_Nome.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgtSupl_Nome.HeaderText = "Nome"
        Me.dgtSupl_Nome.Name = "dgtSupl_Nome"
        Me.dgtSupl_Nome.ReadOnly = True
        Me.dgtSupl_Nome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtSupl_Nome.Width = 200
        '
        'dgtSuplemento
        '
        Me.dgtSuplemento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle37.NullValue = Nothing
        DataGridViewCellStyle37.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtSuplemento.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgtSuplemento.HeaderText = "Suplemento"
        Me.dgtSuplemento.Name = "dgtSuplemento"
        Me.dgtSuplemento.Width = 400
        '
        'dgtFrequencia
        '
        Me.dgtFrequencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle38.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtFrequencia.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgtFrequencia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFrequencia.HeaderText = "Frequência"
        Me.dgtFrequencia.Name = "dgtFrequencia"
        Me.dgtFrequencia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtFrequencia.Width = 80
        '
        'dgtMontante
        '
        Me.dgtMontante.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle39.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle39.NullValue = Nothing
        DataGridViewCellStyle39.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtMontante.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgtMontante.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMontante.HeaderText = "Montante"
        Me.dgtMontante.Name = "dgtMontante"
        Me.dgtMontante.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMontante.Width = 90
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipo.Width = 55
        '
        'TabMinisterioFinancas
        '
        Me.TabMinisterioFinancas.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TabMinisterioFinancas.Controls.Add(Me.TabPageRemuneracoes)
        Me.TabMinisterioFinancas.Controls.Add(Me.TabPageSuplementos)
        Me.TabMinisterioFinancas.Controls.Add(Me.TabPageDesempenho)
        Me.TabMinisterioFinancas.Location = New System.Drawing.Point(0, 21)
        Me.TabMinisterioFinancas.Name = "TabMinisterioFinancas"
        Me.TabMinisterioFinancas.SelectedIndex = 0
        Me.TabMinisterioFinancas.Size = New System.Drawing.Size(946, 379)
        Me.TabMinisterioFinancas.TabIndex = 3
        '
        'TabPageRemuneracoes
        '
        Me.TabPageRemuneracoes.BackColor = System.Drawing.Color.White
        Me.TabPageRemuneracoes.Controls.Add(Me.Panel2)
        Me.TabPageRemuneracoes.Controls.Add(Me.DGRemuneracoes)
        Me.TabPageRemuneracoes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPageRemuneracoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPageRemuneracoes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRemuneracoes.Name = "TabPageRemuneracoes"
        Me.TabPageRemuneracoes.Size = New System.Drawing.Size(938, 352)
        Me.TabPageRemuneracoes.TabIndex = 0
        Me.TabPageRemuneracoes.Text = "Remunerações"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btExpRemuneracoes)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 326)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(938, 27)
        Me.Panel2.TabIndex = 3
        '
        'TabPageSuplementos
        '
        Me.TabPageSuplementos.BackColor = System.Drawing.Color.White
        Me.TabPageSuplementos.Controls.Add(Me.Panel3)
        Me.TabPageSuplementos.Controls.Add(Me.DGSuplementos)
        Me.TabPageSuplementos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPageSuplementos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPageSuplementos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSuplementos.Name = "TabPageSuplementos"
        Me.TabPageSuplementos.Size = New System.Drawing.Size(938, 352)
        Me.TabPageSuplementos.TabIndex = 1
        Me.TabPageSuplementos.Text = "Suplementos"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btGravaSuplementos)
        Me.Panel3.Controls.Add(Me.btExpSuplementos)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 325)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(938, 27)
        Me.Panel3.TabIndex = 3
        '
        'TabPageDesempenho
        '
        Me.TabPageDesempenho.BackColor = System.Drawing.Color.White
        Me.TabPageDesempenho.Controls.Add(Me.DGDesempenho)
        Me.TabPageDesempenho.Controls.Add(Me.Panel4)
        Me.TabPageDesempenho.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPageDesempenho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPageDesempenho.Location = New System.Drawing.Point(0, 0)
        Me.TabPageDesempenho.Name = "TabPageDesempenho"
        Me.TabPageDesempenho.Size = New System.Drawing.Size(938, 353)
        Me.TabPageDesempenho.TabIndex = 2
        Me.TabPageDesempenho.Text = "Desempenho"
        '
        'DGDesempenho
        '
        Me.DGDesempenho.AllowDrag = False
        Me.DGDesempenho.AllowUserToAddRows = False
        Me.DGDesempenho.AllowUserToDeleteRows = False
        Me.DGDesempenho.AllowUserToResizeColumns = False
        Me.DGDesempenho.AllowUserToResizeRows = False
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGDesempenho.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.DGDesempenho.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGDesempenho.BackgroundColor = System.Drawing.Color.White
        Me.DGDesempenho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGDesempenho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGDesempenho.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDesempenho.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.DGDesempenho.ColumnHeadersHeight = 25
        Me.DGDesempenho.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDesempenhoProcesso, Me.dgtDesempenhoNome, Me.dgtDesempenho2011, Me.dgtDesempenho2012, Me.dgtDesempenho2013, DataGridViewTextBoxColumn8})
        Me.DGDesempenho.ItemsPerPage = 50
        Me.DGDesempenho.Location = New System.Drawing.Point(0, 0)
        Me.DGDesempenho.Name = "DGDesempenho"
        Me.DGDesempenho.RowHeadersVisible = False
        Me.DGDesempenho.RowHeadersWidth = 25
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle43.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDesempenho.RowsDefaultCellStyle = DataGridViewCellStyle43
        Me.DGDesempenho.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.DGDesempenho.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDesempenho.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGDesempenho.Size = New System.Drawing.Size(939, 323)
        Me.DGDesempenho.TabIndex = 0
        '
        'dgtDesempenhoProcesso
        '
        Me.dgtDesempenhoProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle44.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.dgtDesempenhoProcesso.DefaultCellStyle = DataGridViewCellStyle44
        Me.dgtDesempenhoProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesempenhoProcesso.HeaderText = "Nr. Proc."
        Me.dgtDesempenhoProcesso.Name = "dgtDesempenhoProcesso"
        Me.dgtDesempenhoProcesso.ReadOnly = True
        Me.dgtDesempenhoProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesempenhoProcesso.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDesempenhoProcesso.Width = 60
        '
        'dgtDesempenhoNome
        '
        Me.dgtDesempenhoNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle45.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle45.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.dgtDesempenhoNome.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgtDesempenhoNome.HeaderText = "Nome"
        Me.dgtDesempenhoNome.Name = "dgtDesempenhoNome"
        Me.dgtDesempenhoNome.ReadOnly = True
        Me.dgtDesempenhoNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDesempenhoNome.Width = 400
        '
        'dgtDesempenho2011
        '
        Me.dgtDesempenho2011.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle46.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle46.NullValue = Nothing
        Me.dgtDesempenho2011.DefaultCellStyle = DataGridViewCellStyle46
        Me.dgtDesempenho2011.HeaderText = "Avaliação 2011"
        Me.dgtDesempenho2011.Name = "dgtDesempenho2011"
        Me.dgtDesempenho2011.Width = 110
        '
        'dgtDesempenho2012
        '
        Me.dgtDesempenho2012.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle47.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        Me.dgtDesempenho2012.DefaultCellStyle = DataGridViewCellStyle47
        Me.dgtDesempenho2012.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesempenho2012.HeaderText = "Avaliação 2012"
        Me.dgtDesempenho2012.Name = "dgtDesempenho2012"
        Me.dgtDesempenho2012.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesempenho2012.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDesempenho2012.Width = 110
        '
        'dgtDesempenho2013
        '
        Me.dgtDesempenho2013.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle48.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.FormatProvider = New System.Globalization.CultureInfo("pt-PT", True)
        DataGridViewCellStyle48.NullValue = Nothing
        Me.dgtDesempenho2013.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgtDesempenho2013.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesempenho2013.HeaderText = "Avaliação 2013"
        Me.dgtDesempenho2013.Name = "dgtDesempenho2013"
        Me.dgtDesempenho2013.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesempenho2013.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDesempenho2013.Width = 110
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btGravarDesempenho)
        Me.Panel4.Controls.Add(Me.btExpDesempenho)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 326)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(938, 27)
        Me.Panel4.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtCodigoSIOE)
        Me.Panel1.Controls.Add(Label1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(946, 25)
        Me.Panel1.TabIndex = 4
        '
        'txtCodigoSIOE
        '
        Me.txtCodigoSIOE.AllowDrag = False
        Me.txtCodigoSIOE.Location = New System.Drawing.Point(839, 1)
        Me.txtCodigoSIOE.MaxLength = 255
        Me.txtCodigoSIOE.Name = "txtCodigoSIOE"
        Me.txtCodigoSIOE.Size = New System.Drawing.Size(102, 21)
        Me.txtCodigoSIOE.TabIndex = 1
        Me.txtCodigoSIOE.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'MenuRemunSuplementos
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabMinisterioFinancas)
        Me.Size = New System.Drawing.Size(946, 400)
        CType(Me.DGRemuneracoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGSuplementos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabMinisterioFinancas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMinisterioFinancas.ResumeLayout(False)
        Me.TabPageRemuneracoes.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPageSuplementos.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPageDesempenho.ResumeLayout(False)
        CType(Me.DGDesempenho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGRemuneracoes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtRemunProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCarreira As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCategoria As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPosicao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNivel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtRemunNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemuneracao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btExpRemuneracoes As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGSuplementos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtSupl_Processo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSupl_Nome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSuplemento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFrequencia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMontante As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabMinisterioFinancas As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents TabPageRemuneracoes As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabPageSuplementos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabPageDesempenho As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btExpSuplementos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGDesempenho As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDesempenhoProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesempenhoNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesempenho2011 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesempenho2012 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesempenho2013 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btGravarDesempenho As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btExpDesempenho As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtCodigoSIOE As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btGravaSuplementos As Gizmox.WebGUI.Forms.Button

End Class
