<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JVencBaseTipoFalta_FJ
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
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Me.btFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.lbTempos = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtValor = New Pessoal.TextBoxComVirgula()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTempos = New Pessoal.TextBoxComVirgula()
        Me.GB = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtTemposParcial = New Pessoal.TextBoxComVirgula()
        Me.lbTemposParcial = New Gizmox.WebGUI.Forms.Label()
        Me.txtValorParcial = New Pessoal.TextBoxComVirgula()
        Me.txtDiasParcial = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorAlteracoesParcial = New Pessoal.TextBoxComVirgula()
        Me.txtValorAlteracoes = New Pessoal.TextBoxComVirgula()
        Me.txtValorAlteracoesAssistFamiliar = New Pessoal.TextBoxComVirgula()
        Me.txtValorAssistFamiliar = New Pessoal.TextBoxComVirgula()
        Me.txtDiasAssistFamiliar = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtValorAlteracoesAssistFamiliar_DL14D = New Pessoal.TextBoxComVirgula()
        Me.txtValorAssistFamiliar_DL14D = New Pessoal.TextBoxComVirgula()
        Me.txtDiasAssistFamiliar_DL14D = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtValorAlteracoesParentParcial = New Pessoal.TextBoxComVirgula()
        Me.txtValorParentalidadeParcial = New Pessoal.TextBoxComVirgula()
        Me.txtDiasParentalidadeParcia = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Me.GB.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(219, 22)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(111, 23)
        Label6.TabIndex = 0
        Label6.Text = "Valor Vencimento"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(23, 53)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(107, 23)
        Label13.TabIndex = 0
        Label13.Text = "Mês Início Cálculo"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(10, 22)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(39, 23)
        Label1.TabIndex = 0
        Label1.Text = "Dias"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(414, 22)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(111, 23)
        Label2.TabIndex = 0
        Label2.Text = "Valor Alterações"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(414, 28)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(111, 23)
        Label3.TabIndex = 0
        Label3.Text = "Valor Alterações"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(10, 28)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(39, 23)
        Label4.TabIndex = 0
        Label4.Text = "Dias"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(219, 28)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(111, 23)
        Label7.TabIndex = 0
        Label7.Text = "Valor Vencimento"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(10, 22)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(39, 23)
        Label5.TabIndex = 0
        Label5.Text = "Dias"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(414, 22)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(111, 23)
        Label8.TabIndex = 0
        Label8.Text = "Valor Alterações"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(219, 22)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(111, 23)
        Label10.TabIndex = 0
        Label10.Text = "Valor Vencimento"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(414, 28)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(111, 23)
        Label9.TabIndex = 0
        Label9.Text = "Valor Alterações"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(10, 28)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(39, 23)
        Label11.TabIndex = 0
        Label11.Text = "Dias"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(219, 28)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(111, 23)
        Label12.TabIndex = 0
        Label12.Text = "Valor Vencimento"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btFaltas
        '
        Me.btFaltas.BackColor = System.Drawing.Color.White
        Me.btFaltas.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btFaltas.Location = New System.Drawing.Point(13, 367)
        Me.btFaltas.Name = "btFaltas"
        Me.btFaltas.Size = New System.Drawing.Size(23, 25)
        Me.btFaltas.TabIndex = 0
        Me.btFaltas.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btFaltas, "Lista de faltas descontadas")
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(603, 367)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'lbTempos
        '
        Me.lbTempos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTempos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTempos.Location = New System.Drawing.Point(104, 22)
        Me.lbTempos.Name = "lbTempos"
        Me.lbTempos.Size = New System.Drawing.Size(53, 23)
        Me.lbTempos.TabIndex = 0
        Me.lbTempos.Text = "Tempos"
        Me.lbTempos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValor
        '
        Me.txtValor.AllowDrag = False
        Me.txtValor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValor.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor.Location = New System.Drawing.Point(336, 22)
        Me.txtValor.MaxLength = 8
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(65, 20)
        Me.txtValor.TabIndex = 6
        Me.txtValor.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 192
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtDias
        '
        Me.txtDias.AllowDrag = False
        Me.txtDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtDias.Location = New System.Drawing.Point(49, 22)
        Me.txtDias.MaxLength = 3
        Me.txtDias.Name = "txtDias"
        Me.txtDias.Size = New System.Drawing.Size(33, 20)
        Me.txtDias.TabIndex = 6
        Me.txtDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTempos
        '
        Me.txtTempos.AllowDrag = False
        Me.txtTempos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTempos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtTempos.ForeColor = System.Drawing.Color.DimGray
        Me.txtTempos.Location = New System.Drawing.Point(163, 22)
        Me.txtTempos.MaxLength = 3
        Me.txtTempos.Name = "txtTempos"
        Me.txtTempos.Size = New System.Drawing.Size(33, 20)
        Me.txtTempos.TabIndex = 6
        Me.txtTempos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GB
        '
        Me.GB.Controls.Add(Me.txtTemposParcial)
        Me.GB.Controls.Add(Label10)
        Me.GB.Controls.Add(Me.lbTemposParcial)
        Me.GB.Controls.Add(Me.txtValorParcial)
        Me.GB.Controls.Add(Me.txtDiasParcial)
        Me.GB.Controls.Add(Label8)
        Me.GB.Controls.Add(Label5)
        Me.GB.Controls.Add(Me.txtValorAlteracoesParcial)
        Me.GB.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GB.Location = New System.Drawing.Point(13, 6)
        Me.GB.Name = "GB"
        Me.GB.Size = New System.Drawing.Size(613, 66)
        Me.GB.TabIndex = 7
        Me.GB.TabStop = False
        Me.GB.Text = "GB"
        '
        'txtTemposParcial
        '
        Me.txtTemposParcial.AllowDrag = False
        Me.txtTemposParcial.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTemposParcial.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtTemposParcial.ForeColor = System.Drawing.Color.DimGray
        Me.txtTemposParcial.Location = New System.Drawing.Point(163, 22)
        Me.txtTemposParcial.MaxLength = 3
        Me.txtTemposParcial.Name = "txtTemposParcial"
        Me.txtTemposParcial.Size = New System.Drawing.Size(33, 20)
        Me.txtTemposParcial.TabIndex = 6
        Me.txtTemposParcial.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lbTemposParcial
        '
        Me.lbTemposParcial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTemposParcial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTemposParcial.Location = New System.Drawing.Point(104, 22)
        Me.lbTemposParcial.Name = "lbTemposParcial"
        Me.lbTemposParcial.Size = New System.Drawing.Size(53, 23)
        Me.lbTemposParcial.TabIndex = 0
        Me.lbTemposParcial.Text = "Tempos"
        Me.lbTemposParcial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValorParcial
        '
        Me.txtValorParcial.AllowDrag = False
        Me.txtValorParcial.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorParcial.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorParcial.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorParcial.Location = New System.Drawing.Point(336, 22)
        Me.txtValorParcial.MaxLength = 8
        Me.txtValorParcial.Name = "txtValorParcial"
        Me.txtValorParcial.Size = New System.Drawing.Size(65, 20)
        Me.txtValorParcial.TabIndex = 6
        Me.txtValorParcial.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDiasParcial
        '
        Me.txtDiasParcial.AllowDrag = False
        Me.txtDiasParcial.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiasParcial.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtDiasParcial.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasParcial.Location = New System.Drawing.Point(49, 22)
        Me.txtDiasParcial.MaxLength = 3
        Me.txtDiasParcial.Name = "txtDiasParcial"
        Me.txtDiasParcial.Size = New System.Drawing.Size(33, 20)
        Me.txtDiasParcial.TabIndex = 6
        Me.txtDiasParcial.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorAlteracoesParcial
        '
        Me.txtValorAlteracoesParcial.AllowDrag = False
        Me.txtValorAlteracoesParcial.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAlteracoesParcial.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorAlteracoesParcial.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAlteracoesParcial.Location = New System.Drawing.Point(531, 22)
        Me.txtValorAlteracoesParcial.MaxLength = 8
        Me.txtValorAlteracoesParcial.Name = "txtValorAlteracoesParcial"
        Me.txtValorAlteracoesParcial.Size = New System.Drawing.Size(65, 20)
        Me.txtValorAlteracoesParcial.TabIndex = 6
        Me.txtValorAlteracoesParcial.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorAlteracoes
        '
        Me.txtValorAlteracoes.AllowDrag = False
        Me.txtValorAlteracoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAlteracoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorAlteracoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAlteracoes.Location = New System.Drawing.Point(531, 22)
        Me.txtValorAlteracoes.MaxLength = 8
        Me.txtValorAlteracoes.Name = "txtValorAlteracoes"
        Me.txtValorAlteracoes.Size = New System.Drawing.Size(65, 20)
        Me.txtValorAlteracoes.TabIndex = 6
        Me.txtValorAlteracoes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorAlteracoesAssistFamiliar
        '
        Me.txtValorAlteracoesAssistFamiliar.AllowDrag = False
        Me.txtValorAlteracoesAssistFamiliar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAlteracoesAssistFamiliar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorAlteracoesAssistFamiliar.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAlteracoesAssistFamiliar.Location = New System.Drawing.Point(531, 28)
        Me.txtValorAlteracoesAssistFamiliar.MaxLength = 8
        Me.txtValorAlteracoesAssistFamiliar.Name = "txtValorAlteracoesAssistFamiliar"
        Me.txtValorAlteracoesAssistFamiliar.Size = New System.Drawing.Size(65, 20)
        Me.txtValorAlteracoesAssistFamiliar.TabIndex = 6
        Me.txtValorAlteracoesAssistFamiliar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorAssistFamiliar
        '
        Me.txtValorAssistFamiliar.AllowDrag = False
        Me.txtValorAssistFamiliar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAssistFamiliar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorAssistFamiliar.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAssistFamiliar.Location = New System.Drawing.Point(336, 28)
        Me.txtValorAssistFamiliar.MaxLength = 8
        Me.txtValorAssistFamiliar.Name = "txtValorAssistFamiliar"
        Me.txtValorAssistFamiliar.Size = New System.Drawing.Size(65, 20)
        Me.txtValorAssistFamiliar.TabIndex = 6
        Me.txtValorAssistFamiliar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDiasAssistFamiliar
        '
        Me.txtDiasAssistFamiliar.AllowDrag = False
        Me.txtDiasAssistFamiliar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiasAssistFamiliar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtDiasAssistFamiliar.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasAssistFamiliar.Location = New System.Drawing.Point(49, 28)
        Me.txtDiasAssistFamiliar.MaxLength = 3
        Me.txtDiasAssistFamiliar.Name = "txtDiasAssistFamiliar"
        Me.txtDiasAssistFamiliar.Size = New System.Drawing.Size(33, 20)
        Me.txtDiasAssistFamiliar.TabIndex = 6
        Me.txtDiasAssistFamiliar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtValorAlteracoesAssistFamiliar)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(Label4)
        Me.GroupBox1.Controls.Add(Label7)
        Me.GroupBox1.Controls.Add(Me.txtValorAssistFamiliar)
        Me.GroupBox1.Controls.Add(Me.txtDiasAssistFamiliar)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(13, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(613, 66)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Assistência Familiar < 12 anos (DL 10A/2020 - Encerramento Escolas) "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtValorAlteracoes)
        Me.GroupBox2.Controls.Add(Label1)
        Me.GroupBox2.Controls.Add(Label2)
        Me.GroupBox2.Controls.Add(Me.txtDias)
        Me.GroupBox2.Controls.Add(Me.txtValor)
        Me.GroupBox2.Controls.Add(Me.lbTempos)
        Me.GroupBox2.Controls.Add(Label6)
        Me.GroupBox2.Controls.Add(Me.txtTempos)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(13, 303)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(613, 56)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Valor final "
        '
        'txtValorAlteracoesAssistFamiliar_DL14D
        '
        Me.txtValorAlteracoesAssistFamiliar_DL14D.AllowDrag = False
        Me.txtValorAlteracoesAssistFamiliar_DL14D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAlteracoesAssistFamiliar_DL14D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorAlteracoesAssistFamiliar_DL14D.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAlteracoesAssistFamiliar_DL14D.Location = New System.Drawing.Point(531, 28)
        Me.txtValorAlteracoesAssistFamiliar_DL14D.MaxLength = 8
        Me.txtValorAlteracoesAssistFamiliar_DL14D.Name = "txtValorAlteracoesAssistFamiliar_DL14D"
        Me.txtValorAlteracoesAssistFamiliar_DL14D.Size = New System.Drawing.Size(65, 20)
        Me.txtValorAlteracoesAssistFamiliar_DL14D.TabIndex = 6
        Me.txtValorAlteracoesAssistFamiliar_DL14D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorAssistFamiliar_DL14D
        '
        Me.txtValorAssistFamiliar_DL14D.AllowDrag = False
        Me.txtValorAssistFamiliar_DL14D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAssistFamiliar_DL14D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorAssistFamiliar_DL14D.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAssistFamiliar_DL14D.Location = New System.Drawing.Point(336, 28)
        Me.txtValorAssistFamiliar_DL14D.MaxLength = 8
        Me.txtValorAssistFamiliar_DL14D.Name = "txtValorAssistFamiliar_DL14D"
        Me.txtValorAssistFamiliar_DL14D.Size = New System.Drawing.Size(65, 20)
        Me.txtValorAssistFamiliar_DL14D.TabIndex = 6
        Me.txtValorAssistFamiliar_DL14D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDiasAssistFamiliar_DL14D
        '
        Me.txtDiasAssistFamiliar_DL14D.AllowDrag = False
        Me.txtDiasAssistFamiliar_DL14D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiasAssistFamiliar_DL14D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtDiasAssistFamiliar_DL14D.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasAssistFamiliar_DL14D.Location = New System.Drawing.Point(49, 28)
        Me.txtDiasAssistFamiliar_DL14D.MaxLength = 3
        Me.txtDiasAssistFamiliar_DL14D.Name = "txtDiasAssistFamiliar_DL14D"
        Me.txtDiasAssistFamiliar_DL14D.Size = New System.Drawing.Size(33, 20)
        Me.txtDiasAssistFamiliar_DL14D.TabIndex = 6
        Me.txtDiasAssistFamiliar_DL14D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtValorAlteracoesAssistFamiliar_DL14D)
        Me.GroupBox3.Controls.Add(Label9)
        Me.GroupBox3.Controls.Add(Label11)
        Me.GroupBox3.Controls.Add(Label12)
        Me.GroupBox3.Controls.Add(Me.txtValorAssistFamiliar_DL14D)
        Me.GroupBox3.Controls.Add(Me.txtDiasAssistFamiliar_DL14D)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Location = New System.Drawing.Point(13, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(613, 66)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Assistência Familiar < 12 anos (DL 14D/2021 - Encerramento Escolas 100%) "
        '
        'txtValorAlteracoesParentParcial
        '
        Me.txtValorAlteracoesParentParcial.AllowDrag = False
        Me.txtValorAlteracoesParentParcial.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAlteracoesParentParcial.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorAlteracoesParentParcial.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAlteracoesParentParcial.Location = New System.Drawing.Point(531, 28)
        Me.txtValorAlteracoesParentParcial.MaxLength = 8
        Me.txtValorAlteracoesParentParcial.Name = "txtValorAlteracoesParentParcial"
        Me.txtValorAlteracoesParentParcial.Size = New System.Drawing.Size(65, 20)
        Me.txtValorAlteracoesParentParcial.TabIndex = 6
        Me.txtValorAlteracoesParentParcial.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(414, 28)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(111, 23)
        Label14.TabIndex = 0
        Label14.Text = "Valor Alterações"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(10, 28)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(39, 23)
        Label15.TabIndex = 0
        Label15.Text = "Dias"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(219, 28)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(111, 23)
        Label16.TabIndex = 0
        Label16.Text = "Valor Vencimento"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValorParentalidadeParcial
        '
        Me.txtValorParentalidadeParcial.AllowDrag = False
        Me.txtValorParentalidadeParcial.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorParentalidadeParcial.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtValorParentalidadeParcial.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorParentalidadeParcial.Location = New System.Drawing.Point(336, 28)
        Me.txtValorParentalidadeParcial.MaxLength = 8
        Me.txtValorParentalidadeParcial.Name = "txtValorParentalidadeParcial"
        Me.txtValorParentalidadeParcial.Size = New System.Drawing.Size(65, 20)
        Me.txtValorParentalidadeParcial.TabIndex = 6
        Me.txtValorParentalidadeParcial.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDiasParentalidadeParcia
        '
        Me.txtDiasParentalidadeParcia.AllowDrag = False
        Me.txtDiasParentalidadeParcia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiasParentalidadeParcia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.txtDiasParentalidadeParcia.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasParentalidadeParcia.Location = New System.Drawing.Point(49, 28)
        Me.txtDiasParentalidadeParcia.MaxLength = 3
        Me.txtDiasParentalidadeParcia.Name = "txtDiasParentalidadeParcia"
        Me.txtDiasParentalidadeParcia.Size = New System.Drawing.Size(33, 20)
        Me.txtDiasParentalidadeParcia.TabIndex = 6
        Me.txtDiasParentalidadeParcia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtValorAlteracoesParentParcial)
        Me.GroupBox4.Controls.Add(Label14)
        Me.GroupBox4.Controls.Add(Label15)
        Me.GroupBox4.Controls.Add(Label16)
        Me.GroupBox4.Controls.Add(Me.txtValorParentalidadeParcial)
        Me.GroupBox4.Controls.Add(Me.txtDiasParentalidadeParcia)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Location = New System.Drawing.Point(14, 227)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(613, 66)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Licença Parental Complementar (alargada) a tempo parcial  "
        '
        'JVencBaseTipoFalta_FJ
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.btFaltas)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(640, 398)
        Me.Text = "FALTAS A DESCONTAR"
        Me.GB.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtValor As Pessoal.TextBoxComVirgula
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTempos As Pessoal.TextBoxComVirgula
    Friend WithEvents GB As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lbTempos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValorAlteracoes As Pessoal.TextBoxComVirgula
    Friend WithEvents btFaltas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtValorAlteracoesAssistFamiliar As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorAssistFamiliar As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDiasAssistFamiliar As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtTemposParcial As Pessoal.TextBoxComVirgula
    Friend WithEvents lbTemposParcial As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValorParcial As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDiasParcial As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorAlteracoesParcial As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorAlteracoesAssistFamiliar_DL14D As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorAssistFamiliar_DL14D As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDiasAssistFamiliar_DL14D As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtValorAlteracoesParentParcial As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorParentalidadeParcial As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDiasParentalidadeParcia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox

End Class
