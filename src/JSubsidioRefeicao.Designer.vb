<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSubsidioRefeicao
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
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label27 As Gizmox.WebGUI.Forms.Label
        Dim Label28 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDias_AnosAnteriores = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorNumDias_AnosAnteriores = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel5 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtActualizacaoDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtActualizacaoTotal = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel6 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtValorActual = New Pessoal.TextBoxComVirgula()
        Me.txtValorAnterior = New Pessoal.TextBoxComVirgula()
        Me.txtDiferenca = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDias_CorrenteAno = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorNumDias_CorrenteAno = New Pessoal.TextBoxComVirgula()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtNumDias_ComPerda = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel9 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotalDias = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel10 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtValorTotalDias_ComPerda = New Pessoal.TextBoxComVirgula()
        Me.txtTotalPerda = New Pessoal.TextBoxComVirgula()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label27 = New Gizmox.WebGUI.Forms.Label()
        Label28 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        GroupBox3.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "PanelPopUp"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(400, 285)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(19, 227)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(404, 55)
        GroupBox1.TabIndex = 7
        GroupBox1.TabStop = False
        GroupBox1.Text = "RETROACTIVOS ANOS ANTERIORES"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel1.Controls.Add(Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtNumDias_AnosAnteriores)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtValorNumDias_AnosAnteriores)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(4, 21)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(395, 26)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(52, 23)
        Label1.TabIndex = 0
        Label1.Text = "N.º Dias"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumDias_AnosAnteriores
        '
        Me.txtNumDias_AnosAnteriores.AllowDrag = False
        Me.txtNumDias_AnosAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_AnosAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_AnosAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_AnosAnteriores.Location = New System.Drawing.Point(61, 3)
        Me.txtNumDias_AnosAnteriores.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias_AnosAnteriores.Name = "txtNumDias_AnosAnteriores"
        Me.txtNumDias_AnosAnteriores.Size = New System.Drawing.Size(34, 20)
        Me.txtNumDias_AnosAnteriores.TabIndex = 6
        Me.txtNumDias_AnosAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorNumDias_AnosAnteriores
        '
        Me.txtValorNumDias_AnosAnteriores.AllowDrag = False
        Me.txtValorNumDias_AnosAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorNumDias_AnosAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorNumDias_AnosAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorNumDias_AnosAnteriores.Location = New System.Drawing.Point(101, 3)
        Me.txtValorNumDias_AnosAnteriores.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtValorNumDias_AnosAnteriores.Name = "txtValorNumDias_AnosAnteriores"
        Me.txtValorNumDias_AnosAnteriores.Size = New System.Drawing.Size(73, 20)
        Me.txtValorNumDias_AnosAnteriores.TabIndex = 6
        Me.txtValorNumDias_AnosAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Me.FlowLayoutPanel5)
        GroupBox3.Controls.Add(Me.FlowLayoutPanel6)
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox3.Location = New System.Drawing.Point(19, 138)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(404, 83)
        GroupBox3.TabIndex = 7
        GroupBox3.TabStop = False
        GroupBox3.Text = "ACTUALIZAÇÃO DE VALORES"
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel5.Controls.Add(Label3)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtActualizacaoDias)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtActualizacaoTotal)
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(6, 49)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(393, 26)
        Me.FlowLayoutPanel5.TabIndex = 0
        Me.FlowLayoutPanel5.WrapContents = False
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(52, 23)
        Label3.TabIndex = 0
        Label3.Text = "N.º Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActualizacaoDias
        '
        Me.txtActualizacaoDias.AllowDrag = False
        Me.txtActualizacaoDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActualizacaoDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtActualizacaoDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtActualizacaoDias.Location = New System.Drawing.Point(61, 3)
        Me.txtActualizacaoDias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtActualizacaoDias.Name = "txtActualizacaoDias"
        Me.txtActualizacaoDias.Size = New System.Drawing.Size(34, 20)
        Me.txtActualizacaoDias.TabIndex = 6
        Me.txtActualizacaoDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtActualizacaoTotal
        '
        Me.txtActualizacaoTotal.AllowDrag = False
        Me.txtActualizacaoTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActualizacaoTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtActualizacaoTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtActualizacaoTotal.Location = New System.Drawing.Point(101, 3)
        Me.txtActualizacaoTotal.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtActualizacaoTotal.Name = "txtActualizacaoTotal"
        Me.txtActualizacaoTotal.Size = New System.Drawing.Size(73, 20)
        Me.txtActualizacaoTotal.TabIndex = 6
        Me.txtActualizacaoTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel6.Controls.Add(Label27)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtValorActual)
        Me.FlowLayoutPanel6.Controls.Add(Label28)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtValorAnterior)
        Me.FlowLayoutPanel6.Controls.Add(Label5)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtDiferenca)
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(3, 21)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(396, 26)
        Me.FlowLayoutPanel6.TabIndex = 0
        Me.FlowLayoutPanel6.WrapContents = False
        '
        'Label27
        '
        Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label27.Location = New System.Drawing.Point(3, 0)
        Label27.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(58, 23)
        Label27.TabIndex = 0
        Label27.Text = "V. Actual"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValorActual
        '
        Me.txtValorActual.AllowDrag = False
        Me.txtValorActual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorActual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorActual.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorActual.Location = New System.Drawing.Point(67, 3)
        Me.txtValorActual.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtValorActual.Name = "txtValorActual"
        Me.txtValorActual.Size = New System.Drawing.Size(62, 20)
        Me.txtValorActual.TabIndex = 6
        Me.txtValorActual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label28.Location = New System.Drawing.Point(135, 0)
        Label28.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(67, 23)
        Label28.TabIndex = 0
        Label28.Text = "V. Anterior"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValorAnterior
        '
        Me.txtValorAnterior.AllowDrag = False
        Me.txtValorAnterior.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorAnterior.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAnterior.Location = New System.Drawing.Point(208, 3)
        Me.txtValorAnterior.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtValorAnterior.Name = "txtValorAnterior"
        Me.txtValorAnterior.Size = New System.Drawing.Size(62, 20)
        Me.txtValorAnterior.TabIndex = 6
        Me.txtValorAnterior.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(276, 0)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(25, 23)
        Label5.TabIndex = 0
        Label5.Text = "Dif."
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDiferenca
        '
        Me.txtDiferenca.AllowDrag = False
        Me.txtDiferenca.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiferenca.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiferenca.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiferenca.Location = New System.Drawing.Point(307, 3)
        Me.txtDiferenca.Margin = New Gizmox.WebGUI.Forms.Padding(6, 0, 0, 0)
        Me.txtDiferenca.Name = "txtDiferenca"
        Me.txtDiferenca.Size = New System.Drawing.Size(73, 20)
        Me.txtDiferenca.TabIndex = 6
        Me.txtDiferenca.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.FlowLayoutPanel2)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(19, 77)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(404, 55)
        GroupBox2.TabIndex = 7
        GroupBox2.TabStop = False
        GroupBox2.Text = "RETROACTIVOS CORRENTE ANO"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel2.Controls.Add(Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumDias_CorrenteAno)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtValorNumDias_CorrenteAno)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(4, 21)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(395, 26)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(52, 23)
        Label2.TabIndex = 0
        Label2.Text = "N.º Dias"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumDias_CorrenteAno
        '
        Me.txtNumDias_CorrenteAno.AllowDrag = False
        Me.txtNumDias_CorrenteAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_CorrenteAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_CorrenteAno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_CorrenteAno.Location = New System.Drawing.Point(61, 3)
        Me.txtNumDias_CorrenteAno.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias_CorrenteAno.Name = "txtNumDias_CorrenteAno"
        Me.txtNumDias_CorrenteAno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumDias_CorrenteAno.TabIndex = 6
        Me.txtNumDias_CorrenteAno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorNumDias_CorrenteAno
        '
        Me.txtValorNumDias_CorrenteAno.AllowDrag = False
        Me.txtValorNumDias_CorrenteAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorNumDias_CorrenteAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorNumDias_CorrenteAno.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorNumDias_CorrenteAno.Location = New System.Drawing.Point(101, 3)
        Me.txtValorNumDias_CorrenteAno.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtValorNumDias_CorrenteAno.Name = "txtValorNumDias_CorrenteAno"
        Me.txtValorNumDias_CorrenteAno.Size = New System.Drawing.Size(73, 20)
        Me.txtValorNumDias_CorrenteAno.TabIndex = 6
        Me.txtValorNumDias_CorrenteAno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(3, 0)
        Label14.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(50, 23)
        Label14.TabIndex = 0
        Label14.Text = "N.º Dias"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(127, 0)
        Label15.Margin = New Gizmox.WebGUI.Forms.Padding(65, 0, 0, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(36, 23)
        Label15.TabIndex = 0
        Label15.Text = "Valor"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(3, 0)
        Label16.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(104, 23)
        Label16.TabIndex = 0
        Label16.Text = "N.º Dias c/ Perda"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(181, 0)
        Label17.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(36, 23)
        Label17.TabIndex = 0
        Label17.Text = "Valor"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumDias_ComPerda
        '
        Me.txtNumDias_ComPerda.AllowDrag = False
        Me.txtNumDias_ComPerda.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_ComPerda.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_ComPerda.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtNumDias_ComPerda.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_ComPerda.Location = New System.Drawing.Point(113, 3)
        Me.txtNumDias_ComPerda.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias_ComPerda.Name = "txtNumDias_ComPerda"
        Me.txtNumDias_ComPerda.Size = New System.Drawing.Size(62, 20)
        Me.txtNumDias_ComPerda.TabIndex = 6
        Me.txtNumDias_ComPerda.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumDias_ComPerda, "Duplo Click para ver a lista de dias de faltas")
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel4)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 174)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(450, 90)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "HORAS NOCTURNAS"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel3.Controls.Add(Me.TextBox1)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label7)
        Me.FlowLayoutPanel3.Controls.Add(Me.TextBox2)
        Me.FlowLayoutPanel3.Controls.Add(Me.TextBox3)
        Me.FlowLayoutPanel3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FlowLayoutPanel3.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 49)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.TabStop = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.TabStop = True
        Me.Label6.Text = "Coeficiente 2ª Hora"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox1.Location = New System.Drawing.Point(129, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(62, 20)
        Me.TextBox1.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(197, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.TabStop = True
        Me.Label7.Text = "N.º Horas"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox2.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox2.Location = New System.Drawing.Point(263, 3)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(34, 20)
        Me.TextBox2.TabIndex = 6
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox3.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox3.Location = New System.Drawing.Point(303, 3)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(73, 20)
        Me.TextBox3.TabIndex = 6
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel4.Controls.Add(Me.TextBox4)
        Me.FlowLayoutPanel4.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel4.Controls.Add(Me.TextBox5)
        Me.FlowLayoutPanel4.Controls.Add(Me.TextBox6)
        Me.FlowLayoutPanel4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FlowLayoutPanel4.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 21)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel4.TabIndex = 0
        Me.FlowLayoutPanel4.TabStop = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.TabStop = True
        Me.Label8.Text = "Coeficiente 1ª Hora"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox4.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox4.Location = New System.Drawing.Point(129, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(62, 20)
        Me.TextBox4.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(197, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 23)
        Me.Label9.TabIndex = 0
        Me.Label9.TabStop = True
        Me.Label9.Text = "N.º Horas"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox5.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox5.Location = New System.Drawing.Point(263, 3)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(34, 20)
        Me.TextBox5.TabIndex = 6
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox6.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox6.Location = New System.Drawing.Point(303, 3)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(73, 20)
        Me.TextBox6.TabIndex = 6
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel8)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(450, 90)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "HORAS DIURNAS"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel7.Controls.Add(Me.TextBox7)
        Me.FlowLayoutPanel7.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel7.Controls.Add(Me.TextBox8)
        Me.FlowLayoutPanel7.Controls.Add(Me.TextBox9)
        Me.FlowLayoutPanel7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FlowLayoutPanel7.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(3, 49)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel7.TabIndex = 0
        Me.FlowLayoutPanel7.TabStop = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.TabStop = True
        Me.Label10.Text = "Coeficiente 2ª Hora"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox7.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox7.Location = New System.Drawing.Point(129, 3)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(62, 20)
        Me.TextBox7.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(197, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.TabStop = True
        Me.Label11.Text = "N.º Horas"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox8.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox8.Location = New System.Drawing.Point(263, 3)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(34, 20)
        Me.TextBox8.TabIndex = 6
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox9.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox9.Location = New System.Drawing.Point(303, 3)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(73, 20)
        Me.TextBox9.TabIndex = 6
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel8.Controls.Add(Me.TextBox10)
        Me.FlowLayoutPanel8.Controls.Add(Me.Label13)
        Me.FlowLayoutPanel8.Controls.Add(Me.TextBox11)
        Me.FlowLayoutPanel8.Controls.Add(Me.TextBox12)
        Me.FlowLayoutPanel8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FlowLayoutPanel8.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(3, 21)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel8.TabIndex = 0
        Me.FlowLayoutPanel8.TabStop = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 23)
        Me.Label12.TabIndex = 0
        Me.Label12.TabStop = True
        Me.Label12.Text = "Coeficiente 1ª Hora"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox10.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox10.Location = New System.Drawing.Point(129, 3)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(62, 20)
        Me.TextBox10.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(197, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.TabStop = True
        Me.Label13.Text = "N.º Horas"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox11.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox11.Location = New System.Drawing.Point(263, 3)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(34, 20)
        Me.TextBox11.TabIndex = 6
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TextBox12.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox12.Location = New System.Drawing.Point(303, 3)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(73, 20)
        Me.TextBox12.TabIndex = 6
        '
        'GroupBox6
        '
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(450, 55)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "VALOR FIXO"
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel9.Controls.Add(Label14)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtNumDias)
        Me.FlowLayoutPanel9.Controls.Add(Label15)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtValorTotalDias)
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(22, 8)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(396, 26)
        Me.FlowLayoutPanel9.TabIndex = 0
        Me.FlowLayoutPanel9.WrapContents = False
        '
        'txtNumDias
        '
        Me.txtNumDias.AllowDrag = False
        Me.txtNumDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias.Location = New System.Drawing.Point(59, 3)
        Me.txtNumDias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias.Name = "txtNumDias"
        Me.txtNumDias.Size = New System.Drawing.Size(62, 20)
        Me.txtNumDias.TabIndex = 6
        Me.txtNumDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorTotalDias
        '
        Me.txtValorTotalDias.AllowDrag = False
        Me.txtValorTotalDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotalDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotalDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotalDias.Location = New System.Drawing.Point(169, 3)
        Me.txtValorTotalDias.Margin = New Gizmox.WebGUI.Forms.Padding(4, 0, 0, 0)
        Me.txtValorTotalDias.Name = "txtValorTotalDias"
        Me.txtValorTotalDias.Size = New System.Drawing.Size(73, 20)
        Me.txtValorTotalDias.TabIndex = 6
        Me.txtValorTotalDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel10.Controls.Add(Label16)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtNumDias_ComPerda)
        Me.FlowLayoutPanel10.Controls.Add(Label17)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtValorTotalDias_ComPerda)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtTotalPerda)
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(22, 42)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(396, 26)
        Me.FlowLayoutPanel10.TabIndex = 0
        Me.FlowLayoutPanel10.WrapContents = False
        '
        'txtValorTotalDias_ComPerda
        '
        Me.txtValorTotalDias_ComPerda.AllowDrag = False
        Me.txtValorTotalDias_ComPerda.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotalDias_ComPerda.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotalDias_ComPerda.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotalDias_ComPerda.Location = New System.Drawing.Point(223, 3)
        Me.txtValorTotalDias_ComPerda.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtValorTotalDias_ComPerda.Name = "txtValorTotalDias_ComPerda"
        Me.txtValorTotalDias_ComPerda.Size = New System.Drawing.Size(73, 20)
        Me.txtValorTotalDias_ComPerda.TabIndex = 6
        Me.txtValorTotalDias_ComPerda.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalPerda
        '
        Me.txtTotalPerda.AllowDrag = False
        Me.txtTotalPerda.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalPerda.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalPerda.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalPerda.Location = New System.Drawing.Point(302, 3)
        Me.txtTotalPerda.Margin = New Gizmox.WebGUI.Forms.Padding(15, 0, 0, 0)
        Me.txtTotalPerda.Name = "txtTotalPerda"
        Me.txtTotalPerda.Size = New System.Drawing.Size(73, 20)
        Me.txtTotalPerda.TabIndex = 6
        Me.txtTotalPerda.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JSubsidioRefeicao
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.FlowLayoutPanel10)
        Me.Controls.Add(Me.FlowLayoutPanel9)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(GroupBox3)
        Me.Controls.Add(GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(448, 320)
        Me.Text = "SUBSÍDIO REFEIÇÃO"
        GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.FlowLayoutPanel8.PerformLayout()
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel6 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtValorActual As TextBoxComVirgula
    Friend WithEvents txtValorAnterior As TextBoxComVirgula
    Friend WithEvents txtDiferenca As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtNumDias_AnosAnteriores As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorNumDias_AnosAnteriores As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel5 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtActualizacaoDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtActualizacaoTotal As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtNumDias_CorrenteAno As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorNumDias_CorrenteAno As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel9 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtNumDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorTotalDias As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel10 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtNumDias_ComPerda As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorTotalDias_ComPerda As TextBoxComVirgula
    Friend WithEvents txtTotalPerda As TextBoxComVirgula
End Class
