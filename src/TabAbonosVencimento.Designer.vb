<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabAbonosVencimento
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Visual Basic Form Designer
    'It can be modified using the Visual Basic Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Dim Label21 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox2 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox4 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox5 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox6 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox7 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox8 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox9 = New Gizmox.WebGUI.Forms.TextBox
        Me.PE311 = New Pessoal.PE31
        Me.PE321 = New Pessoal.PE32
        Me.PE030 = New Pessoal.PE30
        Me.btnImprimir = New Gizmox.WebGUI.Forms.Button
        Me.txtActividade = New Gizmox.WebGUI.Forms.TextBox
        Me.txtVencimento = New Gizmox.WebGUI.Forms.TextBox
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox
        Me.txtHorarioCompleto = New Gizmox.WebGUI.Forms.TextBox
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox
        Me.txtHorario = New Gizmox.WebGUI.Forms.TextBox
        Me.txtVencimentoBase = New Gizmox.WebGUI.Forms.TextBox
        Me.txtVinculo = New Gizmox.WebGUI.Forms.TextBox
        Me.txtIndice = New Gizmox.WebGUI.Forms.TextBox
        Me.pnlTotalReceber = New Gizmox.WebGUI.Forms.Panel
        Me.txtTotalReceber = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.lblTotalReceber = New Gizmox.WebGUI.Forms.Label
        Me.pnlTotalReceberMultiMoeda = New Gizmox.WebGUI.Forms.Panel
        Me.txtTotalReceberMT = New Gizmox.WebGUI.Forms.TextBox
        Me.txtTotalReceberEuro = New Gizmox.WebGUI.Forms.TextBox
        Me.Label26 = New Gizmox.WebGUI.Forms.Label
        Me.Label25 = New Gizmox.WebGUI.Forms.Label
        Me.Label14 = New Gizmox.WebGUI.Forms.Label
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDesignacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtValorAbono = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel
        Me.txtValorTotal_Abonos = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtValorTotal_Descontos = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.DGDescontos = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtValorDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Label15 = New Gizmox.WebGUI.Forms.Label
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.ContextMenu1 = New Gizmox.WebGUI.Forms.ContextMenu
        Me.MenuItemReciboVencimento = New Gizmox.WebGUI.Forms.MenuItem
        Me.MenuItemFichaVencimentos = New Gizmox.WebGUI.Forms.MenuItem
        Me.MenuItemDeclaracaoIRS = New Gizmox.WebGUI.Forms.MenuItem
        Me.MenuItemDeclaracaoIRSGlobais = New Gizmox.WebGUI.Forms.MenuItem
        Label7 = New Gizmox.WebGUI.Forms.Label
        Label6 = New Gizmox.WebGUI.Forms.Label
        Label5 = New Gizmox.WebGUI.Forms.Label
        Label4 = New Gizmox.WebGUI.Forms.Label
        Label3 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Label1 = New Gizmox.WebGUI.Forms.Label
        GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox
        Label16 = New Gizmox.WebGUI.Forms.Label
        Label17 = New Gizmox.WebGUI.Forms.Label
        Label18 = New Gizmox.WebGUI.Forms.Label
        Label19 = New Gizmox.WebGUI.Forms.Label
        Label20 = New Gizmox.WebGUI.Forms.Label
        Label21 = New Gizmox.WebGUI.Forms.Label
        Label22 = New Gizmox.WebGUI.Forms.Label
        Label23 = New Gizmox.WebGUI.Forms.Label
        Label24 = New Gizmox.WebGUI.Forms.Label
        Panel3 = New Gizmox.WebGUI.Forms.Panel
        Label10 = New Gizmox.WebGUI.Forms.Label
        Label11 = New Gizmox.WebGUI.Forms.Label
        Label8 = New Gizmox.WebGUI.Forms.Label
        Label9 = New Gizmox.WebGUI.Forms.Label
        Label13 = New Gizmox.WebGUI.Forms.Label
        Label12 = New Gizmox.WebGUI.Forms.Label
        GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        GroupBox4.SuspendLayout()
        Panel3.SuspendLayout()
        GroupBox3.SuspendLayout()
        Me.pnlTotalReceber.SuspendLayout()
        Me.pnlTotalReceberMultiMoeda.SuspendLayout()
        GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.DGDescontos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(457, 67)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(80, 23)
        Label7.TabIndex = 0
        Label7.Text = "Vencimento"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(356, 67)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(14, 23)
        Label6.TabIndex = 0
        Label6.Text = "/"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(260, 67)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(55, 23)
        Label5.TabIndex = 0
        Label5.Text = "Horário"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(5, 67)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(106, 23)
        Label4.TabIndex = 0
        Label4.Text = "Vencimento Base"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(413, 40)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(49, 23)
        Label3.TabIndex = 0
        Label3.Text = "Índice"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(507, 40)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(71, 23)
        Label2.TabIndex = 0
        Label2.Text = "Actividade"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(3, 38)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(55, 23)
        Label1.TabIndex = 0
        Label1.Text = "Vínculo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        GroupBox4.Controls.Add(Me.TextBox1)
        GroupBox4.Controls.Add(Label16)
        GroupBox4.Controls.Add(Label17)
        GroupBox4.Controls.Add(Me.TextBox2)
        GroupBox4.Controls.Add(Label18)
        GroupBox4.Controls.Add(Me.TextBox3)
        GroupBox4.Controls.Add(Label19)
        GroupBox4.Controls.Add(Me.TextBox4)
        GroupBox4.Controls.Add(Me.TextBox5)
        GroupBox4.Controls.Add(Label20)
        GroupBox4.Controls.Add(Me.TextBox6)
        GroupBox4.Controls.Add(Label21)
        GroupBox4.Controls.Add(Me.TextBox7)
        GroupBox4.Controls.Add(Label22)
        GroupBox4.Controls.Add(Label23)
        GroupBox4.Controls.Add(Me.TextBox8)
        GroupBox4.Controls.Add(Label24)
        GroupBox4.Controls.Add(Me.TextBox9)
        GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox4.Location = New System.Drawing.Point(3, 3)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(1, 1)
        GroupBox4.TabIndex = 0
        GroupBox4.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrag = False
        Me.TextBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox1.Location = New System.Drawing.Point(446, 69)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(81, 20)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(368, 69)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(80, 23)
        Label16.TabIndex = 0
        Label16.Text = "Vencimento"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(303, 68)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(14, 23)
        Label17.TabIndex = 0
        Label17.Text = "/"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.AllowDrag = False
        Me.TextBox2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox2.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox2.Location = New System.Drawing.Point(317, 69)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(29, 20)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label18.Location = New System.Drawing.Point(216, 68)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(55, 23)
        Label18.TabIndex = 0
        Label18.Text = "Horário"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.AllowDrag = False
        Me.TextBox3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox3.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox3.Location = New System.Drawing.Point(271, 69)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(29, 20)
        Me.TextBox3.TabIndex = 6
        Me.TextBox3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label19.Location = New System.Drawing.Point(6, 66)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(106, 23)
        Label19.TabIndex = 0
        Label19.Text = "Vencimento Base"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox4
        '
        Me.TextBox4.AllowDrag = False
        Me.TextBox4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox4.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox4.Location = New System.Drawing.Point(116, 67)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(81, 20)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.AllowDrag = False
        Me.TextBox5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox5.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox5.Location = New System.Drawing.Point(219, 44)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(55, 20)
        Me.TextBox5.TabIndex = 6
        Me.TextBox5.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label20.Location = New System.Drawing.Point(166, 43)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(49, 23)
        Label20.TabIndex = 0
        Label20.Text = "Índice"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.AllowDrag = False
        Me.TextBox6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox6.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox6.Location = New System.Drawing.Point(371, 44)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(55, 20)
        Me.TextBox6.TabIndex = 6
        Me.TextBox6.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label21.Location = New System.Drawing.Point(299, 43)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(71, 23)
        Label21.TabIndex = 0
        Label21.Text = "Actividade"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.AllowDrag = False
        Me.TextBox7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox7.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox7.Location = New System.Drawing.Point(66, 42)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(81, 20)
        Me.TextBox7.TabIndex = 6
        Me.TextBox7.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label22.Location = New System.Drawing.Point(6, 41)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(55, 23)
        Label22.TabIndex = 0
        Label22.Text = "Vínculo"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label23.Location = New System.Drawing.Point(166, 16)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(42, 23)
        Label23.TabIndex = 0
        Label23.Text = "Nome"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox8
        '
        Me.TextBox8.AllowDrag = False
        Me.TextBox8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox8.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox8.Location = New System.Drawing.Point(219, 17)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(308, 20)
        Me.TextBox8.TabIndex = 5
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label24.Location = New System.Drawing.Point(6, 16)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(77, 23)
        Label24.TabIndex = 0
        Label24.Text = "N.º Processo"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox9
        '
        Me.TextBox9.AllowDrag = False
        Me.TextBox9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox9.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox9.Location = New System.Drawing.Point(92, 17)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(55, 20)
        Me.TextBox9.TabIndex = 6
        Me.TextBox9.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Panel3, 3)
        Panel3.Controls.Add(Me.PE311)
        Panel3.Controls.Add(Me.PE321)
        Panel3.Controls.Add(Me.PE030)
        Panel3.Controls.Add(Me.btnImprimir)
        Panel3.Controls.Add(Me.txtActividade)
        Panel3.Controls.Add(Me.txtVencimento)
        Panel3.Controls.Add(Label10)
        Panel3.Controls.Add(Label7)
        Panel3.Controls.Add(Label11)
        Panel3.Controls.Add(Label6)
        Panel3.Controls.Add(Me.cmbMes)
        Panel3.Controls.Add(Me.txtHorarioCompleto)
        Panel3.Controls.Add(Me.cmbAno)
        Panel3.Controls.Add(Label5)
        Panel3.Controls.Add(Me.txtHorario)
        Panel3.Controls.Add(Label8)
        Panel3.Controls.Add(Label9)
        Panel3.Controls.Add(Label4)
        Panel3.Controls.Add(Me.txtVencimentoBase)
        Panel3.Controls.Add(Label1)
        Panel3.Controls.Add(Me.txtVinculo)
        Panel3.Controls.Add(Me.txtIndice)
        Panel3.Controls.Add(Label2)
        Panel3.Controls.Add(Label3)
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(8, 22)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(631, 123)
        Panel3.TabIndex = 0
        '
        'PE311
        '
        Me.PE311.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE311.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE311.Location = New System.Drawing.Point(505, 5)
        Me.PE311.Name = "PE311"
        Me.PE311.Size = New System.Drawing.Size(40, 26)
        Me.PE311.TabIndex = 0
        Me.PE311.Visible = False
        '
        'PE321
        '
        Me.PE321.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE321.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE321.Location = New System.Drawing.Point(545, 5)
        Me.PE321.Name = "PE321"
        Me.PE321.Size = New System.Drawing.Size(40, 26)
        Me.PE321.TabIndex = 0
        Me.PE321.Visible = False
        '
        'PE030
        '
        Me.PE030.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE030.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE030.Location = New System.Drawing.Point(585, 5)
        Me.PE030.Name = "PE030"
        Me.PE030.Size = New System.Drawing.Size(40, 26)
        Me.PE030.TabIndex = 0
        Me.PE030.Visible = False
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.White
        Me.btnImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnImprimir.Location = New System.Drawing.Point(272, 6)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(23, 25)
        Me.btnImprimir.TabIndex = 2
        Me.btnImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btnImprimir, "Imprimir")
        '
        'txtActividade
        '
        Me.txtActividade.AllowDrag = False
        Me.txtActividade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActividade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtActividade.Enabled = False
        Me.txtActividade.ForeColor = System.Drawing.Color.DimGray
        Me.txtActividade.Location = New System.Drawing.Point(579, 41)
        Me.txtActividade.Name = "txtActividade"
        Me.txtActividade.ReadOnly = True
        Me.txtActividade.Size = New System.Drawing.Size(37, 20)
        Me.txtActividade.TabIndex = 6
        Me.txtActividade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtVencimento
        '
        Me.txtVencimento.AllowDrag = False
        Me.txtVencimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencimento.Enabled = False
        Me.txtVencimento.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencimento.Location = New System.Drawing.Point(535, 67)
        Me.txtVencimento.Name = "txtVencimento"
        Me.txtVencimento.ReadOnly = True
        Me.txtVencimento.Size = New System.Drawing.Size(81, 20)
        Me.txtVencimento.TabIndex = 6
        Me.txtVencimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.White
        Label10.Location = New System.Drawing.Point(-2, 98)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(392, 22)
        Label10.TabIndex = 3
        Label10.Text = "Abonos"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.White
        Label11.Location = New System.Drawing.Point(400, 98)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(231, 22)
        Label11.TabIndex = 3
        Label11.Text = "Descontos"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(161, 7)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(104, 25)
        Me.cmbMes.TabIndex = 1
        '
        'txtHorarioCompleto
        '
        Me.txtHorarioCompleto.AllowDrag = False
        Me.txtHorarioCompleto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorarioCompleto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorarioCompleto.Enabled = False
        Me.txtHorarioCompleto.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorarioCompleto.Location = New System.Drawing.Point(370, 68)
        Me.txtHorarioCompleto.Name = "txtHorarioCompleto"
        Me.txtHorarioCompleto.ReadOnly = True
        Me.txtHorarioCompleto.Size = New System.Drawing.Size(36, 20)
        Me.txtHorarioCompleto.TabIndex = 6
        Me.txtHorarioCompleto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(58, 7)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(63, 25)
        Me.cmbAno.TabIndex = 1
        '
        'txtHorario
        '
        Me.txtHorario.AllowDrag = False
        Me.txtHorario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorario.Enabled = False
        Me.txtHorario.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorario.Location = New System.Drawing.Point(319, 68)
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.ReadOnly = True
        Me.txtHorario.Size = New System.Drawing.Size(36, 20)
        Me.txtHorario.TabIndex = 6
        Me.txtHorario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label8.Location = New System.Drawing.Point(126, 4)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(35, 23)
        Label8.TabIndex = 0
        Label8.Text = "Mês"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label9.Location = New System.Drawing.Point(3, 4)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(30, 23)
        Label9.TabIndex = 0
        Label9.Text = "Ano"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVencimentoBase
        '
        Me.txtVencimentoBase.AllowDrag = False
        Me.txtVencimentoBase.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencimentoBase.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencimentoBase.Enabled = False
        Me.txtVencimentoBase.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencimentoBase.Location = New System.Drawing.Point(115, 68)
        Me.txtVencimentoBase.Name = "txtVencimentoBase"
        Me.txtVencimentoBase.ReadOnly = True
        Me.txtVencimentoBase.Size = New System.Drawing.Size(81, 20)
        Me.txtVencimentoBase.TabIndex = 6
        Me.txtVencimentoBase.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtVinculo
        '
        Me.txtVinculo.AllowDrag = False
        Me.txtVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVinculo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVinculo.ForeColor = System.Drawing.Color.DimGray
        Me.txtVinculo.Location = New System.Drawing.Point(58, 39)
        Me.txtVinculo.Name = "txtVinculo"
        Me.txtVinculo.ReadOnly = True
        Me.txtVinculo.Size = New System.Drawing.Size(349, 20)
        Me.txtVinculo.TabIndex = 6
        '
        'txtIndice
        '
        Me.txtIndice.AllowDrag = False
        Me.txtIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndice.Enabled = False
        Me.txtIndice.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndice.Location = New System.Drawing.Point(462, 41)
        Me.txtIndice.Name = "txtIndice"
        Me.txtIndice.ReadOnly = True
        Me.txtIndice.Size = New System.Drawing.Size(34, 20)
        Me.txtIndice.TabIndex = 6
        Me.txtIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(457, -3)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(71, 23)
        Label13.TabIndex = 0
        Label13.Text = "TOTAL"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(214, -3)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(71, 23)
        Label12.TabIndex = 0
        Label12.Text = "TOTAL"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        TableLayoutPanel1.SetColumnSpan(GroupBox3, 3)
        GroupBox3.Controls.Add(Me.pnlTotalReceber)
        GroupBox3.Controls.Add(Me.pnlTotalReceberMultiMoeda)
        GroupBox3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Location = New System.Drawing.Point(5, 312)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(631, 33)
        GroupBox3.TabIndex = 5
        GroupBox3.TabStop = False
        '
        'pnlTotalReceber
        '
        Me.pnlTotalReceber.Controls.Add(Me.txtTotalReceber)
        Me.pnlTotalReceber.Controls.Add(Me.lblTotalReceber)
        Me.pnlTotalReceber.Location = New System.Drawing.Point(375, 6)
        Me.pnlTotalReceber.Name = "pnlTotalReceber"
        Me.pnlTotalReceber.Size = New System.Drawing.Size(250, 26)
        Me.pnlTotalReceber.TabIndex = 2
        '
        'txtTotalReceber
        '
        Me.txtTotalReceber.AllowDrag = False
        Me.txtTotalReceber.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceber.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceber.CustomStyle = "Masked"
        Me.txtTotalReceber.Enabled = False
        Me.txtTotalReceber.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceber.Location = New System.Drawing.Point(133, 4)
        Me.txtTotalReceber.Name = "txtTotalReceber"
        Me.txtTotalReceber.ReadOnly = True
        Me.txtTotalReceber.Size = New System.Drawing.Size(113, 20)
        Me.txtTotalReceber.TabIndex = 1
        Me.txtTotalReceber.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblTotalReceber
        '
        Me.lblTotalReceber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalReceber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblTotalReceber.Location = New System.Drawing.Point(3, 2)
        Me.lblTotalReceber.Name = "lblTotalReceber"
        Me.lblTotalReceber.Size = New System.Drawing.Size(123, 23)
        Me.lblTotalReceber.TabIndex = 0
        Me.lblTotalReceber.Text = "TOTAL A RECEBER"
        Me.lblTotalReceber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlTotalReceberMultiMoeda
        '
        Me.pnlTotalReceberMultiMoeda.Controls.Add(Me.txtTotalReceberMT)
        Me.pnlTotalReceberMultiMoeda.Controls.Add(Me.txtTotalReceberEuro)
        Me.pnlTotalReceberMultiMoeda.Controls.Add(Me.Label26)
        Me.pnlTotalReceberMultiMoeda.Controls.Add(Me.Label25)
        Me.pnlTotalReceberMultiMoeda.Controls.Add(Me.Label14)
        Me.pnlTotalReceberMultiMoeda.Location = New System.Drawing.Point(256, 6)
        Me.pnlTotalReceberMultiMoeda.Name = "pnlTotalReceberMultiMoeda"
        Me.pnlTotalReceberMultiMoeda.Size = New System.Drawing.Size(367, 26)
        Me.pnlTotalReceberMultiMoeda.TabIndex = 2
        Me.pnlTotalReceberMultiMoeda.Visible = False
        '
        'txtTotalReceberMT
        '
        Me.txtTotalReceberMT.AllowDrag = False
        Me.txtTotalReceberMT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceberMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceberMT.Enabled = False
        Me.txtTotalReceberMT.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceberMT.Location = New System.Drawing.Point(237, 3)
        Me.txtTotalReceberMT.Name = "txtTotalReceberMT"
        Me.txtTotalReceberMT.ReadOnly = True
        Me.txtTotalReceberMT.Size = New System.Drawing.Size(95, 20)
        Me.txtTotalReceberMT.TabIndex = 6
        Me.txtTotalReceberMT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalReceberEuro
        '
        Me.txtTotalReceberEuro.AllowDrag = False
        Me.txtTotalReceberEuro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceberEuro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceberEuro.Enabled = False
        Me.txtTotalReceberEuro.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceberEuro.Location = New System.Drawing.Point(117, 3)
        Me.txtTotalReceberEuro.Name = "txtTotalReceberEuro"
        Me.txtTotalReceberEuro.ReadOnly = True
        Me.txtTotalReceberEuro.Size = New System.Drawing.Size(95, 20)
        Me.txtTotalReceberEuro.TabIndex = 6
        Me.txtTotalReceberEuro.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(334, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 23)
        Me.Label26.TabIndex = 0
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(217, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 23)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "€"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(1, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 23)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "TOTAL A RECEBER : "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        TableLayoutPanel1.SetColumnSpan(GroupBox2, 3)
        GroupBox2.Controls.Add(Me.txtObservacoes)
        GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(5, 350)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(631, 66)
        GroupBox2.TabIndex = 4
        GroupBox2.TabStop = False
        GroupBox2.Text = "Observações"
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(8, 16)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ReadOnly = True
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(615, 44)
        Me.txtObservacoes.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn1.Width = 22
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn2.Width = 22
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 421)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 390.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 231.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.DGAbonos, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(GroupBox4)
        Me.TableLayoutPanel1.Controls.Add(Panel3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(GroupBox3, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(GroupBox2, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.DGDescontos, 3, 3)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 123.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 141.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(672, 421)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'DGAbonos
        '
        Me.DGAbonos.AllowDrag = False
        Me.DGAbonos.AllowUserToAddRows = False
        Me.DGAbonos.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAbonos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAbonos.BackgroundColor = System.Drawing.Color.White
        Me.DGAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAbonos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAbonos.ColumnHeadersHeight = 26
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubrica, Me.dgtDesignacao, Me.dgtValorAbono, DataGridViewTextBoxColumn1})
        Me.DGAbonos.ItemsPerPage = 30
        Me.DGAbonos.Location = New System.Drawing.Point(5, 142)
        Me.DGAbonos.Name = "DGAbonos"
        Me.DGAbonos.ReadOnly = True
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.Size = New System.Drawing.Size(390, 141)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtRubrica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica.HeaderText = "Rubrica"
        Me.dgtRubrica.MinimumWidth = 10
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        Me.dgtRubrica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica.Width = 90
        '
        'dgtDesignacao
        '
        Me.dgtDesignacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDesignacao.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDesignacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesignacao.HeaderText = "Designação"
        Me.dgtDesignacao.Name = "dgtDesignacao"
        Me.dgtDesignacao.ReadOnly = True
        Me.dgtDesignacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesignacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtDesignacao.Width = 207
        '
        'dgtValorAbono
        '
        Me.dgtValorAbono.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtValorAbono.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtValorAbono.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorAbono.HeaderText = "Valor"
        Me.dgtValorAbono.MinimumWidth = 50
        Me.dgtValorAbono.Name = "dgtValorAbono"
        Me.dgtValorAbono.ReadOnly = True
        Me.dgtValorAbono.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorAbono.Width = 70
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        TableLayoutPanel1.SetColumnSpan(Me.Panel4, 3)
        Me.Panel4.Controls.Add(Label12)
        Me.Panel4.Controls.Add(Me.txtValorTotal_Abonos)
        Me.Panel4.Controls.Add(Me.txtValorTotal_Descontos)
        Me.Panel4.Controls.Add(Label13)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(5, 283)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(631, 24)
        Me.Panel4.TabIndex = 0
        '
        'txtValorTotal_Abonos
        '
        Me.txtValorTotal_Abonos.AllowDrag = False
        Me.txtValorTotal_Abonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtValorTotal_Abonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_Abonos.CustomStyle = "Masked"
        Me.txtValorTotal_Abonos.Enabled = False
        Me.txtValorTotal_Abonos.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_Abonos.Location = New System.Drawing.Point(294, -1)
        Me.txtValorTotal_Abonos.Name = "txtValorTotal_Abonos"
        Me.txtValorTotal_Abonos.ReadOnly = True
        Me.txtValorTotal_Abonos.Size = New System.Drawing.Size(71, 20)
        Me.txtValorTotal_Abonos.TabIndex = 1
        Me.txtValorTotal_Abonos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal_Descontos
        '
        Me.txtValorTotal_Descontos.AllowDrag = False
        Me.txtValorTotal_Descontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtValorTotal_Descontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_Descontos.CustomStyle = "Masked"
        Me.txtValorTotal_Descontos.Enabled = False
        Me.txtValorTotal_Descontos.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_Descontos.Location = New System.Drawing.Point(537, -1)
        Me.txtValorTotal_Descontos.Name = "txtValorTotal_Descontos"
        Me.txtValorTotal_Descontos.ReadOnly = True
        Me.txtValorTotal_Descontos.Size = New System.Drawing.Size(71, 20)
        Me.txtValorTotal_Descontos.TabIndex = 1
        Me.txtValorTotal_Descontos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DGDescontos
        '
        Me.DGDescontos.AllowDrag = False
        Me.DGDescontos.AllowUserToAddRows = False
        Me.DGDescontos.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescontos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGDescontos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGDescontos.BackgroundColor = System.Drawing.Color.White
        Me.DGDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGDescontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGDescontos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescontos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGDescontos.ColumnHeadersHeight = 26
        Me.DGDescontos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTipo, Me.dgtValorDesconto, DataGridViewTextBoxColumn2})
        Me.DGDescontos.ItemsPerPage = 30
        Me.DGDescontos.Location = New System.Drawing.Point(405, 142)
        Me.DGDescontos.Name = "DGDescontos"
        Me.DGDescontos.ReadOnly = True
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescontos.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGDescontos.RowHeadersVisible = False
        Me.DGDescontos.RowHeadersWidth = 50
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDescontos.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGDescontos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescontos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDescontos.Size = New System.Drawing.Size(231, 141)
        Me.DGDescontos.TabIndex = 0
        Me.DGDescontos.UseInternalPaging = False
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 110
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipo.Width = 139
        '
        'dgtValorDesconto
        '
        Me.dgtValorDesconto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.NullValue = Nothing
        DataGridViewCellStyle19.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtValorDesconto.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtValorDesconto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorDesconto.HeaderText = "Valor"
        Me.dgtValorDesconto.Name = "dgtValorDesconto"
        Me.dgtValorDesconto.ReadOnly = True
        Me.dgtValorDesconto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorDesconto.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtValorDesconto.Width = 70
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(39, 324)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 10)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = " "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolTip1
        '
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.MenuItemReciboVencimento, Me.MenuItemFichaVencimentos, Me.MenuItemDeclaracaoIRS, Me.MenuItemDeclaracaoIRSGlobais})
        '
        'MenuItemReciboVencimento
        '
        Me.MenuItemReciboVencimento.Index = 0
        Me.MenuItemReciboVencimento.Text = "Recibo de Vencimento"
        '
        'MenuItemFichaVencimentos
        '
        Me.MenuItemFichaVencimentos.Index = 1
        Me.MenuItemFichaVencimentos.Text = "Ficha de Vencimentos"
        '
        'MenuItemDeclaracaoIRS
        '
        Me.MenuItemDeclaracaoIRS.Index = 2
        Me.MenuItemDeclaracaoIRS.Text = "Declaração de IRS (dados pessoais)"
        '
        'MenuItemDeclaracaoIRSGlobais
        '
        Me.MenuItemDeclaracaoIRSGlobais.Index = 3
        Me.MenuItemDeclaracaoIRSGlobais.Text = "Declaração de IRS (com valores globais) (dados pessoais)"
        '
        'TabAbonosVencimento
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(672, 421)
        GroupBox4.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        Me.pnlTotalReceber.ResumeLayout(False)
        Me.pnlTotalReceberMultiMoeda.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGDescontos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtVinculo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtActividade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtIndice As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtVencimentoBase As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtVencimento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorarioCompleto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorario As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox6 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox7 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox8 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox9 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGAbonos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesignacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorAbono As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents DGDescontos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorDesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtValorTotal_Abonos As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtValorTotal_Descontos As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalReceber As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents PE030 As Pessoal.PE30
    Friend WithEvents pnlTotalReceberMultiMoeda As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents pnlTotalReceber As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblTotalReceber As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalReceberMT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTotalReceberEuro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label26 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label25 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContextMenu1 As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents MenuItemReciboVencimento As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItemFichaVencimentos As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItemDeclaracaoIRS As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents PE321 As Pessoal.PE32
    Friend WithEvents PE311 As Pessoal.PE31
    Friend WithEvents MenuItemDeclaracaoIRSGlobais As Gizmox.WebGUI.Forms.MenuItem
End Class
