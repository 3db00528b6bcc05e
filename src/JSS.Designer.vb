<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSS
    Inherits InovarMais.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Componente de Formulários do Windows
    'Pode ser modificado usando o Componente de Formulários do Windows.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim lblInicio As Gizmox.WebGUI.Forms.Label
        Dim lblTermo As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Me.lblFF123 = New Gizmox.WebGUI.Forms.Label()
        Me.lblFF111 = New Gizmox.WebGUI.Forms.Label()
        Me.lbFF242 = New Gizmox.WebGUI.Forms.Label()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtDataNascimento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtRemuneracao111 = New Pessoal.TextBoxComVirgula()
        Me.txtTaxaFunc = New Pessoal.TextBoxComVirgula()
        Me.txtTaxaEntidade = New Pessoal.TextBoxComVirgula()
        Me.cmbSinal = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNatureza = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDias = New Pessoal.TextBoxComVirgula()
        Me.txtNISS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtAno = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMes = New Gizmox.WebGUI.Forms.TextBox()
        Me.GBRemuneracao = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtRemuneracao123 = New Pessoal.TextBoxComVirgula()
        Me.txtRemuneracao242 = New Pessoal.TextBoxComVirgula()
        Me.txtRemuneracao = New Pessoal.TextBoxComVirgula()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        lblInicio = New Gizmox.WebGUI.Forms.Label()
        lblTermo = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.GBRemuneracao.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(430, 40)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(74, 18)
        Label1.TabIndex = 0
        Label1.Text = "Data Nasc."
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(431, 73)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(32, 18)
        Label3.TabIndex = 0
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(501, 73)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(36, 18)
        Label2.TabIndex = 0
        Label2.Text = "Sinal"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(10, 38)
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
        lblTermo.Location = New System.Drawing.Point(132, 73)
        lblTermo.Name = "lblTermo"
        lblTermo.Size = New System.Drawing.Size(62, 18)
        lblTermo.TabIndex = 0
        lblTermo.Text = "Natureza"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(279, 9)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(67, 18)
        Label5.TabIndex = 0
        Label5.Text = "Taxa Func."
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(10, 73)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(58, 18)
        Label6.TabIndex = 0
        Label6.Text = "Ano/Mês"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(443, 27)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(43, 18)
        Label14.TabIndex = 0
        Label14.Text = "Total"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(404, 9)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(20, 18)
        Label7.TabIndex = 0
        Label7.Text = "%"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(555, 9)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(20, 18)
        Label9.TabIndex = 0
        Label9.Text = "%"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(440, 9)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(61, 18)
        Label10.TabIndex = 0
        Label10.Text = "Taxa Ent."
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFF123
        '
        Me.lblFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF123.Location = New System.Drawing.Point(137, 28)
        Me.lblFF123.Name = "lblFF123"
        Me.lblFF123.Size = New System.Drawing.Size(71, 18)
        Me.lblFF123.TabIndex = 0
        Me.lblFF123.Text = "F. F. 123_"
        Me.lblFF123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFF111
        '
        Me.lblFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFF111.Location = New System.Drawing.Point(4, 27)
        Me.lblFF111.Name = "lblFF111"
        Me.lblFF111.Size = New System.Drawing.Size(70, 18)
        Me.lblFF111.TabIndex = 0
        Me.lblFF111.Text = "F. F. 111"
        Me.lblFF111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbFF242
        '
        Me.lbFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbFF242.Location = New System.Drawing.Point(282, 28)
        Me.lbFF242.Name = "lbFF242"
        Me.lbFF242.Size = New System.Drawing.Size(69, 18)
        Me.lbFF242.TabIndex = 0
        Me.lbFF242.Text = "F. F. 242"
        Me.lbFF242.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(551, 174)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtDataNascimento
        '
        Me.txtDataNascimento.AllowDrag = False
        Me.txtDataNascimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataNascimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataNascimento.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataNascimento.CustomStyle = "Masked"
        Me.txtDataNascimento.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataNascimento.Location = New System.Drawing.Point(500, 41)
        Me.txtDataNascimento.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataNascimento.Mask = "##-##-####"
        Me.txtDataNascimento.Name = "txtDataNascimento"
        Me.txtDataNascimento.ReadOnly = True
        Me.txtDataNascimento.Size = New System.Drawing.Size(74, 20)
        Me.txtDataNascimento.TabIndex = 3
        Me.txtDataNascimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDataNascimento, "Click para inserir/alterar a Data")
        '
        'txtRemuneracao111
        '
        Me.txtRemuneracao111.AllowDrag = False
        Me.txtRemuneracao111.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRemuneracao111.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao111.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao111.Location = New System.Drawing.Point(76, 26)
        Me.txtRemuneracao111.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao111.MaxLength = 9
        Me.txtRemuneracao111.Name = "txtRemuneracao111"
        Me.txtRemuneracao111.Size = New System.Drawing.Size(59, 20)
        Me.txtRemuneracao111.TabIndex = 0
        Me.txtRemuneracao111.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRemuneracao111, "Se alterar o valor faça ""Enter"" para recalcular os descontos")
        '
        'txtTaxaFunc
        '
        Me.txtTaxaFunc.AllowDrag = False
        Me.txtTaxaFunc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTaxaFunc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTaxaFunc.ForeColor = System.Drawing.Color.DimGray
        Me.txtTaxaFunc.Location = New System.Drawing.Point(352, 9)
        Me.txtTaxaFunc.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTaxaFunc.MaxLength = 5
        Me.txtTaxaFunc.Name = "txtTaxaFunc"
        Me.txtTaxaFunc.Size = New System.Drawing.Size(50, 20)
        Me.txtTaxaFunc.TabIndex = 0
        Me.txtTaxaFunc.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTaxaFunc, "Taxa da Segurança Social do Funcionário")
        '
        'txtTaxaEntidade
        '
        Me.txtTaxaEntidade.AllowDrag = False
        Me.txtTaxaEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTaxaEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTaxaEntidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtTaxaEntidade.Location = New System.Drawing.Point(501, 9)
        Me.txtTaxaEntidade.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTaxaEntidade.MaxLength = 5
        Me.txtTaxaEntidade.Name = "txtTaxaEntidade"
        Me.txtTaxaEntidade.Size = New System.Drawing.Size(50, 20)
        Me.txtTaxaEntidade.TabIndex = 0
        Me.txtTaxaEntidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTaxaEntidade, "Taxa da Segurança Social da Entidade Patronal")
        '
        'cmbSinal
        '
        Me.cmbSinal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbSinal.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSinal.Location = New System.Drawing.Point(537, 73)
        Me.cmbSinal.Name = "cmbSinal"
        Me.cmbSinal.Size = New System.Drawing.Size(37, 21)
        Me.cmbSinal.TabIndex = 1
        '
        'cmbNatureza
        '
        Me.cmbNatureza.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNatureza.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatureza.Location = New System.Drawing.Point(197, 73)
        Me.cmbNatureza.Name = "cmbNatureza"
        Me.cmbNatureza.Size = New System.Drawing.Size(225, 21)
        Me.cmbNatureza.TabIndex = 1
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(74, 9)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcesso.MaxLength = 7
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(63, 20)
        Me.txtProcesso.TabIndex = 0
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Processo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDias
        '
        Me.txtDias.AllowDrag = False
        Me.txtDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtDias.Location = New System.Drawing.Point(462, 73)
        Me.txtDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDias.MaxLength = 5
        Me.txtDias.Name = "txtDias"
        Me.txtDias.Size = New System.Drawing.Size(35, 20)
        Me.txtDias.TabIndex = 0
        Me.txtDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNISS
        '
        Me.txtNISS.AllowDrag = False
        Me.txtNISS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNISS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNISS.ForeColor = System.Drawing.Color.DimGray
        Me.txtNISS.Location = New System.Drawing.Point(194, 9)
        Me.txtNISS.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNISS.MaxLength = 11
        Me.txtNISS.Name = "txtNISS"
        Me.txtNISS.Size = New System.Drawing.Size(76, 20)
        Me.txtNISS.TabIndex = 0
        Me.txtNISS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.Enabled = False
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(74, 38)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(348, 20)
        Me.txtNome.TabIndex = 0
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(153, 6)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(37, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "NISS"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAno
        '
        Me.txtAno.AllowDrag = False
        Me.txtAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAno.ForeColor = System.Drawing.Color.DimGray
        Me.txtAno.Location = New System.Drawing.Point(74, 73)
        Me.txtAno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtAno.MaxLength = 4
        Me.txtAno.Name = "txtAno"
        Me.txtAno.Size = New System.Drawing.Size(33, 20)
        Me.txtAno.TabIndex = 0
        Me.txtAno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMes
        '
        Me.txtMes.AllowDrag = False
        Me.txtMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMes.ForeColor = System.Drawing.Color.DimGray
        Me.txtMes.Location = New System.Drawing.Point(109, 73)
        Me.txtMes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMes.MaxLength = 2
        Me.txtMes.Name = "txtMes"
        Me.txtMes.Size = New System.Drawing.Size(20, 20)
        Me.txtMes.TabIndex = 0
        Me.txtMes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GBRemuneracao
        '
        Me.GBRemuneracao.Controls.Add(Me.lblFF123)
        Me.GBRemuneracao.Controls.Add(Me.txtRemuneracao123)
        Me.GBRemuneracao.Controls.Add(Me.txtRemuneracao111)
        Me.GBRemuneracao.Controls.Add(Me.lblFF111)
        Me.GBRemuneracao.Controls.Add(Me.txtRemuneracao242)
        Me.GBRemuneracao.Controls.Add(Me.txtRemuneracao)
        Me.GBRemuneracao.Controls.Add(Me.lbFF242)
        Me.GBRemuneracao.Controls.Add(Label14)
        Me.GBRemuneracao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBRemuneracao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBRemuneracao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GBRemuneracao.Location = New System.Drawing.Point(13, 101)
        Me.GBRemuneracao.Name = "GBRemuneracao"
        Me.GBRemuneracao.Size = New System.Drawing.Size(561, 64)
        Me.GBRemuneracao.TabIndex = 4
        Me.GBRemuneracao.TabStop = False
        Me.GBRemuneracao.Text = " Remuneração"
        '
        'txtRemuneracao123
        '
        Me.txtRemuneracao123.AllowDrag = False
        Me.txtRemuneracao123.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRemuneracao123.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao123.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao123.Location = New System.Drawing.Point(212, 27)
        Me.txtRemuneracao123.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao123.MaxLength = 8
        Me.txtRemuneracao123.Name = "txtRemuneracao123"
        Me.txtRemuneracao123.Size = New System.Drawing.Size(59, 20)
        Me.txtRemuneracao123.TabIndex = 0
        Me.txtRemuneracao123.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRemuneracao242
        '
        Me.txtRemuneracao242.AllowDrag = False
        Me.txtRemuneracao242.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRemuneracao242.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao242.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao242.Location = New System.Drawing.Point(354, 27)
        Me.txtRemuneracao242.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao242.MaxLength = 8
        Me.txtRemuneracao242.Name = "txtRemuneracao242"
        Me.txtRemuneracao242.Size = New System.Drawing.Size(59, 20)
        Me.txtRemuneracao242.TabIndex = 0
        Me.txtRemuneracao242.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRemuneracao
        '
        Me.txtRemuneracao.AllowDrag = False
        Me.txtRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao.Enabled = False
        Me.txtRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao.Location = New System.Drawing.Point(487, 27)
        Me.txtRemuneracao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao.MaxLength = 8
        Me.txtRemuneracao.Name = "txtRemuneracao"
        Me.txtRemuneracao.ReadOnly = True
        Me.txtRemuneracao.Size = New System.Drawing.Size(59, 20)
        Me.txtRemuneracao.TabIndex = 0
        Me.txtRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JSS
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.txtTaxaEntidade)
        Me.Controls.Add(Me.txtTaxaFunc)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.GBRemuneracao)
        Me.Controls.Add(Me.txtDias)
        Me.Controls.Add(Me.txtMes)
        Me.Controls.Add(Me.txtAno)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(lblTermo)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtNISS)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbNatureza)
        Me.Controls.Add(Me.cmbSinal)
        Me.Controls.Add(Me.txtDataNascimento)
        Me.Controls.Add(Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(586, 208)
        Me.Text = "FICHEIRO SEGURANÇA SOCIAL"
        Me.GBRemuneracao.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtDataNascimento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbSinal As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNatureza As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDias As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNISS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtAno As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBRemuneracao As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtRemuneracao111 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRemuneracao242 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRemuneracao As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTaxaFunc As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTaxaEntidade As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRemuneracao123 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF123 As Gizmox.WebGUI.Forms.Label
End Class
