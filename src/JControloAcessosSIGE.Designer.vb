<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JControloAcessosSIGE
    Inherits InovarMais.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componente.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer. 
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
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
        dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        cmbFuncionarios = New Gizmox.WebGUI.Forms.ComboBox()
        ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        btProcurar = New Gizmox.WebGUI.Forms.Button()
        dtpDataFimFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        DGAcessos = New Gizmox.WebGUI.Forms.DataGridView()
        dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtFuncionario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtDataFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtHora = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtPontoAcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtSentido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        pnlFaltas = New Gizmox.WebGUI.Forms.Panel()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        CType(Me.DGAcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFaltas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel1.Controls.Add(Label4)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(402, 26)
        Panel1.TabIndex = 1
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(10, 2)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(117, 21)
        Label4.TabIndex = 0
        Label4.Text = "INSERIR FALTA"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 119)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(402, 26)
        Panel2.TabIndex = 2
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(4, 3)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(75, 23)
        Label2.TabIndex = 0
        Label2.Text = "Registos de"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 5)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(83, 23)
        Label1.TabIndex = 0
        Label1.Text = "Funcionários"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(183, 3)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(27, 23)
        Label8.TabIndex = 0
        Label8.Text = "até"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDataInicioFalta
        '
        dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        dtpDataInicioFalta.ForeColor = System.Drawing.Color.Gray
        dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        dtpDataInicioFalta.Location = New System.Drawing.Point(81, 5)
        dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        dtpDataInicioFalta.Size = New System.Drawing.Size(96, 23)
        dtpDataInicioFalta.TabIndex = 0
        '
        'cmbFuncionarios
        '
        cmbFuncionarios.BackColor = System.Drawing.Color.White
        cmbFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        cmbFuncionarios.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        cmbFuncionarios.DropDownWidth = 370
        cmbFuncionarios.ForeColor = System.Drawing.Color.DimGray
        cmbFuncionarios.Location = New System.Drawing.Point(90, 7)
        cmbFuncionarios.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        cmbFuncionarios.MaxDropDownItems = 14
        cmbFuncionarios.Name = "cmbFuncionarios"
        cmbFuncionarios.Size = New System.Drawing.Size(363, 21)
        cmbFuncionarios.TabIndex = 0
        '
        'btProcurar
        '
        btProcurar.BackColor = System.Drawing.Color.White
        btProcurar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btProcurar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        btProcurar.Location = New System.Drawing.Point(314, 3)
        btProcurar.Name = "btProcurar"
        btProcurar.Size = New System.Drawing.Size(23, 23)
        btProcurar.TabIndex = 1
        btProcurar.Text = "?"
        ToolTip1.SetToolTip(Me.btProcurar, "Procurar registos")
        '
        'dtpDataFimFalta
        '
        dtpDataFimFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        dtpDataFimFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        dtpDataFimFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        dtpDataFimFalta.CustomFormat = "dd-MM-yyyy"
        dtpDataFimFalta.ForeColor = System.Drawing.Color.Gray
        dtpDataFimFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        dtpDataFimFalta.Location = New System.Drawing.Point(215, 5)
        dtpDataFimFalta.Name = "dtpDataFimFalta"
        dtpDataFimFalta.Size = New System.Drawing.Size(96, 21)
        dtpDataFimFalta.TabIndex = 0
        '
        'DGAcessos
        '
        DGAcessos.AllowDrag = False
        DGAcessos.AllowUserToAddRows = False
        DGAcessos.AllowUserToDeleteRows = False
        DGAcessos.AllowUserToResizeColumns = False
        DGAcessos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DGAcessos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DGAcessos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DGAcessos.BackgroundColor = System.Drawing.Color.White
        DGAcessos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        DGAcessos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        DGAcessos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DGAcessos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        DGAcessos.ColumnHeadersHeight = 35
        DGAcessos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {dgtProcesso, dgtFuncionario, dgtDocente, dgtDataFalta, dgtDiaDaSemana, dgtHora, dgtPontoAcesso, dgtSentido})
        DGAcessos.ItemsPerPage = 100
        DGAcessos.Location = New System.Drawing.Point(1, 31)
        DGAcessos.Name = "DGAcessos"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DGAcessos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DGAcessos.RowHeadersVisible = False
        DGAcessos.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        DGAcessos.RowsDefaultCellStyle = DataGridViewCellStyle4
        DGAcessos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DGAcessos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        DGAcessos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        DGAcessos.Size = New System.Drawing.Size(995, 353)
        DGAcessos.TabIndex = 0
        '
        'dgtProcesso
        '
        dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        dgtProcesso.DefaultCellStyle = DataGridViewCellStyle5
        dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtProcesso.HeaderText = "Proc."
        dgtProcesso.Name = "dgtProcesso"
        dgtProcesso.ReadOnly = True
        dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtProcesso.Width = 50
        '
        'dgtFuncionario
        '
        dgtFuncionario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        dgtFuncionario.DefaultCellStyle = DataGridViewCellStyle6
        dgtFuncionario.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtFuncionario.HeaderText = "Nome"
        dgtFuncionario.Name = "dgtFuncionario"
        dgtFuncionario.ReadOnly = True
        dgtFuncionario.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'dgtDocente
        '
        dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtDocente.DefaultCellStyle = DataGridViewCellStyle7
        dgtDocente.HeaderText = "Doc."
        dgtDocente.Name = "dgtDocente"
        dgtDocente.ReadOnly = True
        dgtDocente.ToolTipText = "Docente"
        dgtDocente.Width = 30
        '
        'dgtDataFalta
        '
        dgtDataFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtDataFalta.DefaultCellStyle = DataGridViewCellStyle8
        dgtDataFalta.HeaderText = "Data"
        dgtDataFalta.Name = "dgtDataFalta"
        dgtDataFalta.ReadOnly = True
        dgtDataFalta.Width = 65
        '
        'dgtDiaDaSemana
        '
        dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle9
        dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtDiaDaSemana.HeaderText = "D"
        dgtDiaDaSemana.MinimumWidth = 25
        dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        dgtDiaDaSemana.ReadOnly = True
        dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        dgtDiaDaSemana.Width = 25
        '
        'dgtHora
        '
        dgtHora.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtHora.DefaultCellStyle = DataGridViewCellStyle10
        dgtHora.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtHora.HeaderText = "Hora"
        dgtHora.MinimumWidth = 20
        dgtHora.Name = "dgtHora"
        dgtHora.ReadOnly = True
        dgtHora.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        dgtHora.Width = 80
        '
        'dgtPontoAcesso
        '
        dgtPontoAcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        dgtPontoAcesso.DefaultCellStyle = DataGridViewCellStyle11
        dgtPontoAcesso.HeaderText = "Ponto de acesso"
        dgtPontoAcesso.Name = "dgtPontoAcesso"
        dgtPontoAcesso.ReadOnly = True
        dgtPontoAcesso.Width = 200
        '
        'dgtSentido
        '
        dgtSentido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        dgtSentido.DefaultCellStyle = DataGridViewCellStyle12
        dgtSentido.HeaderText = "Sentido"
        dgtSentido.Name = "dgtSentido"
        dgtSentido.ReadOnly = True
        dgtSentido.Width = 120
        '
        'pnlFaltas
        '
        pnlFaltas.Controls.Add(Label1)
        pnlFaltas.Controls.Add(cmbFuncionarios)
        pnlFaltas.Controls.Add(DGAcessos)
        pnlFaltas.Location = New System.Drawing.Point(4, 31)
        pnlFaltas.Name = "pnlFaltas"
        pnlFaltas.Size = New System.Drawing.Size(997, 384)
        pnlFaltas.TabIndex = 3
        pnlFaltas.Visible = False
        '
        'JControloAcessosSIGE
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(pnlFaltas)
        Me.Controls.Add(Me.btProcurar)
        Me.Controls.Add(Me.dtpDataFimFalta)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.dtpDataInicioFalta)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(1003, 419)
        Me.Text = "VERIFICAR CONTROLO DE ACESSOS"
        Panel1.ResumeLayout(False)
        CType(Me.DGAcessos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFaltas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#Region "DESIGNER"

    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents cmbFuncionarios As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dtpDataFimFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents btProcurar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGAcessos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFuncionario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHora As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlFaltas As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPontoAcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSentido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
#End Region

End Class
