<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JCGA
  Inherits InovarMais.Core.Web.FormBase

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
    Dim lblInicio As Gizmox.WebGUI.Forms.Label
    Dim lblTermo As Gizmox.WebGUI.Forms.Label
    Dim Label1 As Gizmox.WebGUI.Forms.Label
    Dim Label2 As Gizmox.WebGUI.Forms.Label
    Dim Label3 As Gizmox.WebGUI.Forms.Label
    Dim Label5 As Gizmox.WebGUI.Forms.Label
    Dim Label6 As Gizmox.WebGUI.Forms.Label
    Dim Label7 As Gizmox.WebGUI.Forms.Label
    Dim Label9 As Gizmox.WebGUI.Forms.Label
    Dim Label10 As Gizmox.WebGUI.Forms.Label
    Dim Label11 As Gizmox.WebGUI.Forms.Label
    Dim Label12 As Gizmox.WebGUI.Forms.Label
    Dim Label13 As Gizmox.WebGUI.Forms.Label
    Dim Label14 As Gizmox.WebGUI.Forms.Label
    Dim Label15 As Gizmox.WebGUI.Forms.Label
    Dim Label16 As Gizmox.WebGUI.Forms.Label
    Dim Label17 As Gizmox.WebGUI.Forms.Label
    Dim Label18 As Gizmox.WebGUI.Forms.Label
    Dim Label19 As Gizmox.WebGUI.Forms.Label
    Dim Label20 As Gizmox.WebGUI.Forms.Label
    Me.lbDiferencas = New Gizmox.WebGUI.Forms.Label()
    Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
    Me.txtRemuneracao111 = New TextBoxComVirgula()
    Me.txtRemuneracao242 = New TextBoxComVirgula()
    Me.txtRemuneracao = New TextBoxComVirgula()
    Me.btCorrigirVencimento = New Gizmox.WebGUI.Forms.Button()
    Me.txtRemuneracao123 = New TextBoxComVirgula()
    Me.txtDataEfeito = New Gizmox.WebGUI.Forms.MaskedTextBox()
    Me.lblAno = New Gizmox.WebGUI.Forms.Label()
    Me.txtHP = New TextBoxComVirgula()
    Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
    Me.txtHC = New TextBoxComVirgula()
    Me.txtNCGA = New Gizmox.WebGUI.Forms.TextBox()
    Me.txtDias = New TextBoxComVirgula()
    Me.txtQuota111 = New TextBoxComVirgula()
    Me.txtContribuicao111 = New TextBoxComVirgula()
    Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
    Me.Label8 = New Gizmox.WebGUI.Forms.Label()
    Me.cmbCodigo = New Gizmox.WebGUI.Forms.ComboBox()
    Me.cmbMovimento = New Gizmox.WebGUI.Forms.ComboBox()
    Me.txtCategoria = New Gizmox.WebGUI.Forms.TextBox()
    Me.GBFF111 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.GBFF242 = New Gizmox.WebGUI.Forms.GroupBox()
    Me.txtQuota242 = New TextBoxComVirgula()
    Me.txtContribuicao242 = New TextBoxComVirgula()
    Me.gbFinal = New Gizmox.WebGUI.Forms.GroupBox()
    Me.txtQuota = New TextBoxComVirgula()
    Me.txtContribuicao = New TextBoxComVirgula()
    Me.txtQuota123 = New TextBoxComVirgula()
    Me.txtContribuicao123 = New TextBoxComVirgula()
    Me.GBFF123 = New Gizmox.WebGUI.Forms.GroupBox()
    lblInicio = New Gizmox.WebGUI.Forms.Label()
    lblTermo = New Gizmox.WebGUI.Forms.Label()
    Label1 = New Gizmox.WebGUI.Forms.Label()
    Label2 = New Gizmox.WebGUI.Forms.Label()
    Label3 = New Gizmox.WebGUI.Forms.Label()
    Label5 = New Gizmox.WebGUI.Forms.Label()
    Label6 = New Gizmox.WebGUI.Forms.Label()
    Label7 = New Gizmox.WebGUI.Forms.Label()
    Label9 = New Gizmox.WebGUI.Forms.Label()
    Label10 = New Gizmox.WebGUI.Forms.Label()
    Label11 = New Gizmox.WebGUI.Forms.Label()
    Label12 = New Gizmox.WebGUI.Forms.Label()
    Label13 = New Gizmox.WebGUI.Forms.Label()
    Label14 = New Gizmox.WebGUI.Forms.Label()
    Label15 = New Gizmox.WebGUI.Forms.Label()
    Label16 = New Gizmox.WebGUI.Forms.Label()
    Label17 = New Gizmox.WebGUI.Forms.Label()
    Label18 = New Gizmox.WebGUI.Forms.Label()
    Label19 = New Gizmox.WebGUI.Forms.Label()
    Label20 = New Gizmox.WebGUI.Forms.Label()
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
    lblInicio.Location = New System.Drawing.Point(13, 36)
    lblInicio.Name = "lblInicio"
    lblInicio.Size = New System.Drawing.Size(49, 18)
    lblInicio.TabIndex = 0
    lblInicio.Text = "Nome"
    lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTermo
    '
    lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    lblTermo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    lblTermo.Location = New System.Drawing.Point(13, 68)
    lblTermo.Name = "lblTermo"
    lblTermo.Size = New System.Drawing.Size(49, 18)
    lblTermo.TabIndex = 0
    lblTermo.Text = "Código"
    lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label1
    '
    Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label1.Location = New System.Drawing.Point(395, 67)
    Label1.Name = "Label1"
    Label1.Size = New System.Drawing.Size(72, 18)
    Label1.TabIndex = 0
    Label1.Text = "Data Efeito"
    Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label2
    '
    Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label2.Location = New System.Drawing.Point(14, 98)
    Label2.Name = "Label2"
    Label2.Size = New System.Drawing.Size(42, 18)
    Label2.TabIndex = 0
    Label2.Text = "Mov."
    Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label3
    '
    Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label3.Location = New System.Drawing.Point(118, 98)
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
    Label5.Location = New System.Drawing.Point(12, 22)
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
    Label6.Location = New System.Drawing.Point(216, 22)
    Label6.Name = "Label6"
    Label6.Size = New System.Drawing.Size(42, 18)
    Label6.TabIndex = 0
    Label6.Text = "Quota"
    Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label7
    '
    Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label7.Location = New System.Drawing.Point(366, 22)
    Label7.Name = "Label7"
    Label7.Size = New System.Drawing.Size(82, 18)
    Label7.TabIndex = 0
    Label7.Text = "Contribuição"
    Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label9
    '
    Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label9.Location = New System.Drawing.Point(199, 98)
    Label9.Name = "Label9"
    Label9.Size = New System.Drawing.Size(35, 18)
    Label9.TabIndex = 0
    Label9.Text = "H. P."
    Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label10
    '
    Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label10.Location = New System.Drawing.Point(267, 98)
    Label10.Name = "Label10"
    Label10.Size = New System.Drawing.Size(34, 18)
    Label10.TabIndex = 0
    Label10.Text = "H. C."
    Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label11
    '
    Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label11.Location = New System.Drawing.Point(342, 98)
    Label11.Name = "Label11"
    Label11.Size = New System.Drawing.Size(62, 18)
    Label11.TabIndex = 0
    Label11.Text = "Categoria"
    Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label12
    '
    Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label12.Location = New System.Drawing.Point(12, 22)
    Label12.Name = "Label12"
    Label12.Size = New System.Drawing.Size(92, 18)
    Label12.TabIndex = 0
    Label12.Text = "Remuneração"
    Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label13
    '
    Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label13.Location = New System.Drawing.Point(216, 22)
    Label13.Name = "Label13"
    Label13.Size = New System.Drawing.Size(42, 18)
    Label13.TabIndex = 0
    Label13.Text = "Quota"
    Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label14
    '
    Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label14.Location = New System.Drawing.Point(366, 22)
    Label14.Name = "Label14"
    Label14.Size = New System.Drawing.Size(82, 18)
    Label14.TabIndex = 0
    Label14.Text = "Contribuição"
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
    Label15.Text = "Remuneração"
    Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label16
    '
    Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label16.Location = New System.Drawing.Point(216, 22)
    Label16.Name = "Label16"
    Label16.Size = New System.Drawing.Size(42, 18)
    Label16.TabIndex = 0
    Label16.Text = "Quota"
    Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label17
    '
    Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label17.Location = New System.Drawing.Point(366, 22)
    Label17.Name = "Label17"
    Label17.Size = New System.Drawing.Size(82, 18)
    Label17.TabIndex = 0
    Label17.Text = "Contribuição"
    Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label18
    '
    Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label18.Location = New System.Drawing.Point(12, 22)
    Label18.Name = "Label18"
    Label18.Size = New System.Drawing.Size(92, 18)
    Label18.TabIndex = 0
    Label18.Text = "Remuneração"
    Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label19
    '
    Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label19.Location = New System.Drawing.Point(216, 22)
    Label19.Name = "Label19"
    Label19.Size = New System.Drawing.Size(42, 18)
    Label19.TabIndex = 0
    Label19.Text = "Quota"
    Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label20
    '
    Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label20.Location = New System.Drawing.Point(366, 22)
    Label20.Name = "Label20"
    Label20.Size = New System.Drawing.Size(82, 18)
    Label20.TabIndex = 0
    Label20.Text = "Contribuição"
    Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbDiferencas
    '
    Me.lbDiferencas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbDiferencas.ForeColor = System.Drawing.Color.Red
    Me.lbDiferencas.Location = New System.Drawing.Point(12, 50)
    Me.lbDiferencas.Name = "lbDiferencas"
    Me.lbDiferencas.Size = New System.Drawing.Size(487, 18)
    Me.lbDiferencas.TabIndex = 0
    Me.lbDiferencas.Text = "D"
    Me.lbDiferencas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'BtGravar
    '
    Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.BtGravar.BackColor = System.Drawing.Color.White
    Me.BtGravar.CustomTemplate = "BtGravar_Style"
    Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.BtGravar.Location = New System.Drawing.Point(526, 362)
    Me.BtGravar.Name = "BtGravar"
    Me.BtGravar.Size = New System.Drawing.Size(23, 25)
    Me.BtGravar.TabIndex = 0
    Me.BtGravar.Text = "G"
    Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
    '
    'txtRemuneracao111
    '
    Me.txtRemuneracao111.AllowDrag = False
    Me.txtRemuneracao111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtRemuneracao111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtRemuneracao111.ForeColor = System.Drawing.Color.DimGray
    Me.txtRemuneracao111.Location = New System.Drawing.Point(105, 22)
    Me.txtRemuneracao111.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtRemuneracao111.MaxLength = 9
    Me.txtRemuneracao111.Name = "txtRemuneracao111"
    Me.txtRemuneracao111.Size = New System.Drawing.Size(74, 20)
    Me.txtRemuneracao111.TabIndex = 0
    Me.txtRemuneracao111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    Me.ToolTip1.SetToolTip(Me.txtRemuneracao111, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
    '
    'txtRemuneracao242
    '
    Me.txtRemuneracao242.AllowDrag = False
    Me.txtRemuneracao242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtRemuneracao242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtRemuneracao242.ForeColor = System.Drawing.Color.DimGray
    Me.txtRemuneracao242.Location = New System.Drawing.Point(105, 22)
    Me.txtRemuneracao242.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtRemuneracao242.MaxLength = 9
    Me.txtRemuneracao242.Name = "txtRemuneracao242"
    Me.txtRemuneracao242.Size = New System.Drawing.Size(74, 20)
    Me.txtRemuneracao242.TabIndex = 0
    Me.txtRemuneracao242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    Me.ToolTip1.SetToolTip(Me.txtRemuneracao242, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
    '
    'txtRemuneracao
    '
    Me.txtRemuneracao.AllowDrag = False
    Me.txtRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtRemuneracao.ForeColor = System.Drawing.Color.DimGray
    Me.txtRemuneracao.Location = New System.Drawing.Point(105, 22)
    Me.txtRemuneracao.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtRemuneracao.MaxLength = 9
    Me.txtRemuneracao.Name = "txtRemuneracao"
    Me.txtRemuneracao.Size = New System.Drawing.Size(74, 20)
    Me.txtRemuneracao.TabIndex = 0
    Me.txtRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    Me.ToolTip1.SetToolTip(Me.txtRemuneracao, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
    '
    'btCorrigirVencimento
    '
    Me.btCorrigirVencimento.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.btCorrigirVencimento.BackColor = System.Drawing.Color.White
    Me.btCorrigirVencimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btCorrigirVencimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btCorrigirVencimento.Location = New System.Drawing.Point(504, 48)
    Me.btCorrigirVencimento.Name = "btCorrigirVencimento"
    Me.btCorrigirVencimento.Size = New System.Drawing.Size(19, 21)
    Me.btCorrigirVencimento.TabIndex = 0
    Me.btCorrigirVencimento.Text = "R"
    Me.ToolTip1.SetToolTip(Me.btCorrigirVencimento, "Rectificar Diferença")
    Me.btCorrigirVencimento.Visible = False
    '
    'txtRemuneracao123
    '
    Me.txtRemuneracao123.AllowDrag = False
    Me.txtRemuneracao123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtRemuneracao123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtRemuneracao123.ForeColor = System.Drawing.Color.DimGray
    Me.txtRemuneracao123.Location = New System.Drawing.Point(105, 22)
    Me.txtRemuneracao123.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtRemuneracao123.MaxLength = 9
    Me.txtRemuneracao123.Name = "txtRemuneracao123"
    Me.txtRemuneracao123.Size = New System.Drawing.Size(74, 20)
    Me.txtRemuneracao123.TabIndex = 0
    Me.txtRemuneracao123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    Me.ToolTip1.SetToolTip(Me.txtRemuneracao123, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
    '
    'txtDataEfeito
    '
    Me.txtDataEfeito.AllowDrag = False
    Me.txtDataEfeito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtDataEfeito.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtDataEfeito.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
    Me.txtDataEfeito.CustomStyle = "Masked"
    Me.txtDataEfeito.ForeColor = System.Drawing.Color.DimGray
    Me.txtDataEfeito.Location = New System.Drawing.Point(474, 68)
    Me.txtDataEfeito.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtDataEfeito.Mask = "##-##-####"
    Me.txtDataEfeito.Name = "txtDataEfeito"
    Me.txtDataEfeito.Size = New System.Drawing.Size(74, 20)
    Me.txtDataEfeito.TabIndex = 3
    Me.txtDataEfeito.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'lblAno
    '
    Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
    Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.lblAno.Location = New System.Drawing.Point(409, 4)
    Me.lblAno.Name = "lblAno"
    Me.lblAno.Size = New System.Drawing.Size(42, 23)
    Me.lblAno.TabIndex = 0
    Me.lblAno.Text = "NCGA"
    Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtHP
    '
    Me.txtHP.AllowDrag = False
    Me.txtHP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtHP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtHP.ForeColor = System.Drawing.Color.DimGray
    Me.txtHP.Location = New System.Drawing.Point(233, 98)
    Me.txtHP.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtHP.MaxLength = 4
    Me.txtHP.Name = "txtHP"
    Me.txtHP.Size = New System.Drawing.Size(32, 20)
    Me.txtHP.TabIndex = 0
    Me.txtHP.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtNome
    '
    Me.txtNome.AllowDrag = False
    Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtNome.Enabled = False
    Me.txtNome.ForeColor = System.Drawing.Color.DimGray
    Me.txtNome.Location = New System.Drawing.Point(72, 36)
    Me.txtNome.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
    Me.txtNome.Name = "txtNome"
    Me.txtNome.ReadOnly = True
    Me.txtNome.Size = New System.Drawing.Size(476, 20)
    Me.txtNome.TabIndex = 0
    '
    'txtHC
    '
    Me.txtHC.AllowDrag = False
    Me.txtHC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtHC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtHC.ForeColor = System.Drawing.Color.DimGray
    Me.txtHC.Location = New System.Drawing.Point(300, 98)
    Me.txtHC.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtHC.MaxLength = 4
    Me.txtHC.Name = "txtHC"
    Me.txtHC.Size = New System.Drawing.Size(32, 20)
    Me.txtHC.TabIndex = 0
    Me.txtHC.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtNCGA
    '
    Me.txtNCGA.AllowDrag = False
    Me.txtNCGA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtNCGA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtNCGA.ForeColor = System.Drawing.Color.DimGray
    Me.txtNCGA.Location = New System.Drawing.Point(454, 7)
    Me.txtNCGA.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtNCGA.MaxLength = 7
    Me.txtNCGA.Name = "txtNCGA"
    Me.txtNCGA.Size = New System.Drawing.Size(94, 20)
    Me.txtNCGA.TabIndex = 0
    Me.txtNCGA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtDias
    '
    Me.txtDias.AllowDrag = False
    Me.txtDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtDias.ForeColor = System.Drawing.Color.DimGray
    Me.txtDias.Location = New System.Drawing.Point(150, 98)
    Me.txtDias.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtDias.MaxLength = 7
    Me.txtDias.Name = "txtDias"
    Me.txtDias.Size = New System.Drawing.Size(45, 20)
    Me.txtDias.TabIndex = 0
    Me.txtDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtQuota111
    '
    Me.txtQuota111.AllowDrag = False
    Me.txtQuota111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtQuota111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtQuota111.Enabled = False
    Me.txtQuota111.ForeColor = System.Drawing.Color.DimGray
    Me.txtQuota111.Location = New System.Drawing.Point(264, 22)
    Me.txtQuota111.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtQuota111.MaxLength = 8
    Me.txtQuota111.Name = "txtQuota111"
    Me.txtQuota111.ReadOnly = True
    Me.txtQuota111.Size = New System.Drawing.Size(74, 20)
    Me.txtQuota111.TabIndex = 0
    Me.txtQuota111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'txtContribuicao111
    '
    Me.txtContribuicao111.AllowDrag = False
    Me.txtContribuicao111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtContribuicao111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtContribuicao111.Enabled = False
    Me.txtContribuicao111.ForeColor = System.Drawing.Color.DimGray
    Me.txtContribuicao111.Location = New System.Drawing.Point(449, 22)
    Me.txtContribuicao111.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtContribuicao111.MaxLength = 8
    Me.txtContribuicao111.Name = "txtContribuicao111"
    Me.txtContribuicao111.ReadOnly = True
    Me.txtContribuicao111.Size = New System.Drawing.Size(74, 20)
    Me.txtContribuicao111.TabIndex = 0
    Me.txtContribuicao111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'txtProcesso
    '
    Me.txtProcesso.AllowDrag = False
    Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
    Me.txtProcesso.Location = New System.Drawing.Point(72, 10)
    Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtProcesso.MaxLength = 7
    Me.txtProcesso.Name = "txtProcesso"
    Me.txtProcesso.Size = New System.Drawing.Size(68, 20)
    Me.txtProcesso.TabIndex = 0
    Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'Label8
    '
    Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
    Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.Label8.Location = New System.Drawing.Point(13, 7)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(67, 23)
    Me.Label8.TabIndex = 0
    Me.Label8.Text = "Processo"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmbCodigo
    '
    Me.cmbCodigo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.cmbCodigo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.cmbCodigo.DropDownWidth = 350
    Me.cmbCodigo.Location = New System.Drawing.Point(72, 64)
    Me.cmbCodigo.MaxDropDownItems = 20
    Me.cmbCodigo.Name = "cmbCodigo"
    Me.cmbCodigo.Size = New System.Drawing.Size(317, 21)
    Me.cmbCodigo.TabIndex = 1
    '
    'cmbMovimento
    '
    Me.cmbMovimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.cmbMovimento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
    Me.cmbMovimento.Location = New System.Drawing.Point(72, 98)
    Me.cmbMovimento.Name = "cmbMovimento"
    Me.cmbMovimento.Size = New System.Drawing.Size(40, 21)
    Me.cmbMovimento.TabIndex = 1
    '
    'txtCategoria
    '
    Me.txtCategoria.AllowDrag = False
    Me.txtCategoria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtCategoria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtCategoria.ForeColor = System.Drawing.Color.DimGray
    Me.txtCategoria.Location = New System.Drawing.Point(409, 98)
    Me.txtCategoria.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtCategoria.MaxLength = 25
    Me.txtCategoria.Name = "txtCategoria"
    Me.txtCategoria.Size = New System.Drawing.Size(139, 20)
    Me.txtCategoria.TabIndex = 0
    '
    'GBFF111
    '
    Me.GBFF111.Controls.Add(Label5)
    Me.GBFF111.Controls.Add(Me.txtRemuneracao111)
    Me.GBFF111.Controls.Add(Me.txtQuota111)
    Me.GBFF111.Controls.Add(Me.txtContribuicao111)
    Me.GBFF111.Controls.Add(Label6)
    Me.GBFF111.Controls.Add(Label7)
    Me.GBFF111.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GBFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GBFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.GBFF111.Location = New System.Drawing.Point(12, 128)
    Me.GBFF111.Name = "GBFF111"
    Me.GBFF111.Size = New System.Drawing.Size(537, 49)
    Me.GBFF111.TabIndex = 4
    Me.GBFF111.TabStop = False
    Me.GBFF111.Text = " Fonte Financiamento 111"
    '
    'GBFF242
    '
    Me.GBFF242.Controls.Add(Label12)
    Me.GBFF242.Controls.Add(Me.txtRemuneracao242)
    Me.GBFF242.Controls.Add(Me.txtQuota242)
    Me.GBFF242.Controls.Add(Me.txtContribuicao242)
    Me.GBFF242.Controls.Add(Label13)
    Me.GBFF242.Controls.Add(Label14)
    Me.GBFF242.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GBFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GBFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.GBFF242.Location = New System.Drawing.Point(12, 230)
    Me.GBFF242.Name = "GBFF242"
    Me.GBFF242.Size = New System.Drawing.Size(537, 49)
    Me.GBFF242.TabIndex = 4
    Me.GBFF242.TabStop = False
    Me.GBFF242.Text = " Fonte Financiamento 242"
    '
    'txtQuota242
    '
    Me.txtQuota242.AllowDrag = False
    Me.txtQuota242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtQuota242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtQuota242.Enabled = False
    Me.txtQuota242.ForeColor = System.Drawing.Color.DimGray
    Me.txtQuota242.Location = New System.Drawing.Point(264, 22)
    Me.txtQuota242.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtQuota242.MaxLength = 8
    Me.txtQuota242.Name = "txtQuota242"
    Me.txtQuota242.ReadOnly = True
    Me.txtQuota242.Size = New System.Drawing.Size(74, 20)
    Me.txtQuota242.TabIndex = 0
    Me.txtQuota242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'txtContribuicao242
    '
    Me.txtContribuicao242.AllowDrag = False
    Me.txtContribuicao242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtContribuicao242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtContribuicao242.Enabled = False
    Me.txtContribuicao242.ForeColor = System.Drawing.Color.DimGray
    Me.txtContribuicao242.Location = New System.Drawing.Point(449, 22)
    Me.txtContribuicao242.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtContribuicao242.MaxLength = 8
    Me.txtContribuicao242.Name = "txtContribuicao242"
    Me.txtContribuicao242.ReadOnly = True
    Me.txtContribuicao242.Size = New System.Drawing.Size(74, 20)
    Me.txtContribuicao242.TabIndex = 0
    Me.txtContribuicao242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'gbFinal
    '
    Me.gbFinal.Controls.Add(Me.btCorrigirVencimento)
    Me.gbFinal.Controls.Add(Me.lbDiferencas)
    Me.gbFinal.Controls.Add(Label15)
    Me.gbFinal.Controls.Add(Me.txtRemuneracao)
    Me.gbFinal.Controls.Add(Me.txtQuota)
    Me.gbFinal.Controls.Add(Me.txtContribuicao)
    Me.gbFinal.Controls.Add(Label16)
    Me.gbFinal.Controls.Add(Label17)
    Me.gbFinal.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.gbFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gbFinal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.gbFinal.Location = New System.Drawing.Point(13, 282)
    Me.gbFinal.Name = "gbFinal"
    Me.gbFinal.Size = New System.Drawing.Size(537, 74)
    Me.gbFinal.TabIndex = 4
    Me.gbFinal.TabStop = False
    Me.gbFinal.Text = " Final"
    '
    'txtQuota
    '
    Me.txtQuota.AllowDrag = False
    Me.txtQuota.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtQuota.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtQuota.Enabled = False
    Me.txtQuota.ForeColor = System.Drawing.Color.DimGray
    Me.txtQuota.Location = New System.Drawing.Point(264, 22)
    Me.txtQuota.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtQuota.MaxLength = 8
    Me.txtQuota.Name = "txtQuota"
    Me.txtQuota.ReadOnly = True
    Me.txtQuota.Size = New System.Drawing.Size(74, 20)
    Me.txtQuota.TabIndex = 0
    Me.txtQuota.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'txtContribuicao
    '
    Me.txtContribuicao.AllowDrag = False
    Me.txtContribuicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtContribuicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtContribuicao.Enabled = False
    Me.txtContribuicao.ForeColor = System.Drawing.Color.DimGray
    Me.txtContribuicao.Location = New System.Drawing.Point(449, 22)
    Me.txtContribuicao.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtContribuicao.MaxLength = 8
    Me.txtContribuicao.Name = "txtContribuicao"
    Me.txtContribuicao.ReadOnly = True
    Me.txtContribuicao.Size = New System.Drawing.Size(74, 20)
    Me.txtContribuicao.TabIndex = 0
    Me.txtContribuicao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'txtQuota123
    '
    Me.txtQuota123.AllowDrag = False
    Me.txtQuota123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtQuota123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtQuota123.Enabled = False
    Me.txtQuota123.ForeColor = System.Drawing.Color.DimGray
    Me.txtQuota123.Location = New System.Drawing.Point(264, 22)
    Me.txtQuota123.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtQuota123.MaxLength = 8
    Me.txtQuota123.Name = "txtQuota123"
    Me.txtQuota123.ReadOnly = True
    Me.txtQuota123.Size = New System.Drawing.Size(74, 20)
    Me.txtQuota123.TabIndex = 0
    Me.txtQuota123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'txtContribuicao123
    '
    Me.txtContribuicao123.AllowDrag = False
    Me.txtContribuicao123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtContribuicao123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtContribuicao123.Enabled = False
    Me.txtContribuicao123.ForeColor = System.Drawing.Color.DimGray
    Me.txtContribuicao123.Location = New System.Drawing.Point(449, 22)
    Me.txtContribuicao123.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 0)
    Me.txtContribuicao123.MaxLength = 8
    Me.txtContribuicao123.Name = "txtContribuicao123"
    Me.txtContribuicao123.ReadOnly = True
    Me.txtContribuicao123.Size = New System.Drawing.Size(74, 20)
    Me.txtContribuicao123.TabIndex = 0
    Me.txtContribuicao123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'GBFF123
    '
    Me.GBFF123.Controls.Add(Label18)
    Me.GBFF123.Controls.Add(Me.txtRemuneracao123)
    Me.GBFF123.Controls.Add(Me.txtQuota123)
    Me.GBFF123.Controls.Add(Me.txtContribuicao123)
    Me.GBFF123.Controls.Add(Label19)
    Me.GBFF123.Controls.Add(Label20)
    Me.GBFF123.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
    Me.GBFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GBFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.GBFF123.Location = New System.Drawing.Point(11, 179)
    Me.GBFF123.Name = "GBFF123"
    Me.GBFF123.Size = New System.Drawing.Size(537, 49)
    Me.GBFF123.TabIndex = 4
    Me.GBFF123.TabStop = False
    Me.GBFF123.Text = " Fonte Financiamento 123_"
    '
    'JCGA
    '
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
    Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.Controls.Add(Me.BtGravar)
    Me.Controls.Add(Me.GBFF123)
    Me.Controls.Add(Me.gbFinal)
    Me.Controls.Add(Me.GBFF242)
    Me.Controls.Add(Me.GBFF111)
    Me.Controls.Add(Me.txtHC)
    Me.Controls.Add(Me.txtHP)
    Me.Controls.Add(Me.txtCategoria)
    Me.Controls.Add(Label11)
    Me.Controls.Add(Label10)
    Me.Controls.Add(Label9)
    Me.Controls.Add(Me.cmbMovimento)
    Me.Controls.Add(Me.cmbCodigo)
    Me.Controls.Add(Me.txtProcesso)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.txtDias)
    Me.Controls.Add(Label3)
    Me.Controls.Add(Me.txtNCGA)
    Me.Controls.Add(Label2)
    Me.Controls.Add(Me.txtNome)
    Me.Controls.Add(Me.txtDataEfeito)
    Me.Controls.Add(Me.lblAno)
    Me.Controls.Add(lblInicio)
    Me.Controls.Add(lblTermo)
    Me.Controls.Add(Label1)
    Me.CustomTemplate = "PopUp"
    Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Size = New System.Drawing.Size(568, 392)
    Me.Text = "FICHEIRO CAIXA GERAL DE APOSENTAÇÕES"
    Me.GBFF111.ResumeLayout(False)
    Me.GBFF242.ResumeLayout(False)
    Me.gbFinal.ResumeLayout(False)
    Me.GBFF123.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
  Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
  Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
  Friend WithEvents txtHP As TextBoxComVirgula
  Friend WithEvents txtDataEfeito As Gizmox.WebGUI.Forms.MaskedTextBox
  Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents txtHC As TextBoxComVirgula
  Friend WithEvents txtNCGA As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents txtDias As TextBoxComVirgula
  Friend WithEvents txtRemuneracao111 As TextBoxComVirgula
  Friend WithEvents txtQuota111 As TextBoxComVirgula
  Friend WithEvents txtContribuicao111 As TextBoxComVirgula
  Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents cmbCodigo As Gizmox.WebGUI.Forms.ComboBox
  Friend WithEvents cmbMovimento As Gizmox.WebGUI.Forms.ComboBox
  Friend WithEvents txtCategoria As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents GBFF111 As Gizmox.WebGUI.Forms.GroupBox
  Friend WithEvents GBFF242 As Gizmox.WebGUI.Forms.GroupBox
  Friend WithEvents txtRemuneracao242 As TextBoxComVirgula
  Friend WithEvents txtQuota242 As TextBoxComVirgula
  Friend WithEvents txtContribuicao242 As TextBoxComVirgula
  Friend WithEvents gbFinal As Gizmox.WebGUI.Forms.GroupBox
  Friend WithEvents txtRemuneracao As TextBoxComVirgula
  Friend WithEvents txtQuota As TextBoxComVirgula
  Friend WithEvents txtContribuicao As TextBoxComVirgula
  Friend WithEvents lbDiferencas As Gizmox.WebGUI.Forms.Label
  Friend WithEvents btCorrigirVencimento As Gizmox.WebGUI.Forms.Button
  Friend WithEvents txtRemuneracao123 As TextBoxComVirgula
  Friend WithEvents txtQuota123 As TextBoxComVirgula
  Friend WithEvents txtContribuicao123 As TextBoxComVirgula
  Friend WithEvents GBFF123 As Gizmox.WebGUI.Forms.GroupBox
End Class
