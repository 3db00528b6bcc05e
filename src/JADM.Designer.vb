<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JADM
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
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim lblTermo As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtRemuneracao = New Pessoal.TextBoxComVirgula()
        Me.txtRemuneracao242 = New Pessoal.TextBoxComVirgula()
        Me.txtRemuneracao111 = New Pessoal.TextBoxComVirgula()
        Me.txtRemuneracao123 = New Pessoal.TextBoxComVirgula()
        Me.txtNIPCTransferencia = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTipoMovimento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNUB = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNISS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMesReporte = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAnoReporte = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTransferencia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.gbFinal = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDesconto = New Pessoal.TextBoxComVirgula()
        Me.GBFF242 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDesconto242 = New Pessoal.TextBoxComVirgula()
        Me.GBFF111 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDesconto111 = New Pessoal.TextBoxComVirgula()
        Me.txtNCGA = New Gizmox.WebGUI.Forms.TextBox()
        Me.GBTransferencia = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDataTransferencia = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDesconto123 = New Pessoal.TextBoxComVirgula()
        Me.GBFF123 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.lbDiferencas = New Gizmox.WebGUI.Forms.Label()
        lblInicio = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        lblTermo = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label20 = New Gizmox.WebGUI.Forms.Label()
        Me.gbFinal.SuspendLayout()
        Me.GBFF242.SuspendLayout()
        Me.GBFF111.SuspendLayout()
        Me.GBTransferencia.SuspendLayout()
        Me.GBFF123.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(155, 6)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(39, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Nome"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(612, 36)
        Label11.Name = "lblTermo"
        Label11.Size = New System.Drawing.Size(62, 18)
        Label11.TabIndex = 0
        Label11.Text = "Tipo Mov."
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTermo
        '
        lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTermo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTermo.Location = New System.Drawing.Point(200, 71)
        lblTermo.Name = "Label11"
        lblTermo.Size = New System.Drawing.Size(89, 18)
        lblTermo.TabIndex = 0
        lblTermo.Text = "Transferência"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(10, 37)
        Label17.Name = "Label16"
        Label17.Size = New System.Drawing.Size(61, 18)
        Label17.TabIndex = 0
        Label17.Text = "Nº ADM"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(202, 37)
        Label16.Name = "Label17"
        Label16.Size = New System.Drawing.Size(40, 18)
        Label16.TabIndex = 0
        Label16.Text = "NISS"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(9, 71)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(112, 18)
        Label5.TabIndex = 0
        Label5.Text = "Ano/Mês Reporte"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(9, 22)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(79, 18)
        Label1.TabIndex = 0
        Label1.Text = "Remuneração"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(185, 21)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(58, 18)
        Label2.TabIndex = 0
        Label2.Text = "Desconto"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(12, 20)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(75, 18)
        Label6.TabIndex = 0
        Label6.Text = "Remuneração"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(179, 20)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(52, 18)
        Label7.TabIndex = 0
        Label7.Text = "Desconto"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(11, 20)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(74, 18)
        Label12.TabIndex = 0
        Label12.Text = "Remuneração"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(180, 18)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(52, 18)
        Label13.TabIndex = 0
        Label13.Text = "Desconto"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label18.Location = New System.Drawing.Point(430, 35)
        Label18.Name = "Label10"
        Label18.Size = New System.Drawing.Size(40, 18)
        Label18.TabIndex = 0
        Label18.Text = "NCGA"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(6, 12)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(43, 18)
        Label15.TabIndex = 0
        Label15.Text = "NIPC"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label19.Location = New System.Drawing.Point(158, 12)
        Label19.Name = "Label18"
        Label19.Size = New System.Drawing.Size(40, 18)
        Label19.TabIndex = 0
        Label19.Text = "Data"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(14, 20)
        Label10.Name = "Label19"
        Label10.Size = New System.Drawing.Size(74, 18)
        Label10.TabIndex = 0
        Label10.Text = "Remuneração"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label20.Location = New System.Drawing.Point(177, 20)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(52, 18)
        Label20.TabIndex = 0
        Label20.Text = "Desconto"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(720, 279)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtRemuneracao
        '
        Me.txtRemuneracao.AllowDrag = False
        Me.txtRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao.Location = New System.Drawing.Point(97, 20)
        Me.txtRemuneracao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao.MaxLength = 9
        Me.txtRemuneracao.Name = "txtRemuneracao"
        Me.txtRemuneracao.Size = New System.Drawing.Size(74, 20)
        Me.txtRemuneracao.TabIndex = 0
        Me.txtRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRemuneracao, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtRemuneracao242
        '
        Me.txtRemuneracao242.AllowDrag = False
        Me.txtRemuneracao242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtRemuneracao242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao242.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao242.Location = New System.Drawing.Point(87, 19)
        Me.txtRemuneracao242.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao242.MaxLength = 9
        Me.txtRemuneracao242.Name = "txtRemuneracao242"
        Me.txtRemuneracao242.Size = New System.Drawing.Size(66, 20)
        Me.txtRemuneracao242.TabIndex = 0
        Me.txtRemuneracao242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRemuneracao242, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtRemuneracao111
        '
        Me.txtRemuneracao111.AllowDrag = False
        Me.txtRemuneracao111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtRemuneracao111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao111.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao111.Location = New System.Drawing.Point(88, 20)
        Me.txtRemuneracao111.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao111.MaxLength = 9
        Me.txtRemuneracao111.Name = "txtRemuneracao111"
        Me.txtRemuneracao111.Size = New System.Drawing.Size(66, 20)
        Me.txtRemuneracao111.TabIndex = 0
        Me.txtRemuneracao111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRemuneracao111, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtRemuneracao123
        '
        Me.txtRemuneracao123.AllowDrag = False
        Me.txtRemuneracao123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtRemuneracao123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao123.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao123.Location = New System.Drawing.Point(88, 20)
        Me.txtRemuneracao123.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao123.MaxLength = 9
        Me.txtRemuneracao123.Name = "txtRemuneracao123"
        Me.txtRemuneracao123.Size = New System.Drawing.Size(66, 20)
        Me.txtRemuneracao123.TabIndex = 0
        Me.txtRemuneracao123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRemuneracao123, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtNIPCTransferencia
        '
        Me.txtNIPCTransferencia.AllowDrag = False
        Me.txtNIPCTransferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNIPCTransferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIPCTransferencia.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIPCTransferencia.Location = New System.Drawing.Point(42, 12)
        Me.txtNIPCTransferencia.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNIPCTransferencia.MaxLength = 9
        Me.txtNIPCTransferencia.Name = "txtNIPCTransferencia"
        Me.txtNIPCTransferencia.Size = New System.Drawing.Size(108, 20)
        Me.txtNIPCTransferencia.TabIndex = 0
        Me.txtNIPCTransferencia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(612, 6)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(27, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "NIF"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.Enabled = False
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(196, 6)
        Me.txtNome.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNome.MaxLength = 60
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(379, 20)
        Me.txtNome.TabIndex = 0
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(641, 6)
        Me.txtNIF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNIF.MaxLength = 9
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(102, 20)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(71, 6)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcesso.MaxLength = 7
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(66, 20)
        Me.txtProcesso.TabIndex = 0
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(9, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Processo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTipoMovimento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.Location = New System.Drawing.Point(701, 35)
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(42, 21)
        Me.cmbTipoMovimento.TabIndex = 1
        '
        'txtNUB
        '
        Me.txtNUB.AllowDrag = False
        Me.txtNUB.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNUB.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNUB.ForeColor = System.Drawing.Color.DimGray
        Me.txtNUB.Location = New System.Drawing.Point(71, 37)
        Me.txtNUB.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNUB.MaxLength = 20
        Me.txtNUB.Name = "txtNUB"
        Me.txtNUB.Size = New System.Drawing.Size(126, 20)
        Me.txtNUB.TabIndex = 0
        Me.txtNUB.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNISS
        '
        Me.txtNISS.AllowDrag = False
        Me.txtNISS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNISS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNISS.ForeColor = System.Drawing.Color.DimGray
        Me.txtNISS.Location = New System.Drawing.Point(236, 37)
        Me.txtNISS.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNISS.MaxLength = 11
        Me.txtNISS.Name = "txtNISS"
        Me.txtNISS.Size = New System.Drawing.Size(113, 20)
        Me.txtNISS.TabIndex = 0
        Me.txtNISS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMesReporte
        '
        Me.txtMesReporte.AllowDrag = False
        Me.txtMesReporte.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtMesReporte.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMesReporte.ForeColor = System.Drawing.Color.DimGray
        Me.txtMesReporte.Location = New System.Drawing.Point(158, 69)
        Me.txtMesReporte.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMesReporte.MaxLength = 2
        Me.txtMesReporte.Name = "txtMesReporte"
        Me.txtMesReporte.Size = New System.Drawing.Size(26, 20)
        Me.txtMesReporte.TabIndex = 0
        Me.txtMesReporte.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtAnoReporte
        '
        Me.txtAnoReporte.AllowDrag = False
        Me.txtAnoReporte.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnoReporte.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnoReporte.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnoReporte.Location = New System.Drawing.Point(122, 69)
        Me.txtAnoReporte.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtAnoReporte.MaxLength = 4
        Me.txtAnoReporte.Name = "txtAnoReporte"
        Me.txtAnoReporte.Size = New System.Drawing.Size(35, 20)
        Me.txtAnoReporte.TabIndex = 0
        Me.txtAnoReporte.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbTransferencia
        '
        Me.cmbTransferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTransferencia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransferencia.Location = New System.Drawing.Point(297, 72)
        Me.cmbTransferencia.Name = "cmbTransferencia"
        Me.cmbTransferencia.Size = New System.Drawing.Size(164, 21)
        Me.cmbTransferencia.TabIndex = 1
        '
        'gbFinal
        '
        Me.gbFinal.Controls.Add(Label1)
        Me.gbFinal.Controls.Add(Label2)
        Me.gbFinal.Controls.Add(Me.txtDesconto)
        Me.gbFinal.Controls.Add(Me.txtRemuneracao)
        Me.gbFinal.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFinal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.gbFinal.Location = New System.Drawing.Point(418, 218)
        Me.gbFinal.Name = "gbFinal"
        Me.gbFinal.Size = New System.Drawing.Size(325, 56)
        Me.gbFinal.TabIndex = 4
        Me.gbFinal.TabStop = False
        Me.gbFinal.Text = " Final"
        '
        'txtDesconto
        '
        Me.txtDesconto.AllowDrag = False
        Me.txtDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesconto.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesconto.Location = New System.Drawing.Point(250, 19)
        Me.txtDesconto.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDesconto.MaxLength = 8
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(51, 20)
        Me.txtDesconto.TabIndex = 0
        Me.txtDesconto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GBFF242
        '
        Me.GBFF242.Controls.Add(Label12)
        Me.GBFF242.Controls.Add(Label13)
        Me.GBFF242.Controls.Add(Me.txtRemuneracao242)
        Me.GBFF242.Controls.Add(Me.txtDesconto242)
        Me.GBFF242.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GBFF242.Location = New System.Drawing.Point(6, 225)
        Me.GBFF242.Name = "GBFF242"
        Me.GBFF242.Size = New System.Drawing.Size(304, 49)
        Me.GBFF242.TabIndex = 4
        Me.GBFF242.TabStop = False
        Me.GBFF242.Text = " Fonte Financiamento 242"
        '
        'txtDesconto242
        '
        Me.txtDesconto242.AllowDrag = False
        Me.txtDesconto242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDesconto242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesconto242.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesconto242.Location = New System.Drawing.Point(234, 18)
        Me.txtDesconto242.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDesconto242.MaxLength = 8
        Me.txtDesconto242.Name = "txtDesconto242"
        Me.txtDesconto242.Size = New System.Drawing.Size(50, 20)
        Me.txtDesconto242.TabIndex = 0
        Me.txtDesconto242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GBFF111
        '
        Me.GBFF111.Controls.Add(Me.txtDesconto111)
        Me.GBFF111.Controls.Add(Label6)
        Me.GBFF111.Controls.Add(Label7)
        Me.GBFF111.Controls.Add(Me.txtRemuneracao111)
        Me.GBFF111.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GBFF111.Location = New System.Drawing.Point(6, 108)
        Me.GBFF111.Name = "GBFF111"
        Me.GBFF111.Size = New System.Drawing.Size(304, 49)
        Me.GBFF111.TabIndex = 4
        Me.GBFF111.TabStop = False
        Me.GBFF111.Text = " Fonte Financiamento 111"
        '
        'txtDesconto111
        '
        Me.txtDesconto111.AllowDrag = False
        Me.txtDesconto111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDesconto111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesconto111.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesconto111.Location = New System.Drawing.Point(241, 20)
        Me.txtDesconto111.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDesconto111.MaxLength = 8
        Me.txtDesconto111.Name = "txtDesconto111"
        Me.txtDesconto111.Size = New System.Drawing.Size(50, 20)
        Me.txtDesconto111.TabIndex = 0
        Me.txtDesconto111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNCGA
        '
        Me.txtNCGA.AllowDrag = False
        Me.txtNCGA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNCGA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNCGA.ForeColor = System.Drawing.Color.DimGray
        Me.txtNCGA.Location = New System.Drawing.Point(473, 35)
        Me.txtNCGA.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNCGA.MaxLength = 10
        Me.txtNCGA.Name = "txtNCGA"
        Me.txtNCGA.Size = New System.Drawing.Size(102, 20)
        Me.txtNCGA.TabIndex = 0
        Me.txtNCGA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GBTransferencia
        '
        Me.GBTransferencia.Controls.Add(Me.txtDataTransferencia)
        Me.GBTransferencia.Controls.Add(Me.txtNIPCTransferencia)
        Me.GBTransferencia.Controls.Add(Label15)
        Me.GBTransferencia.Controls.Add(Label19)
        Me.GBTransferencia.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBTransferencia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBTransferencia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GBTransferencia.Location = New System.Drawing.Point(466, 60)
        Me.GBTransferencia.Name = "GBTransferencia"
        Me.GBTransferencia.Size = New System.Drawing.Size(277, 37)
        Me.GBTransferencia.TabIndex = 4
        Me.GBTransferencia.TabStop = False
        Me.GBTransferencia.Visible = False
        '
        'txtDataTransferencia
        '
        Me.txtDataTransferencia.AllowDrag = False
        Me.txtDataTransferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataTransferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataTransferencia.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataTransferencia.CustomStyle = "Masked"
        Me.txtDataTransferencia.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataTransferencia.Location = New System.Drawing.Point(196, 12)
        Me.txtDataTransferencia.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataTransferencia.Mask = "##-##-####"
        Me.txtDataTransferencia.Name = "txtDataTransferencia"
        Me.txtDataTransferencia.Size = New System.Drawing.Size(74, 20)
        Me.txtDataTransferencia.TabIndex = 3
        Me.txtDataTransferencia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDesconto123
        '
        Me.txtDesconto123.AllowDrag = False
        Me.txtDesconto123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDesconto123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesconto123.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesconto123.Location = New System.Drawing.Point(237, 20)
        Me.txtDesconto123.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDesconto123.MaxLength = 8
        Me.txtDesconto123.Name = "txtDesconto123"
        Me.txtDesconto123.Size = New System.Drawing.Size(50, 20)
        Me.txtDesconto123.TabIndex = 0
        Me.txtDesconto123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GBFF123
        '
        Me.GBFF123.Controls.Add(Label10)
        Me.GBFF123.Controls.Add(Me.txtRemuneracao123)
        Me.GBFF123.Controls.Add(Label20)
        Me.GBFF123.Controls.Add(Me.txtDesconto123)
        Me.GBFF123.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GBFF123.Location = New System.Drawing.Point(6, 166)
        Me.GBFF123.Name = "GBFF123"
        Me.GBFF123.Size = New System.Drawing.Size(304, 49)
        Me.GBFF123.TabIndex = 4
        Me.GBFF123.TabStop = False
        Me.GBFF123.Text = " Fonte Financiamento 123_"
        '
        'lbDiferencas
        '
        Me.lbDiferencas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDiferencas.ForeColor = System.Drawing.Color.Red
        Me.lbDiferencas.Location = New System.Drawing.Point(415, 131)
        Me.lbDiferencas.Name = "lbDiferencas"
        Me.lbDiferencas.Size = New System.Drawing.Size(328, 52)
        Me.lbDiferencas.TabIndex = 0
        Me.lbDiferencas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JADM
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.lbDiferencas)
        Me.Controls.Add(Me.GBFF123)
        Me.Controls.Add(Me.GBTransferencia)
        Me.Controls.Add(Label18)
        Me.Controls.Add(Me.txtNCGA)
        Me.Controls.Add(Me.GBFF111)
        Me.Controls.Add(Me.GBFF242)
        Me.Controls.Add(Me.gbFinal)
        Me.Controls.Add(Me.cmbTransferencia)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtAnoReporte)
        Me.Controls.Add(Me.txtMesReporte)
        Me.Controls.Add(Me.txtNISS)
        Me.Controls.Add(Me.txtNUB)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Label17)
        Me.Controls.Add(lblTermo)
        Me.Controls.Add(Me.cmbTipoMovimento)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNIF)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(Label11)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(753, 310)
        Me.Text = "FICHEIRO ADM"
        Me.gbFinal.ResumeLayout(False)
        Me.GBFF242.ResumeLayout(False)
        Me.GBFF111.ResumeLayout(False)
        Me.GBTransferencia.ResumeLayout(False)
        Me.GBFF123.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTipoMovimento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNUB As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNISS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMesReporte As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAnoReporte As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTransferencia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents gbFinal As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtRemuneracao As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDesconto As Pessoal.TextBoxComVirgula
    Friend WithEvents GBFF242 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtRemuneracao242 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDesconto242 As Pessoal.TextBoxComVirgula
    Friend WithEvents GBFF111 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtRemuneracao111 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDesconto111 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNCGA As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBTransferencia As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtNIPCTransferencia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDataTransferencia As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtRemuneracao123 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDesconto123 As Pessoal.TextBoxComVirgula
    Friend WithEvents GBFF123 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lbDiferencas As Gizmox.WebGUI.Forms.Label
End Class
