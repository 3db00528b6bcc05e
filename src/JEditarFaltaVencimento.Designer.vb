<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarFaltaVencimento
    Inherits FormWithAnoLectivo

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
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Me.cmbRC_TaxaParentalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbRC_Parentalidade = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRC_Doenca = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRC_Injustificada = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRC_CGA = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRC_Vencimento = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRC_SR = New Gizmox.WebGUI.Forms.CheckBox()
        Me.cmbRSS_TaxaParentalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbRSS_Doenca = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRSS_Parentalidade = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblTaxaParentalidadeSS = New Gizmox.WebGUI.Forms.Label()
        Me.ckbRSS_Injustificada = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRSS_SS = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRSS_Vencimento = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbRSS_SR = New Gizmox.WebGUI.Forms.CheckBox()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTipoFalta = New Gizmox.WebGUI.Forms.TextBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtCodigoFalta = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkDiasUteis = New Gizmox.WebGUI.Forms.CheckBox()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox1.SuspendLayout()
        GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(72, 23)
        Label1.TabIndex = 3
        Label1.Text = "Código"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(79, 23)
        Label2.TabIndex = 4
        Label2.Text = "Tipo de Falta"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.cmbRC_TaxaParentalidade)
        GroupBox1.Controls.Add(Label3)
        GroupBox1.Controls.Add(Me.ckbRC_Parentalidade)
        GroupBox1.Controls.Add(Me.ckbRC_Doenca)
        GroupBox1.Controls.Add(Me.ckbRC_Injustificada)
        GroupBox1.Controls.Add(Me.ckbRC_CGA)
        GroupBox1.Controls.Add(Me.ckbRC_Vencimento)
        GroupBox1.Controls.Add(Me.ckbRC_SR)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(10, 78)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(275, 170)
        GroupBox1.TabIndex = 8
        GroupBox1.TabStop = False
        GroupBox1.Text = "Regime Convergente"
        '
        'cmbRC_TaxaParentalidade
        '
        Me.cmbRC_TaxaParentalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbRC_TaxaParentalidade.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbRC_TaxaParentalidade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbRC_TaxaParentalidade.Enabled = False
        Me.cmbRC_TaxaParentalidade.Location = New System.Drawing.Point(201, 90)
        Me.cmbRC_TaxaParentalidade.MaxDropDownItems = 10
        Me.cmbRC_TaxaParentalidade.Name = "cmbRC_TaxaParentalidade"
        Me.cmbRC_TaxaParentalidade.Size = New System.Drawing.Size(63, 21)
        Me.cmbRC_TaxaParentalidade.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(162, 89)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(41, 23)
        Label3.TabIndex = 3
        Label3.Text = "Taxa"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckbRC_Parentalidade
        '
        Me.ckbRC_Parentalidade.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRC_Parentalidade.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRC_Parentalidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRC_Parentalidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRC_Parentalidade.Location = New System.Drawing.Point(21, 91)
        Me.ckbRC_Parentalidade.Name = "ckbRC_Parentalidade"
        Me.ckbRC_Parentalidade.Size = New System.Drawing.Size(136, 24)
        Me.ckbRC_Parentalidade.TabIndex = 1
        Me.ckbRC_Parentalidade.Text = "Parentalidade"
        '
        'ckbRC_Doenca
        '
        Me.ckbRC_Doenca.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRC_Doenca.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRC_Doenca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRC_Doenca.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRC_Doenca.Location = New System.Drawing.Point(21, 67)
        Me.ckbRC_Doenca.Name = "ckbRC_Doenca"
        Me.ckbRC_Doenca.Size = New System.Drawing.Size(136, 24)
        Me.ckbRC_Doenca.TabIndex = 1
        Me.ckbRC_Doenca.Text = "Doença"
        '
        'ckbRC_Injustificada
        '
        Me.ckbRC_Injustificada.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRC_Injustificada.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRC_Injustificada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRC_Injustificada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRC_Injustificada.Location = New System.Drawing.Point(21, 117)
        Me.ckbRC_Injustificada.Name = "ckbRC_Injustificada"
        Me.ckbRC_Injustificada.Size = New System.Drawing.Size(137, 24)
        Me.ckbRC_Injustificada.TabIndex = 1
        Me.ckbRC_Injustificada.Text = "Injustificada"
        '
        'ckbRC_CGA
        '
        Me.ckbRC_CGA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRC_CGA.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRC_CGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRC_CGA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRC_CGA.Location = New System.Drawing.Point(21, 140)
        Me.ckbRC_CGA.Name = "ckbRC_CGA"
        Me.ckbRC_CGA.Size = New System.Drawing.Size(137, 24)
        Me.ckbRC_CGA.TabIndex = 1
        Me.ckbRC_CGA.Text = "C.G.A."
        '
        'ckbRC_Vencimento
        '
        Me.ckbRC_Vencimento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRC_Vencimento.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRC_Vencimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRC_Vencimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRC_Vencimento.Location = New System.Drawing.Point(21, 43)
        Me.ckbRC_Vencimento.Name = "ckbRC_Vencimento"
        Me.ckbRC_Vencimento.Size = New System.Drawing.Size(136, 24)
        Me.ckbRC_Vencimento.TabIndex = 1
        Me.ckbRC_Vencimento.Text = "Vencimento"
        '
        'ckbRC_SR
        '
        Me.ckbRC_SR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRC_SR.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRC_SR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRC_SR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRC_SR.Location = New System.Drawing.Point(21, 20)
        Me.ckbRC_SR.Name = "ckbRC_SR"
        Me.ckbRC_SR.Size = New System.Drawing.Size(136, 24)
        Me.ckbRC_SR.TabIndex = 1
        Me.ckbRC_SR.Text = "Subsídio Refeição"
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.cmbRSS_TaxaParentalidade)
        GroupBox2.Controls.Add(Me.ckbRSS_Doenca)
        GroupBox2.Controls.Add(Me.ckbRSS_Parentalidade)
        GroupBox2.Controls.Add(Me.lblTaxaParentalidadeSS)
        GroupBox2.Controls.Add(Me.ckbRSS_Injustificada)
        GroupBox2.Controls.Add(Me.ckbRSS_SS)
        GroupBox2.Controls.Add(Me.ckbRSS_Vencimento)
        GroupBox2.Controls.Add(Me.ckbRSS_SR)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(291, 78)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(275, 170)
        GroupBox2.TabIndex = 8
        GroupBox2.TabStop = False
        GroupBox2.Text = "Regime Segurança Social"
        '
        'cmbRSS_TaxaParentalidade
        '
        Me.cmbRSS_TaxaParentalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbRSS_TaxaParentalidade.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbRSS_TaxaParentalidade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbRSS_TaxaParentalidade.Enabled = False
        Me.cmbRSS_TaxaParentalidade.Location = New System.Drawing.Point(201, 90)
        Me.cmbRSS_TaxaParentalidade.MaxDropDownItems = 10
        Me.cmbRSS_TaxaParentalidade.Name = "cmbRSS_TaxaParentalidade"
        Me.cmbRSS_TaxaParentalidade.Size = New System.Drawing.Size(63, 21)
        Me.cmbRSS_TaxaParentalidade.TabIndex = 1
        Me.cmbRSS_TaxaParentalidade.Visible = False
        '
        'ckbRSS_Doenca
        '
        Me.ckbRSS_Doenca.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRSS_Doenca.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRSS_Doenca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRSS_Doenca.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRSS_Doenca.Location = New System.Drawing.Point(21, 67)
        Me.ckbRSS_Doenca.Name = "ckbRSS_Doenca"
        Me.ckbRSS_Doenca.Size = New System.Drawing.Size(136, 24)
        Me.ckbRSS_Doenca.TabIndex = 1
        Me.ckbRSS_Doenca.Text = "Doença"
        Me.ckbRSS_Doenca.Visible = False
        '
        'ckbRSS_Parentalidade
        '
        Me.ckbRSS_Parentalidade.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRSS_Parentalidade.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRSS_Parentalidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRSS_Parentalidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRSS_Parentalidade.Location = New System.Drawing.Point(21, 91)
        Me.ckbRSS_Parentalidade.Name = "ckbRSS_Parentalidade"
        Me.ckbRSS_Parentalidade.Size = New System.Drawing.Size(136, 24)
        Me.ckbRSS_Parentalidade.TabIndex = 1
        Me.ckbRSS_Parentalidade.Text = "Parentalidade"
        Me.ckbRSS_Parentalidade.Visible = False
        '
        'lblTaxaParentalidadeSS
        '
        Me.lblTaxaParentalidadeSS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxaParentalidadeSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTaxaParentalidadeSS.Location = New System.Drawing.Point(162, 89)
        Me.lblTaxaParentalidadeSS.Name = "lblTaxaParentalidadeSS"
        Me.lblTaxaParentalidadeSS.Size = New System.Drawing.Size(41, 23)
        Me.lblTaxaParentalidadeSS.TabIndex = 3
        Me.lblTaxaParentalidadeSS.Text = "Taxa"
        Me.lblTaxaParentalidadeSS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTaxaParentalidadeSS.Visible = False
        '
        'ckbRSS_Injustificada
        '
        Me.ckbRSS_Injustificada.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRSS_Injustificada.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRSS_Injustificada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRSS_Injustificada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRSS_Injustificada.Location = New System.Drawing.Point(20, 116)
        Me.ckbRSS_Injustificada.Name = "ckbRSS_Injustificada"
        Me.ckbRSS_Injustificada.Size = New System.Drawing.Size(137, 24)
        Me.ckbRSS_Injustificada.TabIndex = 1
        Me.ckbRSS_Injustificada.Text = "Injustificada"
        '
        'ckbRSS_SS
        '
        Me.ckbRSS_SS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRSS_SS.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRSS_SS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRSS_SS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRSS_SS.Location = New System.Drawing.Point(20, 140)
        Me.ckbRSS_SS.Name = "ckbRSS_SS"
        Me.ckbRSS_SS.Size = New System.Drawing.Size(137, 24)
        Me.ckbRSS_SS.TabIndex = 1
        Me.ckbRSS_SS.Text = "Seg. Social"
        '
        'ckbRSS_Vencimento
        '
        Me.ckbRSS_Vencimento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRSS_Vencimento.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRSS_Vencimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRSS_Vencimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRSS_Vencimento.Location = New System.Drawing.Point(21, 43)
        Me.ckbRSS_Vencimento.Name = "ckbRSS_Vencimento"
        Me.ckbRSS_Vencimento.Size = New System.Drawing.Size(136, 24)
        Me.ckbRSS_Vencimento.TabIndex = 1
        Me.ckbRSS_Vencimento.Text = "Vencimento"
        '
        'ckbRSS_SR
        '
        Me.ckbRSS_SR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbRSS_SR.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbRSS_SR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRSS_SR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbRSS_SR.Location = New System.Drawing.Point(21, 20)
        Me.ckbRSS_SR.Name = "ckbRSS_SR"
        Me.ckbRSS_SR.Size = New System.Drawing.Size(136, 24)
        Me.ckbRSS_SR.TabIndex = 1
        Me.ckbRSS_SR.Text = "Subsídio Refeição"
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(543, 254)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'txtF
        '
        Me.txtF.AllowDrag = False
        Me.txtF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtF.Enabled = False
        Me.txtF.ForeColor = System.Drawing.Color.DimGray
        Me.txtF.Location = New System.Drawing.Point(79, 0)
        Me.txtF.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtF.Name = "txtF"
        Me.txtF.ReadOnly = True
        Me.txtF.Size = New System.Drawing.Size(17, 20)
        Me.txtF.TabIndex = 5
        Me.txtF.Text = "F"
        Me.txtF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTipoFalta
        '
        Me.txtTipoFalta.AllowDrag = False
        Me.txtTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtTipoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtTipoFalta.Location = New System.Drawing.Point(88, 3)
        Me.txtTipoFalta.Name = "txtTipoFalta"
        Me.txtTipoFalta.ReadOnly = True
        Me.txtTipoFalta.Size = New System.Drawing.Size(465, 20)
        Me.txtTipoFalta.TabIndex = 6
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 375.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(575, 60)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtF)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtCodigoFalta)
        Me.FlowLayoutPanel1.Controls.Add(Me.chkDiasUteis)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(569, 24)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtCodigoFalta
        '
        Me.txtCodigoFalta.AllowDrag = False
        Me.txtCodigoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoFalta.Location = New System.Drawing.Point(103, 0)
        Me.txtCodigoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtCodigoFalta.MaxLength = 6
        Me.txtCodigoFalta.Name = "txtCodigoFalta"
        Me.txtCodigoFalta.ReadOnly = True
        Me.txtCodigoFalta.Size = New System.Drawing.Size(46, 20)
        Me.txtCodigoFalta.TabIndex = 5
        Me.txtCodigoFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'chkDiasUteis
        '
        Me.chkDiasUteis.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDiasUteis.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkDiasUteis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiasUteis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkDiasUteis.Location = New System.Drawing.Point(169, 0)
        Me.chkDiasUteis.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Me.chkDiasUteis.Name = "chkDiasUteis"
        Me.chkDiasUteis.Size = New System.Drawing.Size(136, 24)
        Me.chkDiasUteis.TabIndex = 1
        Me.chkDiasUteis.Text = "Falta de dias uteis"
        Me.chkDiasUteis.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtTipoFalta)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 33)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(569, 24)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'JEditarFaltaVencimento
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(595, 285)
        Me.Text = "EDITAR FALTAS DESCONTAM EM VENCIMENTOS"
        GroupBox1.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTipoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtCodigoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbRC_CGA As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRC_Vencimento As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRC_SR As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRC_Injustificada As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRSS_Injustificada As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRSS_SS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRSS_Vencimento As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRSS_SR As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRC_Parentalidade As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRC_Doenca As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbRC_TaxaParentalidade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbRSS_TaxaParentalidade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ckbRSS_Doenca As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbRSS_Parentalidade As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblTaxaParentalidadeSS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkDiasUteis As Gizmox.WebGUI.Forms.CheckBox
End Class
