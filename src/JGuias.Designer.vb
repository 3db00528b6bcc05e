<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JGuias
    Inherits InovarMais.Core.Web.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkIRSPensoes = New Gizmox.WebGUI.Forms.CheckBox()
        Me.msktxtDataGuia = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.msktxtDataPagamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroGuia = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValor = New TextBoxComVirgula()
        Me.cmbDescontos = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtValorFF111 = New TextBoxComVirgula()
        Me.txtValorFF242 = New TextBoxComVirgula()
        Me.GBFF111 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txt111ND = New TextBoxComVirgula()
        Me.txt111D = New TextBoxComVirgula()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.txt242ND = New TextBoxComVirgula()
        Me.txt242D = New TextBoxComVirgula()
        Me.GBFF242 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txt123ND = New TextBoxComVirgula()
        Me.txt123D = New TextBoxComVirgula()
        Me.txtValorFF123 = New TextBoxComVirgula()
        Me.GBFF123 = New Gizmox.WebGUI.Forms.GroupBox()
        Dim lblInicio As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblTermo As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.GBFF111.SuspendLayout()
        Me.GBFF242.SuspendLayout()
        Me.GBFF123.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        lblInicio.Location = New System.Drawing.Point(19, 36)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(74, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "N.º Guia"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTermo
        '
        lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTermo.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        lblTermo.Location = New System.Drawing.Point(19, 66)
        lblTermo.Name = "lblTermo"
        lblTermo.Size = New System.Drawing.Size(74, 18)
        lblTermo.TabIndex = 0
        lblTermo.Text = "Descrição"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label1.Location = New System.Drawing.Point(20, 417)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(74, 18)
        Label1.TabIndex = 0
        Label1.Text = "Valor Guia"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label2.Location = New System.Drawing.Point(20, 443)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(74, 18)
        Label2.TabIndex = 0
        Label2.Text = "Data Pag."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label5.Location = New System.Drawing.Point(12, 17)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(77, 18)
        Label5.TabIndex = 0
        Label5.Text = "Docentes"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label6.Location = New System.Drawing.Point(12, 41)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(77, 18)
        Label6.TabIndex = 0
        Label6.Text = "N/ Docentes"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label3.Location = New System.Drawing.Point(12, 41)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(77, 18)
        Label3.TabIndex = 0
        Label3.Text = "N/ Docentes"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label4.Location = New System.Drawing.Point(12, 17)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(77, 18)
        Label4.TabIndex = 0
        Label4.Text = "Docentes"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label9.Location = New System.Drawing.Point(12, 41)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(77, 18)
        Label9.TabIndex = 0
        Label9.Text = "N/ Docentes"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label10.Location = New System.Drawing.Point(12, 17)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(77, 18)
        Label10.TabIndex = 0
        Label10.Text = "Docentes"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.BtGravar.Location = New System.Drawing.Point(184, 471)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'chkIRSPensoes
        '
        Me.chkIRSPensoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIRSPensoes.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.chkIRSPensoes.Location = New System.Drawing.Point(100, 96)
        Me.chkIRSPensoes.Name = "chkIRSPensoes"
        Me.chkIRSPensoes.Size = New System.Drawing.Size(108, 18)
        Me.chkIRSPensoes.TabIndex = 4
        Me.chkIRSPensoes.Text = "IRS - Pensões"
        Me.ToolTip1.SetToolTip(Me.chkIRSPensoes, "IRS relativo a pensões")
        Me.chkIRSPensoes.Visible = False
        '
        'msktxtDataGuia
        '
        Me.msktxtDataGuia.AllowDrag = False
        Me.msktxtDataGuia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataGuia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataGuia.CustomStyle = "Masked"
        Me.msktxtDataGuia.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataGuia.Location = New System.Drawing.Point(99, 8)
        Me.msktxtDataGuia.Mask = "##-##-####"
        Me.msktxtDataGuia.Name = "msktxtDataGuia"
        Me.msktxtDataGuia.Size = New System.Drawing.Size(74, 20)
        Me.msktxtDataGuia.TabIndex = 3
        Me.msktxtDataGuia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.msktxtDataGuia.TextMaskFormat = Gizmox.WebGUI.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'msktxtDataPagamento
        '
        Me.msktxtDataPagamento.AllowDrag = False
        Me.msktxtDataPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataPagamento.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.msktxtDataPagamento.CustomStyle = "Masked"
        Me.msktxtDataPagamento.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataPagamento.Location = New System.Drawing.Point(100, 443)
        Me.msktxtDataPagamento.Mask = "##-##-####"
        Me.msktxtDataPagamento.Name = "msktxtDataPagamento"
        Me.msktxtDataPagamento.Size = New System.Drawing.Size(74, 20)
        Me.msktxtDataPagamento.TabIndex = 3
        Me.msktxtDataPagamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lblAno.Location = New System.Drawing.Point(19, 5)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(73, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Data"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumeroGuia
        '
        Me.txtNumeroGuia.AllowDrag = False
        Me.txtNumeroGuia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroGuia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroGuia.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroGuia.Location = New System.Drawing.Point(100, 37)
        Me.txtNumeroGuia.MaxLength = 3
        Me.txtNumeroGuia.Name = "txtNumeroGuia"
        Me.txtNumeroGuia.Size = New System.Drawing.Size(32, 20)
        Me.txtNumeroGuia.TabIndex = 0
        Me.txtNumeroGuia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor
        '
        Me.txtValor.AllowDrag = False
        Me.txtValor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor.Location = New System.Drawing.Point(101, 415)
        Me.txtValor.MaxLength = 9
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(74, 20)
        Me.txtValor.TabIndex = 0
        Me.txtValor.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'cmbDescontos
        '
        Me.cmbDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbDescontos.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDescontos.Location = New System.Drawing.Point(99, 66)
        Me.cmbDescontos.Name = "cmbDescontos"
        Me.cmbDescontos.Size = New System.Drawing.Size(109, 21)
        Me.cmbDescontos.TabIndex = 1
        '
        'txtValorFF111
        '
        Me.txtValorFF111.AllowDrag = False
        Me.txtValorFF111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFF111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFF111.Enabled = False
        Me.txtValorFF111.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFF111.Location = New System.Drawing.Point(107, 69)
        Me.txtValorFF111.MaxLength = 9
        Me.txtValorFF111.Name = "txtValorFF111"
        Me.txtValorFF111.ReadOnly = True
        Me.txtValorFF111.Size = New System.Drawing.Size(66, 20)
        Me.txtValorFF111.TabIndex = 0
        Me.txtValorFF111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorFF242
        '
        Me.txtValorFF242.AllowDrag = False
        Me.txtValorFF242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFF242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFF242.Enabled = False
        Me.txtValorFF242.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFF242.Location = New System.Drawing.Point(106, 67)
        Me.txtValorFF242.MaxLength = 9
        Me.txtValorFF242.Name = "txtValorFF242"
        Me.txtValorFF242.ReadOnly = True
        Me.txtValorFF242.Size = New System.Drawing.Size(66, 20)
        Me.txtValorFF242.TabIndex = 0
        Me.txtValorFF242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GBFF111
        '
        Me.GBFF111.Controls.Add(Me.txt111ND)
        Me.GBFF111.Controls.Add(Me.txt111D)
        Me.GBFF111.Controls.Add(Label6)
        Me.GBFF111.Controls.Add(Me.txtValorFF111)
        Me.GBFF111.Controls.Add(Label5)
        Me.GBFF111.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF111.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.GBFF111.Location = New System.Drawing.Point(22, 120)
        Me.GBFF111.Name = "GBFF111"
        Me.GBFF111.Size = New System.Drawing.Size(186, 94)
        Me.GBFF111.TabIndex = 4
        Me.GBFF111.TabStop = False
        Me.GBFF111.Text = " Valor FF 111"
        '
        'txt111ND
        '
        Me.txt111ND.AllowDrag = False
        Me.txt111ND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt111ND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt111ND.ForeColor = System.Drawing.Color.DimGray
        Me.txt111ND.Location = New System.Drawing.Point(107, 39)
        Me.txt111ND.MaxLength = 9
        Me.txt111ND.Name = "txt111ND"
        Me.txt111ND.Size = New System.Drawing.Size(66, 20)
        Me.txt111ND.TabIndex = 0
        Me.txt111ND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt111D
        '
        Me.txt111D.AllowDrag = False
        Me.txt111D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt111D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt111D.ForeColor = System.Drawing.Color.DimGray
        Me.txt111D.Location = New System.Drawing.Point(107, 18)
        Me.txt111D.MaxLength = 9
        Me.txt111D.Name = "txt111D"
        Me.txt111D.Size = New System.Drawing.Size(66, 20)
        Me.txt111D.TabIndex = 0
        Me.txt111D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.Label7.Location = New System.Drawing.Point(19, 249)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Valor Guia"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.Label8.Location = New System.Drawing.Point(19, 275)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 18)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Data Pag."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox1.Location = New System.Drawing.Point(100, 247)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(74, 21)
        Me.TextBox1.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TextBox2.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox2.Location = New System.Drawing.Point(217, 220)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(66, 21)
        Me.TextBox2.TabIndex = 0
        '
        'txt242ND
        '
        Me.txt242ND.AllowDrag = False
        Me.txt242ND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt242ND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt242ND.ForeColor = System.Drawing.Color.DimGray
        Me.txt242ND.Location = New System.Drawing.Point(107, 39)
        Me.txt242ND.MaxLength = 9
        Me.txt242ND.Name = "txt242ND"
        Me.txt242ND.Size = New System.Drawing.Size(66, 20)
        Me.txt242ND.TabIndex = 0
        Me.txt242ND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt242D
        '
        Me.txt242D.AllowDrag = False
        Me.txt242D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt242D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt242D.ForeColor = System.Drawing.Color.DimGray
        Me.txt242D.Location = New System.Drawing.Point(107, 18)
        Me.txt242D.MaxLength = 9
        Me.txt242D.Name = "txt242D"
        Me.txt242D.Size = New System.Drawing.Size(66, 20)
        Me.txt242D.TabIndex = 0
        Me.txt242D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GBFF242
        '
        Me.GBFF242.Controls.Add(Me.txt242ND)
        Me.GBFF242.Controls.Add(Me.txt242D)
        Me.GBFF242.Controls.Add(Me.txtValorFF242)
        Me.GBFF242.Controls.Add(Label3)
        Me.GBFF242.Controls.Add(Label4)
        Me.GBFF242.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF242.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.GBFF242.Location = New System.Drawing.Point(21, 315)
        Me.GBFF242.Name = "GBFF242"
        Me.GBFF242.Size = New System.Drawing.Size(186, 93)
        Me.GBFF242.TabIndex = 4
        Me.GBFF242.TabStop = False
        Me.GBFF242.Text = " Valor FF 242"
        '
        'txt123ND
        '
        Me.txt123ND.AllowDrag = False
        Me.txt123ND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt123ND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt123ND.ForeColor = System.Drawing.Color.DimGray
        Me.txt123ND.Location = New System.Drawing.Point(107, 39)
        Me.txt123ND.MaxLength = 9
        Me.txt123ND.Name = "txt123ND"
        Me.txt123ND.Size = New System.Drawing.Size(66, 20)
        Me.txt123ND.TabIndex = 0
        Me.txt123ND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt123D
        '
        Me.txt123D.AllowDrag = False
        Me.txt123D.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt123D.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt123D.ForeColor = System.Drawing.Color.DimGray
        Me.txt123D.Location = New System.Drawing.Point(107, 18)
        Me.txt123D.MaxLength = 9
        Me.txt123D.Name = "txt123D"
        Me.txt123D.Size = New System.Drawing.Size(66, 20)
        Me.txt123D.TabIndex = 0
        Me.txt123D.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorFF123
        '
        Me.txtValorFF123.AllowDrag = False
        Me.txtValorFF123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFF123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFF123.Enabled = False
        Me.txtValorFF123.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFF123.Location = New System.Drawing.Point(107, 69)
        Me.txtValorFF123.MaxLength = 9
        Me.txtValorFF123.Name = "txtValorFF123"
        Me.txtValorFF123.ReadOnly = True
        Me.txtValorFF123.Size = New System.Drawing.Size(66, 20)
        Me.txtValorFF123.TabIndex = 0
        Me.txtValorFF123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GBFF123
        '
        Me.GBFF123.Controls.Add(Me.txt123ND)
        Me.GBFF123.Controls.Add(Me.txt123D)
        Me.GBFF123.Controls.Add(Label9)
        Me.GBFF123.Controls.Add(Me.txtValorFF123)
        Me.GBFF123.Controls.Add(Label10)
        Me.GBFF123.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF123.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.GBFF123.Location = New System.Drawing.Point(21, 218)
        Me.GBFF123.Name = "GBFF123"
        Me.GBFF123.Size = New System.Drawing.Size(186, 94)
        Me.GBFF123.TabIndex = 4
        Me.GBFF123.TabStop = False
        Me.GBFF123.Text = " Valor FF 123_"
        '
        'JGuias
        '
        Me.BackColor = System.Drawing.Color.FromArgb(233, 246, 221)
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(63, 134, 4))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.GBFF123)
        Me.Controls.Add(Me.chkIRSPensoes)
        Me.Controls.Add(Me.GBFF242)
        Me.Controls.Add(Me.GBFF111)
        Me.Controls.Add(Me.cmbDescontos)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.msktxtDataPagamento)
        Me.Controls.Add(Me.txtNumeroGuia)
        Me.Controls.Add(Me.msktxtDataGuia)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(lblTermo)
        Me.Controls.Add(Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(229, 502)
        Me.Text = "GUIA"
        Me.GBFF111.ResumeLayout(False)
        Me.GBFF242.ResumeLayout(False)
        Me.GBFF123.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents msktxtDataGuia As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtNumeroGuia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents msktxtDataPagamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents cmbDescontos As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtValorFF111 As TextBoxComVirgula
    Friend WithEvents txtValorFF242 As TextBoxComVirgula
    Friend WithEvents GBFF111 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txt111ND As TextBoxComVirgula
    Friend WithEvents txt111D As TextBoxComVirgula
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txt242ND As TextBoxComVirgula
    Friend WithEvents txt242D As TextBoxComVirgula
    Friend WithEvents GBFF242 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents chkIRSPensoes As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txt123ND As TextBoxComVirgula
    Friend WithEvents txt123D As TextBoxComVirgula
    Friend WithEvents txtValorFF123 As TextBoxComVirgula
    Friend WithEvents GBFF123 As Gizmox.WebGUI.Forms.GroupBox
End Class
