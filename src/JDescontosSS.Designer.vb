<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDescontosSS
    Inherits InovarMais.Core.Web.FormBase

    'Formulário overrides dispose para limpar a lista de componentes.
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
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.cmdActualizar = New Gizmox.WebGUI.Forms.Button()
        Me.btNovo = New Gizmox.WebGUI.Forms.Button()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtTaxa = New Pessoal.TextBoxComVirgula()
        Me.txtDias = New Pessoal.TextBoxComVirgula()
        Me.txtRemuneracao = New Pessoal.TextBoxComVirgula()
        Me.txtAnoReferencia = New Gizmox.WebGUI.Forms.TextBox()
        Me.PADados = New Gizmox.WebGUI.Forms.Panel()
        Me.txtDesconto = New Pessoal.TextBoxComVirgula()
        Me.cmbSinal = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNatureza = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtMesReferencia = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGSS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTaxaSS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNISS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMesReferencia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNatureza = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSinal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDias = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemuneracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtApagar = New Gizmox.WebGUI.Forms.DataGridViewButtonColumn()
        Me.txtTotalDescontos = New Gizmox.WebGUI.Forms.TextBox()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.PADados.SuspendLayout()
        CType(Me.DGSS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(16, 79)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(46, 18)
        Label2.TabIndex = 0
        Label2.Text = "Sinal"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(128, 79)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(34, 18)
        Label3.TabIndex = 0
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(216, 79)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(92, 18)
        Label5.TabIndex = 0
        Label5.Text = "Remuneração"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(380, 8)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(59, 18)
        Label6.TabIndex = 0
        Label6.Text = "Mês Ref."
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(16, 44)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(62, 18)
        Label7.TabIndex = 0
        Label7.Text = "Natureza"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(387, 80)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(65, 18)
        Label1.TabIndex = 0
        Label1.Text = "Desconto"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(124, 7)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(27, 18)
        Label8.TabIndex = 0
        Label8.Text = "%"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(558, 307)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'cmdActualizar
        '
        Me.cmdActualizar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdActualizar.BackColor = System.Drawing.Color.White
        Me.cmdActualizar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActualizar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.cmdActualizar.Location = New System.Drawing.Point(531, 78)
        Me.cmdActualizar.Name = "cmdActualizar"
        Me.cmdActualizar.Size = New System.Drawing.Size(23, 25)
        Me.cmdActualizar.TabIndex = 0
        Me.cmdActualizar.Text = "A"
        Me.ToolTip1.SetToolTip(Me.cmdActualizar, "Actualizar dados")
        '
        'btNovo
        '
        Me.btNovo.BackColor = System.Drawing.Color.White
        Me.btNovo.CustomTemplate = "BtAdicionar_Style"
        Me.btNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovo.Location = New System.Drawing.Point(545, 7)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(23, 25)
        Me.btNovo.TabIndex = 0
        Me.btNovo.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNovo, "NovoRegisto")
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(16, 4)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(44, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Taxa"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxa
        '
        Me.txtTaxa.AllowDrag = False
        Me.txtTaxa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTaxa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTaxa.Enabled = False
        Me.txtTaxa.ForeColor = System.Drawing.Color.DimGray
        Me.txtTaxa.Location = New System.Drawing.Point(82, 7)
        Me.txtTaxa.MaxLength = 5
        Me.txtTaxa.Name = "txtTaxa"
        Me.txtTaxa.ReadOnly = True
        Me.txtTaxa.Size = New System.Drawing.Size(38, 20)
        Me.txtTaxa.TabIndex = 0
        Me.txtTaxa.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDias
        '
        Me.txtDias.AllowDrag = False
        Me.txtDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtDias.Location = New System.Drawing.Point(168, 80)
        Me.txtDias.MaxLength = 4
        Me.txtDias.Name = "txtDias"
        Me.txtDias.Size = New System.Drawing.Size(42, 20)
        Me.txtDias.TabIndex = 0
        Me.txtDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtRemuneracao
        '
        Me.txtRemuneracao.AllowDrag = False
        Me.txtRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao.Location = New System.Drawing.Point(309, 80)
        Me.txtRemuneracao.MaxLength = 8
        Me.txtRemuneracao.Name = "txtRemuneracao"
        Me.txtRemuneracao.Size = New System.Drawing.Size(64, 20)
        Me.txtRemuneracao.TabIndex = 0
        Me.txtRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtAnoReferencia
        '
        Me.txtAnoReferencia.AllowDrag = False
        Me.txtAnoReferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAnoReferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnoReferencia.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnoReferencia.Location = New System.Drawing.Point(442, 8)
        Me.txtAnoReferencia.MaxLength = 4
        Me.txtAnoReferencia.Name = "txtAnoReferencia"
        Me.txtAnoReferencia.Size = New System.Drawing.Size(45, 20)
        Me.txtAnoReferencia.TabIndex = 0
        Me.txtAnoReferencia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'PADados
        '
        Me.PADados.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.PADados.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.PADados.Controls.Add(Label8)
        Me.PADados.Controls.Add(Label1)
        Me.PADados.Controls.Add(Me.txtDesconto)
        Me.PADados.Controls.Add(Me.cmdActualizar)
        Me.PADados.Controls.Add(Me.cmbSinal)
        Me.PADados.Controls.Add(Me.cmbNatureza)
        Me.PADados.Controls.Add(Me.txtMesReferencia)
        Me.PADados.Controls.Add(Me.txtTaxa)
        Me.PADados.Controls.Add(Me.lblAno)
        Me.PADados.Controls.Add(Label7)
        Me.PADados.Controls.Add(Label6)
        Me.PADados.Controls.Add(Label2)
        Me.PADados.Controls.Add(Me.txtAnoReferencia)
        Me.PADados.Controls.Add(Me.txtRemuneracao)
        Me.PADados.Controls.Add(Label5)
        Me.PADados.Controls.Add(Label3)
        Me.PADados.Controls.Add(Me.txtDias)
        Me.PADados.Location = New System.Drawing.Point(13, 194)
        Me.PADados.Name = "PADados"
        Me.PADados.Size = New System.Drawing.Size(568, 109)
        Me.PADados.TabIndex = 4
        Me.PADados.Visible = False
        '
        'txtDesconto
        '
        Me.txtDesconto.AllowDrag = False
        Me.txtDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesconto.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesconto.Location = New System.Drawing.Point(452, 80)
        Me.txtDesconto.MaxLength = 8
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(64, 20)
        Me.txtDesconto.TabIndex = 0
        Me.txtDesconto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'cmbSinal
        '
        Me.cmbSinal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.cmbSinal.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbSinal.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSinal.Location = New System.Drawing.Point(81, 80)
        Me.cmbSinal.Name = "cmbSinal"
        Me.cmbSinal.Size = New System.Drawing.Size(39, 21)
        Me.cmbSinal.TabIndex = 1
        '
        'cmbNatureza
        '
        Me.cmbNatureza.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.cmbNatureza.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbNatureza.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatureza.Location = New System.Drawing.Point(82, 43)
        Me.cmbNatureza.Name = "cmbNatureza"
        Me.cmbNatureza.Size = New System.Drawing.Size(434, 21)
        Me.cmbNatureza.TabIndex = 1
        '
        'txtMesReferencia
        '
        Me.txtMesReferencia.AllowDrag = False
        Me.txtMesReferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMesReferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMesReferencia.ForeColor = System.Drawing.Color.DimGray
        Me.txtMesReferencia.Location = New System.Drawing.Point(493, 8)
        Me.txtMesReferencia.MaxLength = 2
        Me.txtMesReferencia.Name = "txtMesReferencia"
        Me.txtMesReferencia.Size = New System.Drawing.Size(23, 20)
        Me.txtMesReferencia.TabIndex = 0
        Me.txtMesReferencia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'DGSS
        '
        Me.DGSS.AllowDrag = False
        Me.DGSS.AllowUserToAddRows = False
        Me.DGSS.AllowUserToResizeColumns = False
        Me.DGSS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGSS.BackgroundColor = System.Drawing.Color.White
        Me.DGSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGSS.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGSS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGSS.ColumnHeadersHeight = 26
        Me.DGSS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTaxaSS, Me.dgtNISS, Me.dgtMesReferencia, Me.dgtNatureza, Me.dgtSinal, Me.dgtDias, Me.dgtRemuneracao, Me.dgtDesconto, Me.dgtApagar})
        Me.DGSS.Location = New System.Drawing.Point(12, 6)
        Me.DGSS.Name = "DGSS"
        Me.DGSS.ReadOnly = True
        Me.DGSS.RowHeadersVisible = False
        Me.DGSS.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGSS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGSS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSS.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGSS.Size = New System.Drawing.Size(569, 158)
        Me.DGSS.TabIndex = 0
        Me.DGSS.UseInternalPaging = False
        '
        'dgtTaxaSS
        '
        Me.dgtTaxaSS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtTaxaSS.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtTaxaSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTaxaSS.HeaderText = "Taxa"
        Me.dgtTaxaSS.Name = "dgtTaxaSS"
        Me.dgtTaxaSS.ReadOnly = True
        Me.dgtTaxaSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTaxaSS.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTaxaSS.Width = 60
        '
        'dgtNISS
        '
        Me.dgtNISS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNISS.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNISS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNISS.HeaderText = "NISS"
        Me.dgtNISS.Name = "dgtNISS"
        Me.dgtNISS.ReadOnly = True
        Me.dgtNISS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNISS.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtNISS.Width = 80
        '
        'dgtMesReferencia
        '
        Me.dgtMesReferencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMesReferencia.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtMesReferencia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMesReferencia.HeaderText = "Mes Ref."
        Me.dgtMesReferencia.Name = "dgtMesReferencia"
        Me.dgtMesReferencia.ReadOnly = True
        Me.dgtMesReferencia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMesReferencia.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtMesReferencia.Width = 60
        '
        'dgtNatureza
        '
        Me.dgtNatureza.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNatureza.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNatureza.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNatureza.HeaderText = "Natureza"
        Me.dgtNatureza.Name = "dgtNatureza"
        Me.dgtNatureza.ReadOnly = True
        Me.dgtNatureza.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNatureza.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtNatureza.Width = 65
        '
        'dgtSinal
        '
        Me.dgtSinal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSinal.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtSinal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSinal.HeaderText = "Sinal"
        Me.dgtSinal.Name = "dgtSinal"
        Me.dgtSinal.ReadOnly = True
        Me.dgtSinal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSinal.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtSinal.Width = 45
        '
        'dgtDias
        '
        Me.dgtDias.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDias.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDias.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDias.HeaderText = "Dias"
        Me.dgtDias.Name = "dgtDias"
        Me.dgtDias.ReadOnly = True
        Me.dgtDias.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDias.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDias.Width = 45
        '
        'dgtRemuneracao
        '
        Me.dgtRemuneracao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRemuneracao.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtRemuneracao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRemuneracao.HeaderText = "Remuneração"
        Me.dgtRemuneracao.Name = "dgtRemuneracao"
        Me.dgtRemuneracao.ReadOnly = True
        Me.dgtRemuneracao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRemuneracao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtRemuneracao.Width = 95
        '
        'dgtDesconto
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDesconto.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDesconto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesconto.HeaderText = "Desconto"
        Me.dgtDesconto.Name = "dgtDesconto"
        Me.dgtDesconto.ReadOnly = True
        Me.dgtDesconto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesconto.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDesconto.Width = 80
        '
        'dgtApagar
        '
        Me.dgtApagar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtApagar.HeaderText = " "
        Me.dgtApagar.Name = "dgtApagar"
        Me.dgtApagar.ReadOnly = True
        Me.dgtApagar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtApagar.ToolTipText = "Apagar Registo"
        Me.dgtApagar.Width = 25
        '
        'txtTotalDescontos
        '
        Me.txtTotalDescontos.AllowDrag = False
        Me.txtTotalDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDescontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDescontos.Enabled = False
        Me.txtTotalDescontos.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDescontos.Location = New System.Drawing.Point(466, 163)
        Me.txtTotalDescontos.MaxLength = 8
        Me.txtTotalDescontos.Name = "txtTotalDescontos"
        Me.txtTotalDescontos.ReadOnly = True
        Me.txtTotalDescontos.Size = New System.Drawing.Size(74, 20)
        Me.txtTotalDescontos.TabIndex = 0
        Me.txtTotalDescontos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JDescontosSS
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.btNovo)
        Me.Controls.Add(Me.txtTotalDescontos)
        Me.Controls.Add(Me.DGSS)
        Me.Controls.Add(Me.PADados)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(595, 341)
        Me.Text = "DESCONTOS PARA A SEGURANÇA SOCIAL"
        Me.PADados.ResumeLayout(False)
        CType(Me.DGSS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTaxa As TextBoxComVirgula
    Friend WithEvents txtDias As TextBoxComVirgula
    Friend WithEvents txtRemuneracao As TextBoxComVirgula
    Friend WithEvents txtAnoReferencia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PADados As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGSS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTaxaSS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNISS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMesReferencia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNatureza As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSinal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemuneracao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtApagar As Gizmox.WebGUI.Forms.DataGridViewButtonColumn
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmdActualizar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbSinal As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNatureza As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtMesReferencia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtDesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDesconto As TextBoxComVirgula
    Friend WithEvents txtTotalDescontos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btNovo As Gizmox.WebGUI.Forms.Button
End Class
