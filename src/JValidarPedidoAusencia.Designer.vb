<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JValidarPedidoAusencia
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
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnexo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDescricaoCS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoCS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCedulaMedica = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDiasFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbTempos = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.txtDescricaoMotivo = New Gizmox.WebGUI.Forms.TextBox()
        Me.ckbEntregouPlanoAulas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbTipoFalta = New Gizmox.WebGUI.Forms.ComboBox()
        Me.DGPedidos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTipoFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAutorizada = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.pnlDetalhe = New Gizmox.WebGUI.Forms.Panel()
        Me.btNaoAutoriza = New Gizmox.WebGUI.Forms.Button()
        Me.pnlRegistoFalta = New Gizmox.WebGUI.Forms.Panel()
        Me.chkLetiva = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtCodigoFalta = New Gizmox.WebGUI.Forms.TextBox()
        Me.PAMedico = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtConvencao = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbConvencao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbFaltas = New Gizmox.WebGUI.Forms.ComboBox()
        Me.chkAceitarAnexo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkApenasPorTratar = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btInfoTipoFaltas = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetalhe.SuspendLayout()
        Me.pnlRegistoFalta.SuspendLayout()
        Me.PAMedico.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 20
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(11, 33)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(136, 23)
        Label2.TabIndex = 0
        Label2.Text = "Motivo / Observações"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(9, 10)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(85, 18)
        Label6.TabIndex = 1
        Label6.Text = "Tipo de falta"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(12, 135)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(270, 18)
        Label7.TabIndex = 1
        Label7.Text = "Anexo justificação da falta"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn3.HeaderText = " "
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn3.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn3.Width = 20
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(10, 5)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(198, 18)
        Label1.TabIndex = 1
        Label1.Text = "Registar como falta do tipo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(10, 27)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(10, 23)
        Label3.TabIndex = 0
        Label3.Text = "F"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(244, 9)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(61, 23)
        Label4.TabIndex = 0
        Label4.Text = "Cédula M."
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(2, 6)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(76, 23)
        Label5.TabIndex = 0
        Label5.Text = "Convenção"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(-1, 335)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(389, 15)
        Label8.TabIndex = 1
        Label8.Text = "___________________________________________________________"
        Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(0, 375)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(389, 18)
        Label9.TabIndex = 1
        Label9.Text = "___________________________________________________________"
        Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(359, 27)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'txtAnexo
        '
        Me.txtAnexo.AllowDrag = False
        Me.txtAnexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAnexo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo.Location = New System.Drawing.Point(11, 155)
        Me.txtAnexo.MaxLength = 100
        Me.txtAnexo.Name = "txtAnexo"
        Me.txtAnexo.ReadOnly = True
        Me.txtAnexo.Size = New System.Drawing.Size(370, 20)
        Me.txtAnexo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtAnexo, "Click para inserir/visualizar o anexo")
        '
        'txtDescricaoCS
        '
        Me.txtDescricaoCS.AllowDrag = False
        Me.txtDescricaoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoCS.Location = New System.Drawing.Point(69, 18)
        Me.txtDescricaoCS.MaxLength = 100
        Me.txtDescricaoCS.Name = "txtDescricaoCS"
        Me.txtDescricaoCS.Size = New System.Drawing.Size(299, 20)
        Me.txtDescricaoCS.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDescricaoCS, "Designação do Centro de Saúde")
        '
        'txtCodigoCS
        '
        Me.txtCodigoCS.AllowDrag = False
        Me.txtCodigoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoCS.Location = New System.Drawing.Point(6, 18)
        Me.txtCodigoCS.MaxLength = 10
        Me.txtCodigoCS.Name = "txtCodigoCS"
        Me.txtCodigoCS.Size = New System.Drawing.Size(57, 20)
        Me.txtCodigoCS.TabIndex = 0
        Me.txtCodigoCS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoCS, "Código do Centro de Saúde")
        '
        'txtCedulaMedica
        '
        Me.txtCedulaMedica.AllowDrag = False
        Me.txtCedulaMedica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCedulaMedica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCedulaMedica.ForeColor = System.Drawing.Color.DimGray
        Me.txtCedulaMedica.Location = New System.Drawing.Point(304, 9)
        Me.txtCedulaMedica.MaxLength = 6
        Me.txtCedulaMedica.Name = "txtCedulaMedica"
        Me.txtCedulaMedica.Size = New System.Drawing.Size(76, 20)
        Me.txtCedulaMedica.TabIndex = 0
        Me.txtCedulaMedica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCedulaMedica, "Cédula médica")
        '
        'DGFaltas
        '
        Me.DGFaltas.AllowDrag = False
        Me.DGFaltas.AllowUserToAddRows = False
        Me.DGFaltas.AllowUserToDeleteRows = False
        Me.DGFaltas.AllowUserToOrderColumns = True
        Me.DGFaltas.AllowUserToResizeColumns = False
        Me.DGFaltas.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFaltas.ColumnHeadersHeight = 30
        Me.DGFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDiasFalta, Me.dgtCmbTempos, DataGridViewTextBoxColumn1})
        Me.DGFaltas.Location = New System.Drawing.Point(12, 180)
        Me.DGFaltas.Name = "DGFaltas"
        Me.DGFaltas.ReadOnly = True
        Me.DGFaltas.RowHeadersVisible = False
        Me.DGFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFaltas.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGFaltas.Size = New System.Drawing.Size(193, 161)
        Me.DGFaltas.TabIndex = 0
        Me.DGFaltas.UseInternalPaging = False
        '
        'dgtDiasFalta
        '
        Me.dgtDiasFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasFalta.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDiasFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasFalta.HeaderText = "Dia"
        Me.dgtDiasFalta.Name = "dgtDiasFalta"
        Me.dgtDiasFalta.ReadOnly = True
        Me.dgtDiasFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasFalta.Width = 90
        '
        'dgtCmbTempos
        '
        Me.dgtCmbTempos.AutoComplete = False
        Me.dgtCmbTempos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbTempos.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbTempos.HeaderText = "Tempos"
        Me.dgtCmbTempos.Name = "dgtCmbTempos"
        Me.dgtCmbTempos.ReadOnly = True
        Me.dgtCmbTempos.Width = 80
        '
        'txtDescricaoMotivo
        '
        Me.txtDescricaoMotivo.AllowDrag = False
        Me.txtDescricaoMotivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoMotivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoMotivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoMotivo.Location = New System.Drawing.Point(12, 56)
        Me.txtDescricaoMotivo.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDescricaoMotivo.Multiline = True
        Me.txtDescricaoMotivo.Name = "txtDescricaoMotivo"
        Me.txtDescricaoMotivo.ReadOnly = True
        Me.txtDescricaoMotivo.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricaoMotivo.Size = New System.Drawing.Size(371, 55)
        Me.txtDescricaoMotivo.TabIndex = 0
        '
        'ckbEntregouPlanoAulas
        '
        Me.ckbEntregouPlanoAulas.Enabled = False
        Me.ckbEntregouPlanoAulas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEntregouPlanoAulas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbEntregouPlanoAulas.Location = New System.Drawing.Point(14, 113)
        Me.ckbEntregouPlanoAulas.Name = "ckbEntregouPlanoAulas"
        Me.ckbEntregouPlanoAulas.Size = New System.Drawing.Size(179, 24)
        Me.ckbEntregouPlanoAulas.TabIndex = 0
        Me.ckbEntregouPlanoAulas.Text = "Entregou plano de aulas"
        '
        'cmbTipoFalta
        '
        Me.cmbTipoFalta.BackColor = System.Drawing.Color.White
        Me.cmbTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTipoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFalta.DropDownWidth = 758
        Me.cmbTipoFalta.Enabled = False
        Me.cmbTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoFalta.Location = New System.Drawing.Point(112, 10)
        Me.cmbTipoFalta.MaxDropDownItems = 14
        Me.cmbTipoFalta.Name = "cmbTipoFalta"
        Me.cmbTipoFalta.Size = New System.Drawing.Size(271, 21)
        Me.cmbTipoFalta.TabIndex = 0
        '
        'DGPedidos
        '
        Me.DGPedidos.AllowDrag = False
        Me.DGPedidos.AllowUserToAddRows = False
        Me.DGPedidos.AllowUserToDeleteRows = False
        Me.DGPedidos.AllowUserToOrderColumns = True
        Me.DGPedidos.AllowUserToResizeColumns = False
        Me.DGPedidos.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPedidos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGPedidos.BackgroundColor = System.Drawing.Color.White
        Me.DGPedidos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGPedidos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPedidos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGPedidos.ColumnHeadersHeight = 30
        Me.DGPedidos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTipoFalta, Me.dgtDiaInicio, Me.dgtAutorizada, DataGridViewTextBoxColumn3})
        Me.DGPedidos.Location = New System.Drawing.Point(4, 28)
        Me.DGPedidos.Name = "DGPedidos"
        Me.DGPedidos.ReadOnly = True
        Me.DGPedidos.RowHeadersVisible = False
        Me.DGPedidos.RowHeadersWidth = 50
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPedidos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGPedidos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPedidos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGPedidos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGPedidos.Size = New System.Drawing.Size(340, 533)
        Me.DGPedidos.TabIndex = 0
        Me.DGPedidos.UseInternalPaging = False
        '
        'dgtTipoFalta
        '
        Me.dgtTipoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtTipoFalta.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtTipoFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoFalta.HeaderText = "Tipo de falta"
        Me.dgtTipoFalta.Name = "dgtTipoFalta"
        Me.dgtTipoFalta.ReadOnly = True
        Me.dgtTipoFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipoFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTipoFalta.Width = 210
        '
        'dgtDiaInicio
        '
        Me.dgtDiaInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaInicio.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDiaInicio.HeaderText = "Dia de início"
        Me.dgtDiaInicio.Name = "dgtDiaInicio"
        Me.dgtDiaInicio.ReadOnly = True
        Me.dgtDiaInicio.Width = 90
        '
        'dgtAutorizada
        '
        Me.dgtAutorizada.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAutorizada.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtAutorizada.HeaderText = "A"
        Me.dgtAutorizada.Name = "dgtAutorizada"
        Me.dgtAutorizada.ReadOnly = True
        Me.dgtAutorizada.ToolTipText = "Autorizada"
        Me.dgtAutorizada.Width = 20
        '
        'pnlDetalhe
        '
        Me.pnlDetalhe.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.pnlDetalhe.Controls.Add(Me.btInfoTipoFaltas)
        Me.pnlDetalhe.Controls.Add(Me.btNaoAutoriza)
        Me.pnlDetalhe.Controls.Add(Label9)
        Me.pnlDetalhe.Controls.Add(Me.pnlRegistoFalta)
        Me.pnlDetalhe.Controls.Add(Me.chkAceitarAnexo)
        Me.pnlDetalhe.Controls.Add(Me.DGFaltas)
        Me.pnlDetalhe.Controls.Add(Label8)
        Me.pnlDetalhe.Controls.Add(Label6)
        Me.pnlDetalhe.Controls.Add(Me.cmbTipoFalta)
        Me.pnlDetalhe.Controls.Add(Me.txtAnexo)
        Me.pnlDetalhe.Controls.Add(Me.txtDescricaoMotivo)
        Me.pnlDetalhe.Controls.Add(Label2)
        Me.pnlDetalhe.Controls.Add(Label7)
        Me.pnlDetalhe.Controls.Add(Me.ckbEntregouPlanoAulas)
        Me.pnlDetalhe.Location = New System.Drawing.Point(350, 4)
        Me.pnlDetalhe.Name = "pnlDetalhe"
        Me.pnlDetalhe.Size = New System.Drawing.Size(389, 558)
        Me.pnlDetalhe.TabIndex = 2
        Me.pnlDetalhe.Visible = False
        '
        'btNaoAutoriza
        '
        Me.btNaoAutoriza.BackColor = System.Drawing.Color.White
        Me.btNaoAutoriza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNaoAutoriza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNaoAutoriza.Location = New System.Drawing.Point(6, 355)
        Me.btNaoAutoriza.Name = "btNaoAutoriza"
        Me.btNaoAutoriza.Size = New System.Drawing.Size(223, 25)
        Me.btNaoAutoriza.TabIndex = 0
        Me.btNaoAutoriza.Tag = "N"
        Me.btNaoAutoriza.Text = "Não autorizar o pedido de ausência"
        '
        'pnlRegistoFalta
        '
        Me.pnlRegistoFalta.Controls.Add(Label1)
        Me.pnlRegistoFalta.Controls.Add(Me.chkLetiva)
        Me.pnlRegistoFalta.Controls.Add(Me.CmdGravar)
        Me.pnlRegistoFalta.Controls.Add(Label3)
        Me.pnlRegistoFalta.Controls.Add(Me.txtCodigoFalta)
        Me.pnlRegistoFalta.Controls.Add(Me.PAMedico)
        Me.pnlRegistoFalta.Controls.Add(Me.cmbFaltas)
        Me.pnlRegistoFalta.Location = New System.Drawing.Point(-1, 394)
        Me.pnlRegistoFalta.Name = "pnlRegistoFalta"
        Me.pnlRegistoFalta.Size = New System.Drawing.Size(385, 158)
        Me.pnlRegistoFalta.TabIndex = 3
        '
        'chkLetiva
        '
        Me.chkLetiva.Checked = True
        Me.chkLetiva.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkLetiva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLetiva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkLetiva.Location = New System.Drawing.Point(23, 57)
        Me.chkLetiva.Margin = New Gizmox.WebGUI.Forms.Padding(30, 2, 0, 0)
        Me.chkLetiva.Name = "chkLetiva"
        Me.chkLetiva.Size = New System.Drawing.Size(330, 24)
        Me.chkLetiva.TabIndex = 0
        Me.chkLetiva.Text = "Falta de componente letiva"
        Me.chkLetiva.Visible = False
        '
        'txtCodigoFalta
        '
        Me.txtCodigoFalta.AllowDrag = False
        Me.txtCodigoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoFalta.Location = New System.Drawing.Point(26, 30)
        Me.txtCodigoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtCodigoFalta.Name = "txtCodigoFalta"
        Me.txtCodigoFalta.Size = New System.Drawing.Size(31, 21)
        Me.txtCodigoFalta.TabIndex = 0
        Me.txtCodigoFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'PAMedico
        '
        Me.PAMedico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Sunken
        Me.PAMedico.Controls.Add(Me.GroupBox1)
        Me.PAMedico.Controls.Add(Me.txtCedulaMedica)
        Me.PAMedico.Controls.Add(Label4)
        Me.PAMedico.Controls.Add(Me.txtConvencao)
        Me.PAMedico.Controls.Add(Me.cmbConvencao)
        Me.PAMedico.Controls.Add(Label5)
        Me.PAMedico.Location = New System.Drawing.Point(2, 83)
        Me.PAMedico.Name = "PAMedico"
        Me.PAMedico.Size = New System.Drawing.Size(383, 79)
        Me.PAMedico.TabIndex = 4
        Me.PAMedico.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCS)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCS)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(374, 41)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Centro de Saúde (Código / Designação)"
        '
        'txtConvencao
        '
        Me.txtConvencao.AllowDrag = False
        Me.txtConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtConvencao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.txtConvencao.Location = New System.Drawing.Point(169, 8)
        Me.txtConvencao.MaxLength = 6
        Me.txtConvencao.Name = "txtConvencao"
        Me.txtConvencao.Size = New System.Drawing.Size(75, 21)
        Me.txtConvencao.TabIndex = 0
        Me.txtConvencao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbConvencao
        '
        Me.cmbConvencao.BackColor = System.Drawing.Color.White
        Me.cmbConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbConvencao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConvencao.Location = New System.Drawing.Point(72, 8)
        Me.cmbConvencao.Name = "cmbConvencao"
        Me.cmbConvencao.Size = New System.Drawing.Size(94, 21)
        Me.cmbConvencao.TabIndex = 0
        '
        'cmbFaltas
        '
        Me.cmbFaltas.BackColor = System.Drawing.Color.White
        Me.cmbFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbFaltas.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFaltas.DropDownWidth = 400
        Me.cmbFaltas.ForeColor = System.Drawing.Color.DimGray
        Me.cmbFaltas.Location = New System.Drawing.Point(60, 30)
        Me.cmbFaltas.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.cmbFaltas.MaxDropDownItems = 14
        Me.cmbFaltas.Name = "cmbFaltas"
        Me.cmbFaltas.Size = New System.Drawing.Size(293, 21)
        Me.cmbFaltas.TabIndex = 0
        '
        'chkAceitarAnexo
        '
        Me.chkAceitarAnexo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAceitarAnexo.Checked = True
        Me.chkAceitarAnexo.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkAceitarAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAceitarAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAceitarAnexo.Location = New System.Drawing.Point(213, 177)
        Me.chkAceitarAnexo.Name = "chkAceitarAnexo"
        Me.chkAceitarAnexo.Size = New System.Drawing.Size(168, 37)
        Me.chkAceitarAnexo.TabIndex = 0
        Me.chkAceitarAnexo.Text = "Aceitar este anexo para justificação da falta"
        Me.chkAceitarAnexo.Visible = False
        '
        'chkApenasPorTratar
        '
        Me.chkApenasPorTratar.Checked = True
        Me.chkApenasPorTratar.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkApenasPorTratar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApenasPorTratar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkApenasPorTratar.Location = New System.Drawing.Point(6, 2)
        Me.chkApenasPorTratar.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkApenasPorTratar.Name = "chkApenasPorTratar"
        Me.chkApenasPorTratar.Size = New System.Drawing.Size(154, 24)
        Me.chkApenasPorTratar.TabIndex = 1
        Me.chkApenasPorTratar.Text = "Apenas pedidos por tratar"
        '
        'btInfoTipoFaltas
        '
        Me.btInfoTipoFaltas.BackColor = System.Drawing.Color.White
        Me.btInfoTipoFaltas.CustomTemplate = "pnlInfo"
        Me.btInfoTipoFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btInfoTipoFaltas.ForeColor = System.Drawing.Color.Blue
        Me.btInfoTipoFaltas.Location = New System.Drawing.Point(94, 11)
        Me.btInfoTipoFaltas.Name = "btInfoTipoFaltas"
        Me.btInfoTipoFaltas.Size = New System.Drawing.Size(16, 16)
        Me.btInfoTipoFaltas.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btInfoTipoFaltas, "Tipos de faltas")
        '
        'JValidarPedidoAusencia
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkApenasPorTratar)
        Me.Controls.Add(Me.pnlDetalhe)
        Me.Controls.Add(Me.DGPedidos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(743, 565)
        Me.Text = "PEDIDO DE AUSÊNCIAS"
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetalhe.ResumeLayout(False)
        Me.pnlRegistoFalta.ResumeLayout(False)
        Me.PAMedico.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDiasFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCmbTempos As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtDescricaoMotivo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbEntregouPlanoAulas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbTipoFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtAnexo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGPedidos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTipoFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaInicio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlDetalhe As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbFaltas As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtCodigoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PAMedico As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtDescricaoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCedulaMedica As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtConvencao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbConvencao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents chkLetiva As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAceitarAnexo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dgtAutorizada As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btNaoAutoriza As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlRegistoFalta As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkApenasPorTratar As Gizmox.WebGUI.Forms.CheckBox
    Private WithEvents btInfoTipoFaltas As Gizmox.WebGUI.Forms.Panel
End Class
