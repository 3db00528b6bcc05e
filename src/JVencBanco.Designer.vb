<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JVencBanco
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
        Dim lblInicio As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtAbonos111 = New Pessoal.TextBoxComVirgula()
        Me.txtAbonos242 = New Pessoal.TextBoxComVirgula()
        Me.txtAbonos = New Pessoal.TextBoxComVirgula()
        Me.txtAbonos123 = New Pessoal.TextBoxComVirgula()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDescontos111 = New Pessoal.TextBoxComVirgula()
        Me.txtReceber111 = New Pessoal.TextBoxComVirgula()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.GBFF111 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GBFF242 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDescontos242 = New Pessoal.TextBoxComVirgula()
        Me.txtReceber242 = New Pessoal.TextBoxComVirgula()
        Me.gbFinal = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDescontos = New Pessoal.TextBoxComVirgula()
        Me.txtReceber = New Pessoal.TextBoxComVirgula()
        Me.txtNIB = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDescontos123 = New Pessoal.TextBoxComVirgula()
        Me.txtReceber123 = New Pessoal.TextBoxComVirgula()
        Me.GBFF123 = New Gizmox.WebGUI.Forms.GroupBox()
        lblInicio = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        Me.GBFF111.SuspendLayout()
        Me.GBFF242.SuspendLayout()
        Me.gbFinal.SuspendLayout()
        Me.GBFF123.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(175, 6)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(49, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Nome"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(12, 22)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(92, 18)
        Label5.TabIndex = 0
        Label5.Text = "Total Abonos"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(185, 22)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(73, 18)
        Label6.TabIndex = 0
        Label6.Text = "Total Desc."
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(355, 22)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(93, 18)
        Label7.TabIndex = 0
        Label7.Text = "Total Receber"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(12, 22)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(92, 18)
        Label12.TabIndex = 0
        Label12.Text = "Total Abonos"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(185, 22)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(73, 18)
        Label13.TabIndex = 0
        Label13.Text = "Total Desc."
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(358, 22)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(90, 18)
        Label14.TabIndex = 0
        Label14.Text = "Total Receber"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(12, 22)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(92, 18)
        Label15.TabIndex = 0
        Label15.Text = "Total Abonos"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(185, 22)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(73, 18)
        Label16.TabIndex = 0
        Label16.Text = "Total Desc."
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(360, 22)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(88, 18)
        Label17.TabIndex = 0
        Label17.Text = "Total Receber"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(12, 22)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(92, 18)
        Label1.TabIndex = 0
        Label1.Text = "Total Abonos"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(185, 22)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(73, 18)
        Label2.TabIndex = 0
        Label2.Text = "Total Desc."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(355, 22)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(93, 18)
        Label3.TabIndex = 0
        Label3.Text = "Total Receber"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label25.Location = New System.Drawing.Point(198, 34)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(82, 23)
        Label25.TabIndex = 0
        Label25.Text = "IBAN/SWIFT"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(527, 279)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtAbonos111
        '
        Me.txtAbonos111.AllowDrag = False
        Me.txtAbonos111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbonos111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbonos111.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbonos111.Location = New System.Drawing.Point(105, 22)
        Me.txtAbonos111.MaxLength = 9
        Me.txtAbonos111.Name = "txtAbonos111"
        Me.txtAbonos111.Size = New System.Drawing.Size(74, 20)
        Me.txtAbonos111.TabIndex = 0
        Me.txtAbonos111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAbonos111, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtAbonos242
        '
        Me.txtAbonos242.AllowDrag = False
        Me.txtAbonos242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbonos242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbonos242.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbonos242.Location = New System.Drawing.Point(105, 22)
        Me.txtAbonos242.MaxLength = 9
        Me.txtAbonos242.Name = "txtAbonos242"
        Me.txtAbonos242.Size = New System.Drawing.Size(74, 20)
        Me.txtAbonos242.TabIndex = 0
        Me.txtAbonos242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAbonos242, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtAbonos
        '
        Me.txtAbonos.AllowDrag = False
        Me.txtAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbonos.Enabled = False
        Me.txtAbonos.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbonos.Location = New System.Drawing.Point(105, 22)
        Me.txtAbonos.MaxLength = 9
        Me.txtAbonos.Name = "txtAbonos"
        Me.txtAbonos.ReadOnly = True
        Me.txtAbonos.Size = New System.Drawing.Size(74, 20)
        Me.txtAbonos.TabIndex = 0
        Me.txtAbonos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAbonos, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtAbonos123
        '
        Me.txtAbonos123.AllowDrag = False
        Me.txtAbonos123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAbonos123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbonos123.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbonos123.Location = New System.Drawing.Point(105, 22)
        Me.txtAbonos123.MaxLength = 9
        Me.txtAbonos123.Name = "txtAbonos123"
        Me.txtAbonos123.Size = New System.Drawing.Size(74, 20)
        Me.txtAbonos123.TabIndex = 0
        Me.txtAbonos123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAbonos123, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(451, 37)
        Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(98, 20)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(276, 37)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 34
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(173, 20)
        Me.txtIban.TabIndex = 0
        Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIban, "Código IBAN")
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(12, 34)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(30, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "NIB"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.Enabled = False
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(222, 6)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(328, 20)
        Me.txtNome.TabIndex = 0
        '
        'txtDescontos111
        '
        Me.txtDescontos111.AllowDrag = False
        Me.txtDescontos111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontos111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontos111.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontos111.Location = New System.Drawing.Point(264, 22)
        Me.txtDescontos111.MaxLength = 8
        Me.txtDescontos111.Name = "txtDescontos111"
        Me.txtDescontos111.Size = New System.Drawing.Size(74, 20)
        Me.txtDescontos111.TabIndex = 0
        Me.txtDescontos111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtReceber111
        '
        Me.txtReceber111.AllowDrag = False
        Me.txtReceber111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReceber111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReceber111.ForeColor = System.Drawing.Color.DimGray
        Me.txtReceber111.Location = New System.Drawing.Point(449, 22)
        Me.txtReceber111.MaxLength = 8
        Me.txtReceber111.Name = "txtReceber111"
        Me.txtReceber111.Size = New System.Drawing.Size(74, 20)
        Me.txtReceber111.TabIndex = 0
        Me.txtReceber111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.Enabled = False
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(72, 6)
        Me.txtProcesso.MaxLength = 7
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.ReadOnly = True
        Me.txtProcesso.Size = New System.Drawing.Size(68, 20)
        Me.txtProcesso.TabIndex = 0
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(13, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Processo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBFF111
        '
        Me.GBFF111.Controls.Add(Label5)
        Me.GBFF111.Controls.Add(Me.txtAbonos111)
        Me.GBFF111.Controls.Add(Me.txtDescontos111)
        Me.GBFF111.Controls.Add(Me.txtReceber111)
        Me.GBFF111.Controls.Add(Label6)
        Me.GBFF111.Controls.Add(Label7)
        Me.GBFF111.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBFF111.Location = New System.Drawing.Point(12, 67)
        Me.GBFF111.Name = "GBFF111"
        Me.GBFF111.Size = New System.Drawing.Size(537, 49)
        Me.GBFF111.TabIndex = 4
        Me.GBFF111.TabStop = False
        Me.GBFF111.Text = " Fonte Financiamento 111"
        '
        'GBFF242
        '
        Me.GBFF242.Controls.Add(Label12)
        Me.GBFF242.Controls.Add(Me.txtAbonos242)
        Me.GBFF242.Controls.Add(Me.txtDescontos242)
        Me.GBFF242.Controls.Add(Me.txtReceber242)
        Me.GBFF242.Controls.Add(Label13)
        Me.GBFF242.Controls.Add(Label14)
        Me.GBFF242.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBFF242.Location = New System.Drawing.Point(12, 173)
        Me.GBFF242.Name = "GBFF242"
        Me.GBFF242.Size = New System.Drawing.Size(537, 49)
        Me.GBFF242.TabIndex = 4
        Me.GBFF242.TabStop = False
        Me.GBFF242.Text = " Fonte Financiamento 242"
        '
        'txtDescontos242
        '
        Me.txtDescontos242.AllowDrag = False
        Me.txtDescontos242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontos242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontos242.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontos242.Location = New System.Drawing.Point(264, 22)
        Me.txtDescontos242.MaxLength = 8
        Me.txtDescontos242.Name = "txtDescontos242"
        Me.txtDescontos242.Size = New System.Drawing.Size(74, 20)
        Me.txtDescontos242.TabIndex = 0
        Me.txtDescontos242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtReceber242
        '
        Me.txtReceber242.AllowDrag = False
        Me.txtReceber242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReceber242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReceber242.ForeColor = System.Drawing.Color.DimGray
        Me.txtReceber242.Location = New System.Drawing.Point(449, 22)
        Me.txtReceber242.MaxLength = 8
        Me.txtReceber242.Name = "txtReceber242"
        Me.txtReceber242.Size = New System.Drawing.Size(74, 20)
        Me.txtReceber242.TabIndex = 0
        Me.txtReceber242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'gbFinal
        '
        Me.gbFinal.Controls.Add(Label15)
        Me.gbFinal.Controls.Add(Me.txtAbonos)
        Me.gbFinal.Controls.Add(Me.txtDescontos)
        Me.gbFinal.Controls.Add(Me.txtReceber)
        Me.gbFinal.Controls.Add(Label16)
        Me.gbFinal.Controls.Add(Label17)
        Me.gbFinal.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFinal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.gbFinal.Location = New System.Drawing.Point(13, 225)
        Me.gbFinal.Name = "gbFinal"
        Me.gbFinal.Size = New System.Drawing.Size(537, 49)
        Me.gbFinal.TabIndex = 4
        Me.gbFinal.TabStop = False
        Me.gbFinal.Text = " Final"
        '
        'txtDescontos
        '
        Me.txtDescontos.AllowDrag = False
        Me.txtDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontos.Enabled = False
        Me.txtDescontos.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontos.Location = New System.Drawing.Point(264, 22)
        Me.txtDescontos.MaxLength = 8
        Me.txtDescontos.Name = "txtDescontos"
        Me.txtDescontos.ReadOnly = True
        Me.txtDescontos.Size = New System.Drawing.Size(74, 20)
        Me.txtDescontos.TabIndex = 0
        Me.txtDescontos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtReceber
        '
        Me.txtReceber.AllowDrag = False
        Me.txtReceber.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReceber.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReceber.Enabled = False
        Me.txtReceber.ForeColor = System.Drawing.Color.DimGray
        Me.txtReceber.Location = New System.Drawing.Point(449, 22)
        Me.txtReceber.MaxLength = 8
        Me.txtReceber.Name = "txtReceber"
        Me.txtReceber.ReadOnly = True
        Me.txtReceber.Size = New System.Drawing.Size(74, 20)
        Me.txtReceber.TabIndex = 0
        Me.txtReceber.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNIB
        '
        Me.txtNIB.AllowDrag = False
        Me.txtNIB.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNIB.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIB.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIB.CustomStyle = "Masked"
        Me.txtNIB.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIB.Location = New System.Drawing.Point(42, 37)
        Me.txtNIB.MaxLength = 24
        Me.txtNIB.Name = "txtNIB"
        Me.txtNIB.Size = New System.Drawing.Size(152, 20)
        Me.txtNIB.TabIndex = 1
        Me.txtNIB.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDescontos123
        '
        Me.txtDescontos123.AllowDrag = False
        Me.txtDescontos123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescontos123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescontos123.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescontos123.Location = New System.Drawing.Point(264, 22)
        Me.txtDescontos123.MaxLength = 8
        Me.txtDescontos123.Name = "txtDescontos123"
        Me.txtDescontos123.Size = New System.Drawing.Size(74, 20)
        Me.txtDescontos123.TabIndex = 0
        Me.txtDescontos123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtReceber123
        '
        Me.txtReceber123.AllowDrag = False
        Me.txtReceber123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReceber123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReceber123.ForeColor = System.Drawing.Color.DimGray
        Me.txtReceber123.Location = New System.Drawing.Point(449, 22)
        Me.txtReceber123.MaxLength = 8
        Me.txtReceber123.Name = "txtReceber123"
        Me.txtReceber123.Size = New System.Drawing.Size(74, 20)
        Me.txtReceber123.TabIndex = 0
        Me.txtReceber123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GBFF123
        '
        Me.GBFF123.Controls.Add(Label1)
        Me.GBFF123.Controls.Add(Me.txtAbonos123)
        Me.GBFF123.Controls.Add(Me.txtDescontos123)
        Me.GBFF123.Controls.Add(Me.txtReceber123)
        Me.GBFF123.Controls.Add(Label2)
        Me.GBFF123.Controls.Add(Label3)
        Me.GBFF123.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBFF123.Location = New System.Drawing.Point(12, 119)
        Me.GBFF123.Name = "GBFF123"
        Me.GBFF123.Size = New System.Drawing.Size(537, 49)
        Me.GBFF123.TabIndex = 4
        Me.GBFF123.TabStop = False
        Me.GBFF123.Text = " Fonte Financiamento 123_"
        '
        'JVencBanco
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.txtIban)
        Me.Controls.Add(Label25)
        Me.Controls.Add(Me.txtSwift)
        Me.Controls.Add(Me.GBFF123)
        Me.Controls.Add(Me.txtNIB)
        Me.Controls.Add(Me.gbFinal)
        Me.Controls.Add(Me.GBFF242)
        Me.Controls.Add(Me.GBFF111)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(lblInicio)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(568, 310)
        Me.Text = "FICHEIRO BANCO"
        Me.GBFF111.ResumeLayout(False)
        Me.GBFF242.ResumeLayout(False)
        Me.gbFinal.ResumeLayout(False)
        Me.GBFF123.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAbonos111 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDescontos111 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtReceber111 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GBFF111 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GBFF242 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtAbonos242 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDescontos242 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtReceber242 As Pessoal.TextBoxComVirgula
    Friend WithEvents gbFinal As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtAbonos As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDescontos As Pessoal.TextBoxComVirgula
    Friend WithEvents txtReceber As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNIB As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtAbonos123 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDescontos123 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtReceber123 As Pessoal.TextBoxComVirgula
    Friend WithEvents GBFF123 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
End Class
