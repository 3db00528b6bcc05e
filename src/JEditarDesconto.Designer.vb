<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarDesconto
    Inherits Pessoal.FormWithAnoLectivo

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox.WebGUI.Forms Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox.WebGUI.Forms Form Designer
    'It can be modified using the Gizmox.WebGUI.Forms Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.txtArredondamento = New Gizmox.WebGUI.Forms.TextBox
        Me.txtValorDesconto = New Pessoal.TextBoxComVirgula
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.CmbTipo = New Gizmox.WebGUI.Forms.ComboBox
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.txtEmail = New Gizmox.WebGUI.Forms.TextBox
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.btProcurarLocalidade = New Gizmox.WebGUI.Forms.Button
        Me.Button2 = New Gizmox.WebGUI.Forms.Button
        Me.Button6 = New Gizmox.WebGUI.Forms.Button
        Me.Button10 = New Gizmox.WebGUI.Forms.Button
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.txtMorada2 = New Gizmox.WebGUI.Forms.TextBox
        Dim lblMorada As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtMorada = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNIB = New Gizmox.WebGUI.Forms.TextBox
        Dim lblCodigoPostal As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.TxtCP4 = New Gizmox.WebGUI.Forms.TextBox
        Me.txtDesconto = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtCP3 = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtCPLocalidade = New Gizmox.WebGUI.Forms.TextBox
        Me.txtAbreviatura = New Gizmox.WebGUI.Forms.TextBox
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.txtPOCND = New Gizmox.WebGUI.Forms.TextBox
        Me.txtPOCD = New Gizmox.WebGUI.Forms.TextBox
        Me.GBPoc = New Gizmox.WebGUI.Forms.GroupBox
        GroupBox1.SuspendLayout()
        GroupBox2.SuspendLayout()
        Me.btProcurarLocalidade.SuspendLayout()
        Me.Button2.SuspendLayout()
        Me.GBPoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Label9)
        GroupBox1.Controls.Add(Me.txtArredondamento)
        GroupBox1.Controls.Add(Me.txtValorDesconto)
        GroupBox1.Controls.Add(Label8)
        GroupBox1.Controls.Add(Me.CmbTipo)
        GroupBox1.Controls.Add(Label7)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(23, 252)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(522, 67)
        GroupBox1.TabIndex = 8
        GroupBox1.TabStop = False
        GroupBox1.Text = "Desconto"
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(345, 28)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(113, 23)
        Label9.TabIndex = 0
        Label9.Text = "Arredondamento"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtArredondamento
        '
        Me.txtArredondamento.AllowDrag = False
        Me.txtArredondamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtArredondamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtArredondamento.ForeColor = System.Drawing.Color.DimGray
        Me.txtArredondamento.Location = New System.Drawing.Point(461, 30)
        Me.txtArredondamento.MaxLength = 5
        Me.txtArredondamento.Name = "txtArredondamento"
        Me.txtArredondamento.Size = New System.Drawing.Size(31, 20)
        Me.txtArredondamento.TabIndex = 0
        Me.txtArredondamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorDesconto
        '
        Me.txtValorDesconto.AllowDrag = False
        Me.txtValorDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorDesconto.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorDesconto.Location = New System.Drawing.Point(246, 30)
        Me.txtValorDesconto.MaxLength = 8
        Me.txtValorDesconto.Name = "txtValorDesconto"
        Me.txtValorDesconto.Size = New System.Drawing.Size(73, 20)
        Me.txtValorDesconto.TabIndex = 0
        Me.txtValorDesconto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(199, 28)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(36, 23)
        Label8.TabIndex = 0
        Label8.Text = "Valor"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTipo
        '
        Me.CmbTipo.BackColor = System.Drawing.Color.White
        Me.CmbTipo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbTipo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTipo.Location = New System.Drawing.Point(64, 30)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.Size = New System.Drawing.Size(111, 21)
        Me.CmbTipo.TabIndex = 0
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(18, 28)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(80, 23)
        Label7.TabIndex = 0
        Label7.Text = "Tipo"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.txtSwift)
        GroupBox2.Controls.Add(Label4)
        GroupBox2.Controls.Add(Me.txtEmail)
        GroupBox2.Controls.Add(Label3)
        GroupBox2.Controls.Add(Label6)
        GroupBox2.Controls.Add(Label1)
        GroupBox2.Controls.Add(Me.btProcurarLocalidade)
        GroupBox2.Controls.Add(Label2)
        GroupBox2.Controls.Add(Me.txtMorada2)
        GroupBox2.Controls.Add(lblMorada)
        GroupBox2.Controls.Add(Me.txtNIF)
        GroupBox2.Controls.Add(Me.TxtMorada)
        GroupBox2.Controls.Add(Me.txtNIB)
        GroupBox2.Controls.Add(lblCodigoPostal)
        GroupBox2.Controls.Add(Label5)
        GroupBox2.Controls.Add(Me.TxtCP4)
        GroupBox2.Controls.Add(Me.txtDesconto)
        GroupBox2.Controls.Add(Me.TxtCP3)
        GroupBox2.Controls.Add(Me.TxtCPLocalidade)
        GroupBox2.Controls.Add(Me.txtAbreviatura)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(21, 6)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(524, 238)
        GroupBox2.TabIndex = 8
        GroupBox2.TabStop = False
        GroupBox2.Text = "Identificação"
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(335, 84)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(58, 22)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(288, 84)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(47, 22)
        Label4.TabIndex = 0
        Label4.Text = "SWIFT"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrag = False
        Me.txtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmail.Location = New System.Drawing.Point(92, 211)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(418, 22)
        Me.txtEmail.TabIndex = 0
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(6, 17)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(83, 23)
        Label3.TabIndex = 0
        Label3.Text = "Abreviatura"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(6, 209)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(80, 23)
        Label6.TabIndex = 0
        Label6.Text = "Email"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(6, 84)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(69, 23)
        Label1.TabIndex = 0
        Label1.Text = "NIB / IBAN"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btProcurarLocalidade
        '
        Me.btProcurarLocalidade.BackColor = System.Drawing.Color.White
        Me.btProcurarLocalidade.Controls.Add(Me.Button2)
        Me.btProcurarLocalidade.Controls.Add(Me.Button10)
        Me.btProcurarLocalidade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurarLocalidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btProcurarLocalidade.Location = New System.Drawing.Point(487, 177)
        Me.btProcurarLocalidade.Name = "btProcurarLocalidade"
        Me.btProcurarLocalidade.Size = New System.Drawing.Size(23, 23)
        Me.btProcurarLocalidade.TabIndex = 1
        Me.btProcurarLocalidade.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btProcurarLocalidade, "Seleccionar Localidade")
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Controls.Add(Me.Button6)
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(-23, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "+"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(-23, 17)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 25)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "+"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Button10.Location = New System.Drawing.Point(-23, 17)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 25)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "+"
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(403, 84)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(25, 23)
        Label2.TabIndex = 0
        Label2.Text = "NIF"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMorada2
        '
        Me.txtMorada2.AllowDrag = False
        Me.txtMorada2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMorada2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMorada2.ForeColor = System.Drawing.Color.DimGray
        Me.txtMorada2.Location = New System.Drawing.Point(92, 146)
        Me.txtMorada2.MaxLength = 255
        Me.txtMorada2.Name = "txtMorada2"
        Me.txtMorada2.Size = New System.Drawing.Size(418, 22)
        Me.txtMorada2.TabIndex = 0
        '
        'lblMorada
        '
        lblMorada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblMorada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblMorada.Location = New System.Drawing.Point(6, 115)
        lblMorada.Name = "lblMorada"
        lblMorada.Size = New System.Drawing.Size(54, 23)
        lblMorada.TabIndex = 0
        lblMorada.Text = "Morada"
        lblMorada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(430, 84)
        Me.txtNIF.MaxLength = 11
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(79, 22)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtMorada
        '
        Me.TxtMorada.AllowDrag = False
        Me.TxtMorada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtMorada.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtMorada.ForeColor = System.Drawing.Color.DimGray
        Me.TxtMorada.Location = New System.Drawing.Point(92, 117)
        Me.TxtMorada.MaxLength = 255
        Me.TxtMorada.Name = "TxtMorada"
        Me.TxtMorada.Size = New System.Drawing.Size(418, 22)
        Me.TxtMorada.TabIndex = 0
        '
        'txtNIB
        '
        Me.txtNIB.AllowDrag = False
        Me.txtNIB.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIB.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIB.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIB.Location = New System.Drawing.Point(92, 84)
        Me.txtNIB.MaxLength = 30
        Me.txtNIB.Name = "txtNIB"
        Me.txtNIB.Size = New System.Drawing.Size(191, 22)
        Me.txtNIB.TabIndex = 0
        Me.txtNIB.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblCodigoPostal
        '
        lblCodigoPostal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblCodigoPostal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblCodigoPostal.Location = New System.Drawing.Point(6, 177)
        lblCodigoPostal.Name = "lblCodigoPostal"
        lblCodigoPostal.Size = New System.Drawing.Size(83, 23)
        lblCodigoPostal.TabIndex = 0
        lblCodigoPostal.Text = "Cód. Postal"
        lblCodigoPostal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(6, 48)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(80, 23)
        Label5.TabIndex = 0
        Label5.Text = "Desconto"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCP4
        '
        Me.TxtCP4.AllowDrag = False
        Me.TxtCP4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtCP4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCP4.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCP4.Location = New System.Drawing.Point(92, 180)
        Me.TxtCP4.Name = "TxtCP4"
        Me.TxtCP4.Size = New System.Drawing.Size(35, 20)
        Me.TxtCP4.TabIndex = 0
        Me.TxtCP4.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDesconto
        '
        Me.txtDesconto.AllowDrag = False
        Me.txtDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesconto.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesconto.Location = New System.Drawing.Point(92, 50)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(418, 22)
        Me.txtDesconto.TabIndex = 0
        '
        'TxtCP3
        '
        Me.TxtCP3.AllowDrag = False
        Me.TxtCP3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtCP3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCP3.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCP3.Location = New System.Drawing.Point(129, 180)
        Me.TxtCP3.Name = "TxtCP3"
        Me.TxtCP3.Size = New System.Drawing.Size(23, 20)
        Me.TxtCP3.TabIndex = 0
        Me.TxtCP3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtCPLocalidade
        '
        Me.TxtCPLocalidade.AllowDrag = False
        Me.TxtCPLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtCPLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCPLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCPLocalidade.Location = New System.Drawing.Point(154, 180)
        Me.TxtCPLocalidade.Name = "TxtCPLocalidade"
        Me.TxtCPLocalidade.ReadOnly = True
        Me.TxtCPLocalidade.Size = New System.Drawing.Size(327, 20)
        Me.TxtCPLocalidade.TabIndex = 0
        '
        'txtAbreviatura
        '
        Me.txtAbreviatura.AllowDrag = False
        Me.txtAbreviatura.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbreviatura.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbreviatura.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbreviatura.Location = New System.Drawing.Point(92, 20)
        Me.txtAbreviatura.MaxLength = 10
        Me.txtAbreviatura.Name = "txtAbreviatura"
        Me.txtAbreviatura.Size = New System.Drawing.Size(76, 20)
        Me.txtAbreviatura.TabIndex = 0
        Me.txtAbreviatura.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(266, 16)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(95, 23)
        Label10.TabIndex = 0
        Label10.Text = "Não Docentes"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(33, 16)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(66, 23)
        Label11.TabIndex = 0
        Label11.Text = "Docentes"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(520, 373)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'txtPOCND
        '
        Me.txtPOCND.AllowDrag = False
        Me.txtPOCND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPOCND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPOCND.ForeColor = System.Drawing.Color.DimGray
        Me.txtPOCND.Location = New System.Drawing.Point(364, 19)
        Me.txtPOCND.MaxLength = 50
        Me.txtPOCND.Name = "txtPOCND"
        Me.txtPOCND.Size = New System.Drawing.Size(135, 20)
        Me.txtPOCND.TabIndex = 0
        Me.txtPOCND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPOCND, "Conta POC para Não Docentes")
        '
        'txtPOCD
        '
        Me.txtPOCD.AllowDrag = False
        Me.txtPOCD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPOCD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPOCD.ForeColor = System.Drawing.Color.DimGray
        Me.txtPOCD.Location = New System.Drawing.Point(102, 17)
        Me.txtPOCD.MaxLength = 50
        Me.txtPOCD.Name = "txtPOCD"
        Me.txtPOCD.Size = New System.Drawing.Size(135, 20)
        Me.txtPOCD.TabIndex = 0
        Me.txtPOCD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPOCD, "Conta POC para Docentes")
        '
        'GBPoc
        '
        Me.GBPoc.Controls.Add(Label10)
        Me.GBPoc.Controls.Add(Me.txtPOCND)
        Me.GBPoc.Controls.Add(Me.txtPOCD)
        Me.GBPoc.Controls.Add(Label11)
        Me.GBPoc.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBPoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBPoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBPoc.Location = New System.Drawing.Point(21, 324)
        Me.GBPoc.Name = "GBPoc"
        Me.GBPoc.Size = New System.Drawing.Size(522, 45)
        Me.GBPoc.TabIndex = 8
        Me.GBPoc.TabStop = False
        Me.GBPoc.Text = "POC"
        Me.GBPoc.Visible = False
        '
        'JEditarDesconto
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.GBPoc)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(569, 403)
        Me.Text = "EDITAR DESCONTO"
        GroupBox1.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        Me.btProcurarLocalidade.ResumeLayout(False)
        Me.Button2.ResumeLayout(False)
        Me.GBPoc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtMorada As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtCP4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtCP3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtCPLocalidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAbreviatura As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDesconto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIB As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMorada2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btProcurarLocalidade As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button2 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button6 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button10 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmbTipo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtArredondamento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorDesconto As TextBoxComVirgula
    Friend WithEvents txtPOCND As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPOCD As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBPoc As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
End Class
