<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JConfigHorasFFRegistoBio
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim lblPrefixo As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lbFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.lbFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.lbFF243 = New Gizmox.WebGUI.Forms.Label()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPND = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btMudarHoras = New Gizmox.WebGUI.Forms.Button()
        Me.btJuntaHoras = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaProfessores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndice = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasFF111 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencFF111 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasFF123 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencFF123 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasFF242 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencFF242 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtProcurar = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblTotalHorasFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalVencFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalVencFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalHorasFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalVencFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalHorasFF242 = New Gizmox.WebGUI.Forms.Label()
        lblPrefixo = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPrefixo
        '
        lblPrefixo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblPrefixo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPrefixo.Location = New System.Drawing.Point(12, 3)
        lblPrefixo.Name = "lblPrefixo"
        lblPrefixo.Size = New System.Drawing.Size(63, 18)
        lblPrefixo.TabIndex = 0
        lblPrefixo.Text = "Procurar"
        lblPrefixo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbFF111
        '
        Me.lbFF111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbFF111.Location = New System.Drawing.Point(409, 8)
        Me.lbFF111.Name = "lbFF111"
        Me.lbFF111.Size = New System.Drawing.Size(111, 20)
        Me.lbFF111.TabIndex = 0
        Me.lbFF111.Text = "FF 111"
        Me.lbFF111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFF123
        '
        Me.lbFF123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbFF123.Location = New System.Drawing.Point(519, 8)
        Me.lbFF123.Name = "lbFF123"
        Me.lbFF123.Size = New System.Drawing.Size(111, 20)
        Me.lbFF123.TabIndex = 0
        Me.lbFF123.Text = "FF 123_"
        Me.lbFF123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFF243
        '
        Me.lbFF243.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lbFF243.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFF243.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbFF243.Location = New System.Drawing.Point(629, 8)
        Me.lbFF243.Name = "lbFF243"
        Me.lbFF243.Size = New System.Drawing.Size(111, 20)
        Me.lbFF243.TabIndex = 0
        Me.lbFF243.Text = "FF 243"
        Me.lbFF243.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(9, 369)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(45, 25)
        Me.btExcel.TabIndex = 0
        Me.btExcel.Text = "Excel"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar para Excel")
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(739, 369)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'chkPD
        '
        Me.chkPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPD.Location = New System.Drawing.Point(317, 2)
        Me.chkPD.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPD.Name = "chkPD"
        Me.chkPD.Size = New System.Drawing.Size(32, 24)
        Me.chkPD.TabIndex = 1
        Me.chkPD.Text = "D"
        Me.ToolTip1.SetToolTip(Me.chkPD, "Mostrar apenas Docentes")
        '
        'chkPND
        '
        Me.chkPND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPND.Location = New System.Drawing.Point(349, 2)
        Me.chkPND.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPND.Name = "chkPND"
        Me.chkPND.Size = New System.Drawing.Size(41, 24)
        Me.chkPND.TabIndex = 1
        Me.chkPND.Text = "ND"
        Me.ToolTip1.SetToolTip(Me.chkPND, "Mostrar apenas Não Docentes")
        '
        'btMudarHoras
        '
        Me.btMudarHoras.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btMudarHoras.BackColor = System.Drawing.Color.White
        Me.btMudarHoras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMudarHoras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btMudarHoras.Location = New System.Drawing.Point(479, 369)
        Me.btMudarHoras.Name = "btMudarHoras"
        Me.btMudarHoras.Size = New System.Drawing.Size(238, 25)
        Me.btMudarHoras.TabIndex = 0
        Me.btMudarHoras.Text = "Passar horas de uma FF para outra FF"
        Me.ToolTip1.SetToolTip(Me.btMudarHoras, "Passar horas de uma FF para outra FF")
        Me.btMudarHoras.Visible = False
        '
        'btJuntaHoras
        '
        Me.btJuntaHoras.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btJuntaHoras.BackColor = System.Drawing.Color.White
        Me.btJuntaHoras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btJuntaHoras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btJuntaHoras.Location = New System.Drawing.Point(68, 369)
        Me.btJuntaHoras.Name = "btJuntaHoras"
        Me.btJuntaHoras.Size = New System.Drawing.Size(238, 25)
        Me.btJuntaHoras.TabIndex = 0
        Me.btJuntaHoras.Text = "Juntar horas de uma FF noutra FF"
        Me.ToolTip1.SetToolTip(Me.btJuntaHoras, "Juntar horas de uma FF noutra FF")
        '
        'DGListaProfessores
        '
        Me.DGListaProfessores.AllowDrag = False
        Me.DGListaProfessores.AllowUserToAddRows = False
        Me.DGListaProfessores.AllowUserToDeleteRows = False
        Me.DGListaProfessores.AllowUserToResizeColumns = False
        Me.DGListaProfessores.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGListaProfessores.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGListaProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaProfessores.ColumnHeadersHeight = 26
        Me.DGListaProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocente, Me.dgtIndice, Me.dgtHorario, Me.dgtHorasFF111, Me.dgtVencFF111, Me.dgtHorasFF123, Me.dgtVencFF123, Me.dgtHorasFF242, Me.dgtVencFF242})
        Me.DGListaProfessores.Location = New System.Drawing.Point(9, 27)
        Me.DGListaProfessores.MultiSelect = False
        Me.DGListaProfessores.Name = "DGListaProfessores"
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaProfessores.RowHeadersVisible = False
        Me.DGListaProfessores.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGListaProfessores.RowsDefaultCellStyle = DataGridViewCellStyle3
        '
        '
        '
        Me.DGListaProfessores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaProfessores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaProfessores.Size = New System.Drawing.Size(753, 313)
        Me.DGListaProfessores.TabIndex = 0
        Me.DGListaProfessores.UseInternalPaging = False
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 60
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 200
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDocente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocente.HeaderText = "Doc"
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDocente.Width = 40
        '
        'dgtIndice
        '
        Me.dgtIndice.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndice.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtIndice.HeaderText = "Indice"
        Me.dgtIndice.Name = "dgtIndice"
        Me.dgtIndice.ReadOnly = True
        Me.dgtIndice.Width = 50
        '
        'dgtHorario
        '
        Me.dgtHorario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorario.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtHorario.HeaderText = "Horário"
        Me.dgtHorario.Name = "dgtHorario"
        Me.dgtHorario.ReadOnly = True
        Me.dgtHorario.Width = 50
        '
        'dgtHorasFF111
        '
        Me.dgtHorasFF111.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasFF111.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtHorasFF111.HeaderText = "Horas"
        Me.dgtHorasFF111.Name = "dgtHorasFF111"
        Me.dgtHorasFF111.Width = 40
        '
        'dgtVencFF111
        '
        Me.dgtVencFF111.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVencFF111.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtVencFF111.HeaderText = "Venc"
        Me.dgtVencFF111.Name = "dgtVencFF111"
        Me.dgtVencFF111.ReadOnly = True
        Me.dgtVencFF111.Width = 70
        '
        'dgtHorasFF123
        '
        Me.dgtHorasFF123.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasFF123.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtHorasFF123.HeaderText = "Horas"
        Me.dgtHorasFF123.Name = "dgtHorasFF123"
        Me.dgtHorasFF123.Width = 40
        '
        'dgtVencFF123
        '
        Me.dgtVencFF123.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        DataGridViewCellStyle13.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVencFF123.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtVencFF123.HeaderText = "Venc"
        Me.dgtVencFF123.Name = "dgtVencFF123"
        Me.dgtVencFF123.ReadOnly = True
        Me.dgtVencFF123.Width = 70
        '
        'dgtHorasFF242
        '
        Me.dgtHorasFF242.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasFF242.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtHorasFF242.HeaderText = "Horas"
        Me.dgtHorasFF242.Name = "dgtHorasFF242"
        Me.dgtHorasFF242.Width = 40
        '
        'dgtVencFF242
        '
        Me.dgtVencFF242.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVencFF242.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtVencFF242.HeaderText = "Venc"
        Me.dgtVencFF242.Name = "dgtVencFF242"
        Me.dgtVencFF242.ReadOnly = True
        Me.dgtVencFF242.Width = 70
        '
        'txtProcurar
        '
        Me.txtProcurar.AllowDrag = False
        Me.txtProcurar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtProcurar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcurar.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcurar.Location = New System.Drawing.Point(78, 3)
        Me.txtProcurar.MaxLength = 10
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(228, 20)
        Me.txtProcurar.TabIndex = 0
        '
        'lblTotalHorasFF111
        '
        Me.lblTotalHorasFF111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalHorasFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalHorasFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalHorasFF111.Location = New System.Drawing.Point(412, 339)
        Me.lblTotalHorasFF111.Name = "lblTotalHorasFF111"
        Me.lblTotalHorasFF111.Size = New System.Drawing.Size(40, 20)
        Me.lblTotalHorasFF111.TabIndex = 0
        Me.lblTotalHorasFF111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalVencFF111
        '
        Me.lblTotalVencFF111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalVencFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVencFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalVencFF111.Location = New System.Drawing.Point(451, 339)
        Me.lblTotalVencFF111.Name = "lblTotalVencFF111"
        Me.lblTotalVencFF111.Size = New System.Drawing.Size(73, 20)
        Me.lblTotalVencFF111.TabIndex = 0
        Me.lblTotalVencFF111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalVencFF123
        '
        Me.lblTotalVencFF123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalVencFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVencFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalVencFF123.Location = New System.Drawing.Point(562, 339)
        Me.lblTotalVencFF123.Name = "lblTotalVencFF123"
        Me.lblTotalVencFF123.Size = New System.Drawing.Size(73, 20)
        Me.lblTotalVencFF123.TabIndex = 0
        Me.lblTotalVencFF123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalHorasFF123
        '
        Me.lblTotalHorasFF123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalHorasFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalHorasFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalHorasFF123.Location = New System.Drawing.Point(523, 339)
        Me.lblTotalHorasFF123.Name = "lblTotalHorasFF123"
        Me.lblTotalHorasFF123.Size = New System.Drawing.Size(40, 20)
        Me.lblTotalHorasFF123.TabIndex = 0
        Me.lblTotalHorasFF123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalVencFF242
        '
        Me.lblTotalVencFF242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalVencFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVencFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalVencFF242.Location = New System.Drawing.Point(673, 339)
        Me.lblTotalVencFF242.Name = "lblTotalVencFF242"
        Me.lblTotalVencFF242.Size = New System.Drawing.Size(73, 20)
        Me.lblTotalVencFF242.TabIndex = 0
        Me.lblTotalVencFF242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalHorasFF242
        '
        Me.lblTotalHorasFF242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalHorasFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalHorasFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalHorasFF242.Location = New System.Drawing.Point(634, 339)
        Me.lblTotalHorasFF242.Name = "lblTotalHorasFF242"
        Me.lblTotalHorasFF242.Size = New System.Drawing.Size(40, 20)
        Me.lblTotalHorasFF242.TabIndex = 0
        Me.lblTotalHorasFF242.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JConfigHorasFFRegistoBio
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btJuntaHoras)
        Me.Controls.Add(Me.btMudarHoras)
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.lblTotalHorasFF242)
        Me.Controls.Add(Me.lblTotalVencFF242)
        Me.Controls.Add(Me.lblTotalHorasFF123)
        Me.Controls.Add(Me.lblTotalVencFF123)
        Me.Controls.Add(Me.lblTotalVencFF111)
        Me.Controls.Add(Me.lblTotalHorasFF111)
        Me.Controls.Add(Me.lbFF243)
        Me.Controls.Add(Me.lbFF123)
        Me.Controls.Add(Me.lbFF111)
        Me.Controls.Add(Me.txtProcurar)
        Me.Controls.Add(lblPrefixo)
        Me.Controls.Add(Me.chkPND)
        Me.Controls.Add(Me.chkPD)
        Me.Controls.Add(Me.DGListaProfessores)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(771, 399)
        Me.Text = "CONFIGURAR DISTRIBUIÇÃO DE NÚMERO DE HORAS PELAS FONTES DE FINANCIAMENTO"
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGListaProfessores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkPD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPND As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtProcurar As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtIndice As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasFF111 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencFF111 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasFF123 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencFF123 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasFF242 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencFF242 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalHorasFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalVencFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalVencFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalHorasFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalVencFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalHorasFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtHorario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbFF243 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btMudarHoras As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btJuntaHoras As Gizmox.WebGUI.Forms.Button
End Class
