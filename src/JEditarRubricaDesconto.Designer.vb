<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarRubricaDesconto
    Inherits FormWithAnoLectivo

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Me.ckbIRS = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbSS = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbADSE = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbCGA = New Gizmox.WebGUI.Forms.CheckBox()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtRubrica = New Gizmox.WebGUI.Forms.TextBox()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAbreviatura = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtPOCD = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtRubricaOrgSociais = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtPOCOrgaosSociais = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkTxReducao = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblPOC = New Gizmox.WebGUI.Forms.Label()
        Me.GBAlternativa = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNomeAlternativo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtRubricaAlternativa = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkIRT = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkINSS = New Gizmox.WebGUI.Forms.CheckBox()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.GBAlternativa.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(77, 23)
        Label1.TabIndex = 3
        Label1.Text = "Rubrica"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(77, 23)
        Label2.TabIndex = 4
        Label2.Text = " Designação"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.chkINSS)
        GroupBox1.Controls.Add(Me.chkIRT)
        GroupBox1.Controls.Add(Me.ckbIRS)
        GroupBox1.Controls.Add(Me.ckbSS)
        GroupBox1.Controls.Add(Me.ckbADSE)
        GroupBox1.Controls.Add(Me.ckbCGA)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(20, 108)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(430, 106)
        GroupBox1.TabIndex = 8
        GroupBox1.TabStop = False
        '
        'ckbIRS
        '
        Me.ckbIRS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbIRS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbIRS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbIRS.Location = New System.Drawing.Point(6, 15)
        Me.ckbIRS.Name = "ckbIRS"
        Me.ckbIRS.Size = New System.Drawing.Size(187, 24)
        Me.ckbIRS.TabIndex = 1
        Me.ckbIRS.Text = "Desconta para o I.R.S."
        '
        'ckbSS
        '
        Me.ckbSS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbSS.Location = New System.Drawing.Point(216, 15)
        Me.ckbSS.Name = "ckbSS"
        Me.ckbSS.Size = New System.Drawing.Size(188, 24)
        Me.ckbSS.TabIndex = 1
        Me.ckbSS.Text = "Desconta para a Seg. Social"
        '
        'ckbADSE
        '
        Me.ckbADSE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbADSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbADSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbADSE.Location = New System.Drawing.Point(216, 47)
        Me.ckbADSE.Name = "ckbADSE"
        Me.ckbADSE.Size = New System.Drawing.Size(188, 24)
        Me.ckbADSE.TabIndex = 1
        Me.ckbADSE.Text = "Desconta para a A.D.S.E."
        '
        'ckbCGA
        '
        Me.ckbCGA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbCGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbCGA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbCGA.Location = New System.Drawing.Point(6, 46)
        Me.ckbCGA.Name = "ckbCGA"
        Me.ckbCGA.Size = New System.Drawing.Size(187, 24)
        Me.ckbCGA.TabIndex = 1
        Me.ckbCGA.Text = "Desconta para a C.G.A."
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(77, 23)
        Label3.TabIndex = 4
        Label3.Text = "Abreviatura"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(6, 19)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(77, 23)
        Label5.TabIndex = 3
        Label5.Text = "Rubrica"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(7, 43)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(77, 23)
        Label6.TabIndex = 4
        Label6.Text = " Designação"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(227, 19)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(64, 23)
        Label7.TabIndex = 3
        Label7.Text = "Org. Soc."
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(435, 365)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(86, 3)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(343, 20)
        Me.txtNome.TabIndex = 6
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 375.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(19, 9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(448, 93)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.FlowLayoutPanel1.Controls.Add(Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtRubrica)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(442, 24)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtRubrica
        '
        Me.txtRubrica.AllowDrag = False
        Me.txtRubrica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtRubrica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRubrica.ForeColor = System.Drawing.Color.DimGray
        Me.txtRubrica.Location = New System.Drawing.Point(84, 0)
        Me.txtRubrica.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtRubrica.MaxLength = 6
        Me.txtRubrica.Name = "txtRubrica"
        Me.txtRubrica.ReadOnly = True
        Me.txtRubrica.Size = New System.Drawing.Size(185, 20)
        Me.txtRubrica.TabIndex = 5
        Me.txtRubrica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.FlowLayoutPanel2.Controls.Add(Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNome)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 33)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(442, 24)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.FlowLayoutPanel3.Controls.Add(Label3)
        Me.FlowLayoutPanel3.Controls.Add(Me.txtAbreviatura)
        Me.FlowLayoutPanel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 63)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(442, 27)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'txtAbreviatura
        '
        Me.txtAbreviatura.AllowDrag = False
        Me.txtAbreviatura.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAbreviatura.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbreviatura.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbreviatura.Location = New System.Drawing.Point(86, 3)
        Me.txtAbreviatura.MaxLength = 255
        Me.txtAbreviatura.Name = "txtAbreviatura"
        Me.txtAbreviatura.Size = New System.Drawing.Size(185, 20)
        Me.txtAbreviatura.TabIndex = 6
        '
        'txtPOCD
        '
        Me.txtPOCD.AllowDrag = False
        Me.txtPOCD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPOCD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPOCD.ForeColor = System.Drawing.Color.DimGray
        Me.txtPOCD.Location = New System.Drawing.Point(90, 72)
        Me.txtPOCD.MaxLength = 50
        Me.txtPOCD.Name = "txtPOCD"
        Me.txtPOCD.Size = New System.Drawing.Size(135, 20)
        Me.txtPOCD.TabIndex = 0
        Me.txtPOCD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPOCD, "Conta POC")
        '
        'txtRubricaOrgSociais
        '
        Me.txtRubricaOrgSociais.AllowDrag = False
        Me.txtRubricaOrgSociais.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtRubricaOrgSociais.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRubricaOrgSociais.ForeColor = System.Drawing.Color.DimGray
        Me.txtRubricaOrgSociais.Location = New System.Drawing.Point(298, 19)
        Me.txtRubricaOrgSociais.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRubricaOrgSociais.MaxLength = 100
        Me.txtRubricaOrgSociais.Name = "txtRubricaOrgSociais"
        Me.txtRubricaOrgSociais.Size = New System.Drawing.Size(135, 20)
        Me.txtRubricaOrgSociais.TabIndex = 5
        Me.txtRubricaOrgSociais.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRubricaOrgSociais, "Rubrica para Orgão Sociais")
        '
        'txtPOCOrgaosSociais
        '
        Me.txtPOCOrgaosSociais.AllowDrag = False
        Me.txtPOCOrgaosSociais.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPOCOrgaosSociais.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPOCOrgaosSociais.ForeColor = System.Drawing.Color.DimGray
        Me.txtPOCOrgaosSociais.Location = New System.Drawing.Point(298, 71)
        Me.txtPOCOrgaosSociais.MaxLength = 50
        Me.txtPOCOrgaosSociais.Name = "txtPOCOrgaosSociais"
        Me.txtPOCOrgaosSociais.Size = New System.Drawing.Size(135, 20)
        Me.txtPOCOrgaosSociais.TabIndex = 0
        Me.txtPOCOrgaosSociais.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPOCOrgaosSociais, "Conta POC para Orgão Sociais")
        '
        'chkTxReducao
        '
        Me.chkTxReducao.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTxReducao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxReducao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTxReducao.Location = New System.Drawing.Point(13, 224)
        Me.chkTxReducao.Name = "chkTxReducao"
        Me.chkTxReducao.Size = New System.Drawing.Size(411, 24)
        Me.chkTxReducao.TabIndex = 1
        Me.chkTxReducao.Text = "Contabilizar para efeitos de Taxa de Redução Salarial"
        '
        'lblPOC
        '
        Me.lblPOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPOC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblPOC.Location = New System.Drawing.Point(9, 71)
        Me.lblPOC.Name = "lblPOC"
        Me.lblPOC.Size = New System.Drawing.Size(78, 23)
        Me.lblPOC.TabIndex = 0
        Me.lblPOC.Text = "Conta POC"
        Me.lblPOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBAlternativa
        '
        Me.GBAlternativa.Controls.Add(Me.txtPOCOrgaosSociais)
        Me.GBAlternativa.Controls.Add(Me.Label8)
        Me.GBAlternativa.Controls.Add(Label7)
        Me.GBAlternativa.Controls.Add(Me.txtRubricaOrgSociais)
        Me.GBAlternativa.Controls.Add(Me.txtNomeAlternativo)
        Me.GBAlternativa.Controls.Add(Label6)
        Me.GBAlternativa.Controls.Add(Me.txtRubricaAlternativa)
        Me.GBAlternativa.Controls.Add(Label5)
        Me.GBAlternativa.Controls.Add(Me.lblPOC)
        Me.GBAlternativa.Controls.Add(Me.txtPOCD)
        Me.GBAlternativa.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBAlternativa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBAlternativa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBAlternativa.Location = New System.Drawing.Point(9, 257)
        Me.GBAlternativa.Name = "GBAlternativa"
        Me.GBAlternativa.Size = New System.Drawing.Size(449, 98)
        Me.GBAlternativa.TabIndex = 9
        Me.GBAlternativa.TabStop = False
        Me.GBAlternativa.Text = " Configuração Alternativa"
        Me.GBAlternativa.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(230, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Org. Soc."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNomeAlternativo
        '
        Me.txtNomeAlternativo.AllowDrag = False
        Me.txtNomeAlternativo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNomeAlternativo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeAlternativo.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeAlternativo.Location = New System.Drawing.Point(90, 46)
        Me.txtNomeAlternativo.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNomeAlternativo.MaxLength = 255
        Me.txtNomeAlternativo.Name = "txtNomeAlternativo"
        Me.txtNomeAlternativo.Size = New System.Drawing.Size(343, 20)
        Me.txtNomeAlternativo.TabIndex = 6
        '
        'txtRubricaAlternativa
        '
        Me.txtRubricaAlternativa.AllowDrag = False
        Me.txtRubricaAlternativa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtRubricaAlternativa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRubricaAlternativa.ForeColor = System.Drawing.Color.DimGray
        Me.txtRubricaAlternativa.Location = New System.Drawing.Point(90, 19)
        Me.txtRubricaAlternativa.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRubricaAlternativa.MaxLength = 100
        Me.txtRubricaAlternativa.Name = "txtRubricaAlternativa"
        Me.txtRubricaAlternativa.Size = New System.Drawing.Size(135, 20)
        Me.txtRubricaAlternativa.TabIndex = 5
        Me.txtRubricaAlternativa.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'chkIRT
        '
        Me.chkIRT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIRT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIRT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkIRT.Location = New System.Drawing.Point(5, 79)
        Me.chkIRT.Name = "chkIRT"
        Me.chkIRT.Size = New System.Drawing.Size(187, 24)
        Me.chkIRT.TabIndex = 1
        Me.chkIRT.Text = "Desconta para o I.R.T."
        '
        'chkINSS
        '
        Me.chkINSS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkINSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkINSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkINSS.Location = New System.Drawing.Point(215, 79)
        Me.chkINSS.Name = "chkINSS"
        Me.chkINSS.Size = New System.Drawing.Size(188, 24)
        Me.chkINSS.TabIndex = 1
        Me.chkINSS.Text = "Desconta para o INSS"
        '
        'JEditarRubricaDesconto
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.GBAlternativa)
        Me.Controls.Add(Me.chkTxReducao)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(467, 401)
        Me.Text = "EDITAR RUBRICAS / DESCONTOS"
        GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.GBAlternativa.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtRubrica As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbSS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbADSE As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbCGA As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbIRS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtAbreviatura As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkTxReducao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtPOCD As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblPOC As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GBAlternativa As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtNomeAlternativo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtRubricaAlternativa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPOCOrgaosSociais As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtRubricaOrgSociais As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkINSS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkIRT As Gizmox.WebGUI.Forms.CheckBox
End Class
