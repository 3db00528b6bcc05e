<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JProgCarreiraND
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Visual Web Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Visual Web Designer
    'It can be modified using the Visual Web Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lblNovoIndice = New Gizmox.WebGUI.Forms.Label()
        Me.lblIndiceAtual = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.lbTempos = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtIndice = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtIndiceAtual = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDataEscalao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtValorJan2018 = New TextBoxComVirgula()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtValorSet2018 = New TextBoxComVirgula()
        Me.txtValorMai19 = New TextBoxComVirgula()
        Me.txtVencBaseAtual = New TextBoxComVirgula()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDataEscalaoAtual = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.txtValorDez19 = New TextBoxComVirgula()
        Me.chkAtivoVencimento = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkECD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkRITS = New Gizmox.WebGUI.Forms.CheckBox()
        Me.pnlProgressao = New Gizmox.WebGUI.Forms.Panel()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.pnlProgressao.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(387, 7)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(57, 29)
        Label6.TabIndex = 0
        Label6.Text = "Jan. 18 (25%)"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lblNovoIndice
        '
        Me.lblNovoIndice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNovoIndice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNovoIndice.Location = New System.Drawing.Point(239, 13)
        Me.lblNovoIndice.Name = "lblNovoIndice"
        Me.lblNovoIndice.Size = New System.Drawing.Size(50, 23)
        Me.lblNovoIndice.TabIndex = 0
        Me.lblNovoIndice.Text = "Indice"
        Me.lblNovoIndice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(457, 7)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(57, 29)
        Label2.TabIndex = 0
        Label2.Text = "Set. 18 (50%)"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(526, 7)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(57, 29)
        Label3.TabIndex = 0
        Label3.Text = "Mai. 19 (75%)"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIndiceAtual
        '
        Me.lblIndiceAtual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblIndiceAtual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblIndiceAtual.Location = New System.Drawing.Point(4, 13)
        Me.lblIndiceAtual.Name = "lblIndiceAtual"
        Me.lblIndiceAtual.Size = New System.Drawing.Size(50, 23)
        Me.lblIndiceAtual.TabIndex = 0
        Me.lblIndiceAtual.Text = "Indice"
        Me.lblIndiceAtual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(595, 7)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(57, 29)
        Label8.TabIndex = 0
        Label8.Text = "Dez. 19 (100%)"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(634, 153)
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
        Me.lbTempos.Location = New System.Drawing.Point(298, 13)
        Me.lbTempos.Name = "lbTempos"
        Me.lbTempos.Size = New System.Drawing.Size(67, 23)
        Me.lbTempos.TabIndex = 0
        Me.lbTempos.Text = "Data Esc."
        Me.lbTempos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIndice
        '
        Me.txtIndice.AllowDrag = False
        Me.txtIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndice.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndice.Location = New System.Drawing.Point(242, 39)
        Me.txtIndice.MaxLength = 3
        Me.txtIndice.Name = "txtIndice"
        Me.txtIndice.Size = New System.Drawing.Size(47, 20)
        Me.txtIndice.TabIndex = 6
        Me.txtIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIndice, "Faça ""Enter"" para calcular os valores")
        '
        'txtIndiceAtual
        '
        Me.txtIndiceAtual.AllowDrag = False
        Me.txtIndiceAtual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndiceAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndiceAtual.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndiceAtual.Location = New System.Drawing.Point(7, 39)
        Me.txtIndiceAtual.MaxLength = 3
        Me.txtIndiceAtual.Name = "txtIndiceAtual"
        Me.txtIndiceAtual.Size = New System.Drawing.Size(47, 20)
        Me.txtIndiceAtual.TabIndex = 6
        Me.txtIndiceAtual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIndiceAtual, "Faça ""Enter"" para calcular os valores")
        '
        'txtDataEscalao
        '
        Me.txtDataEscalao.AllowDrag = False
        Me.txtDataEscalao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataEscalao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataEscalao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataEscalao.CustomStyle = "Masked"
        Me.txtDataEscalao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataEscalao.Location = New System.Drawing.Point(294, 39)
        Me.txtDataEscalao.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtDataEscalao.Mask = "##-##-####"
        Me.txtDataEscalao.Name = "txtDataEscalao"
        Me.txtDataEscalao.Size = New System.Drawing.Size(74, 20)
        Me.txtDataEscalao.TabIndex = 2
        Me.txtDataEscalao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorJan2018
        '
        Me.txtValorJan2018.AllowDrag = False
        Me.txtValorJan2018.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorJan2018.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorJan2018.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorJan2018.Location = New System.Drawing.Point(383, 39)
        Me.txtValorJan2018.MaxLength = 8
        Me.txtValorJan2018.Name = "txtValorJan2018"
        Me.txtValorJan2018.Size = New System.Drawing.Size(65, 20)
        Me.txtValorJan2018.TabIndex = 6
        Me.txtValorJan2018.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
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
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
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
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtValorSet2018
        '
        Me.txtValorSet2018.AllowDrag = False
        Me.txtValorSet2018.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorSet2018.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorSet2018.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorSet2018.Location = New System.Drawing.Point(453, 39)
        Me.txtValorSet2018.MaxLength = 8
        Me.txtValorSet2018.Name = "txtValorSet2018"
        Me.txtValorSet2018.Size = New System.Drawing.Size(65, 20)
        Me.txtValorSet2018.TabIndex = 6
        Me.txtValorSet2018.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorMai19
        '
        Me.txtValorMai19.AllowDrag = False
        Me.txtValorMai19.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorMai19.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorMai19.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorMai19.Location = New System.Drawing.Point(522, 39)
        Me.txtValorMai19.MaxLength = 8
        Me.txtValorMai19.Name = "txtValorMai19"
        Me.txtValorMai19.Size = New System.Drawing.Size(65, 20)
        Me.txtValorMai19.TabIndex = 6
        Me.txtValorMai19.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtVencBaseAtual
        '
        Me.txtVencBaseAtual.AllowDrag = False
        Me.txtVencBaseAtual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencBaseAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencBaseAtual.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencBaseAtual.Location = New System.Drawing.Point(56, 39)
        Me.txtVencBaseAtual.MaxLength = 8
        Me.txtVencBaseAtual.Name = "txtVencBaseAtual"
        Me.txtVencBaseAtual.Size = New System.Drawing.Size(65, 20)
        Me.txtVencBaseAtual.TabIndex = 6
        Me.txtVencBaseAtual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(54, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 29)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Venc. Base Atual"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDataEscalaoAtual
        '
        Me.txtDataEscalaoAtual.AllowDrag = False
        Me.txtDataEscalaoAtual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataEscalaoAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataEscalaoAtual.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataEscalaoAtual.CustomStyle = "Masked"
        Me.txtDataEscalaoAtual.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataEscalaoAtual.Location = New System.Drawing.Point(123, 39)
        Me.txtDataEscalaoAtual.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtDataEscalaoAtual.Mask = "##-##-####"
        Me.txtDataEscalaoAtual.Name = "txtDataEscalaoAtual"
        Me.txtDataEscalaoAtual.Size = New System.Drawing.Size(74, 20)
        Me.txtDataEscalaoAtual.TabIndex = 2
        Me.txtDataEscalaoAtual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(127, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Data Esc."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValorDez19
        '
        Me.txtValorDez19.AllowDrag = False
        Me.txtValorDez19.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorDez19.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorDez19.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorDez19.Location = New System.Drawing.Point(591, 39)
        Me.txtValorDez19.MaxLength = 8
        Me.txtValorDez19.Name = "txtValorDez19"
        Me.txtValorDez19.Size = New System.Drawing.Size(65, 20)
        Me.txtValorDez19.TabIndex = 6
        Me.txtValorDez19.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'chkAtivoVencimento
        '
        Me.chkAtivoVencimento.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkAtivoVencimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivoVencimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtivoVencimento.Location = New System.Drawing.Point(9, 79)
        Me.chkAtivoVencimento.Name = "chkAtivoVencimento"
        Me.chkAtivoVencimento.Size = New System.Drawing.Size(643, 23)
        Me.chkAtivoVencimento.TabIndex = 3
        Me.chkAtivoVencimento.Text = "Ativo para processamento de vencimento"
        '
        'chkECD
        '
        Me.chkECD.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkECD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkECD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkECD.Location = New System.Drawing.Point(10, 37)
        Me.chkECD.Name = "chkECD"
        Me.chkECD.Size = New System.Drawing.Size(450, 23)
        Me.chkECD.TabIndex = 3
        Me.chkECD.Text = "Progressão ao abrigo do Estatuto da Carreira Docente (ECD)"
        '
        'chkRITS
        '
        Me.chkRITS.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkRITS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRITS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkRITS.Location = New System.Drawing.Point(10, 2)
        Me.chkRITS.Name = "chkRITS"
        Me.chkRITS.Size = New System.Drawing.Size(560, 23)
        Me.chkRITS.TabIndex = 3
        Me.chkRITS.Text = "Progressão ao abrigo da Reposição Integral do Tempo de Serviço (RITS)"
        '
        'pnlProgressao
        '
        Me.pnlProgressao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Black)
        Me.pnlProgressao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.pnlProgressao.Controls.Add(Me.chkRITS)
        Me.pnlProgressao.Controls.Add(Me.chkECD)
        Me.pnlProgressao.Location = New System.Drawing.Point(34, 115)
        Me.pnlProgressao.Name = "pnlProgressao"
        Me.pnlProgressao.Size = New System.Drawing.Size(572, 63)
        Me.pnlProgressao.TabIndex = 7
        Me.pnlProgressao.Visible = False
        '
        'JProgCarreiraND
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pnlProgressao)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.chkAtivoVencimento)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.txtValorDez19)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDataEscalaoAtual)
        Me.Controls.Add(Me.txtIndiceAtual)
        Me.Controls.Add(Me.lblIndiceAtual)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtVencBaseAtual)
        Me.Controls.Add(Me.txtValorMai19)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtValorSet2018)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtDataEscalao)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.txtValorJan2018)
        Me.Controls.Add(Me.lbTempos)
        Me.Controls.Add(Me.lblNovoIndice)
        Me.Controls.Add(Me.txtIndice)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(666, 195)
        Me.Text = "ALTERAÇÃO INDICE"
        Me.pnlProgressao.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtValorJan2018 As TextBoxComVirgula
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtIndice As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbTempos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataEscalao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtValorSet2018 As TextBoxComVirgula
    Friend WithEvents txtValorMai19 As TextBoxComVirgula
    Friend WithEvents txtVencBaseAtual As TextBoxComVirgula
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtIndiceAtual As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDataEscalaoAtual As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValorDez19 As TextBoxComVirgula
    Friend WithEvents chkAtivoVencimento As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkECD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkRITS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents pnlProgressao As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblNovoIndice As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIndiceAtual As Gizmox.WebGUI.Forms.Label
End Class
