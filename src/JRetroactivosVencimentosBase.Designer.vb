<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRetroactivosVencimentosBase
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
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Dim Label21 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Label27 As Gizmox.WebGUI.Forms.Label
        Dim Label28 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox5 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.txtAlterPosRemun = New Pessoal.TextBoxComVirgula()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel7 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDataEfeito = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDiferencaVencimento = New Pessoal.TextBoxComVirgula()
        Me.txtTotalAlteracaoHorario = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumeroHorasActuais = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorarioCompleto_Actual = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorHorasActuais = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumeroHorasAnteriores = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorarioCompleto_Anterior = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasAnteriores = New Pessoal.TextBoxComVirgula()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.ckbValordeduzir = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbValorAcrescentar = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtValorFixo = New Pessoal.TextBoxComVirgula()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel8 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtDiferenca = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel4 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtRetroactivosDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDataRetroactivosDias = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalRetroactivosDias = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel3 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtRetroactivosMeses = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDataretroactivosMeses = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalRetroactivosMeses = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel5 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtIndiceValorActual = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorIndiceActual = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel6 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtIndiceAnterior = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorIndiceAnterior = New Pessoal.TextBoxComVirgula()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtPRevistoDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtPrevistoMeses = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtPrevistoTotal = New Pessoal.TextBoxComVirgula()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label22 = New Gizmox.WebGUI.Forms.Label()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Label20 = New Gizmox.WebGUI.Forms.Label()
        Label21 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label23 = New Gizmox.WebGUI.Forms.Label()
        Label24 = New Gizmox.WebGUI.Forms.Label()
        Label27 = New Gizmox.WebGUI.Forms.Label()
        Label28 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(3, 0)
        Label11.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(47, 23)
        Label11.TabIndex = 0
        Label11.Text = "Nº Dias"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(84, 0)
        Label10.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(69, 23)
        Label10.TabIndex = 0
        Label10.Text = "Data Efeito"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label22.Location = New System.Drawing.Point(231, 0)
        Label22.Margin = New Gizmox.WebGUI.Forms.Padding(13, 0, 0, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(100, 23)
        Label22.TabIndex = 0
        Label22.Text = "Dif. Vencimento"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label19.Location = New System.Drawing.Point(3, 0)
        Label19.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(120, 23)
        Label19.TabIndex = 0
        Label19.Text = "Nº Horas Actuais"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label20.Location = New System.Drawing.Point(157, 0)
        Label20.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(106, 23)
        Label20.TabIndex = 0
        Label20.Text = "Horário Completo"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label21.Location = New System.Drawing.Point(297, 0)
        Label21.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(36, 23)
        Label21.TabIndex = 0
        Label21.Text = "Valor"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(3, 0)
        Label14.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(120, 23)
        Label14.TabIndex = 0
        Label14.Text = "Nº Horas Anteriores"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(157, 0)
        Label16.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(106, 23)
        Label16.TabIndex = 0
        Label16.Text = "Horário Completo"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(297, 0)
        Label17.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(36, 23)
        Label17.TabIndex = 0
        Label17.Text = "Valor"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(69, 23)
        Label3.TabIndex = 0
        Label3.Text = "Diferença"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(3, 0)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(141, 23)
        Label6.TabIndex = 0
        Label6.Text = "Retroactivos de Dias"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(190, 0)
        Label9.Margin = New Gizmox.WebGUI.Forms.Padding(55, 0, 0, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(42, 23)
        Label9.TabIndex = 0
        Label9.Text = "Data"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(141, 23)
        Label1.TabIndex = 0
        Label1.Text = "Retroactivos de Meses"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(190, 0)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(55, 0, 0, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(42, 23)
        Label5.TabIndex = 0
        Label5.Text = "Data"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label23.Location = New System.Drawing.Point(3, 0)
        Label23.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(97, 23)
        Label23.TabIndex = 0
        Label23.Text = "Índice Actual"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label24.Location = New System.Drawing.Point(146, 0)
        Label24.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(39, 23)
        Label24.TabIndex = 0
        Label24.Text = "Valor"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label27.Location = New System.Drawing.Point(3, 0)
        Label27.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(97, 23)
        Label27.TabIndex = 0
        Label27.Text = "Índice Anterior"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label28.Location = New System.Drawing.Point(146, 0)
        Label28.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(39, 23)
        Label28.TabIndex = 0
        Label28.Text = "Valor"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(349, 18)
        Label8.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(46, 23)
        Label8.TabIndex = 0
        Label8.Text = "Total"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(173, 15)
        Label7.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(86, 23)
        Label7.TabIndex = 0
        Label7.Text = "Nº de Dias"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(8, 15)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(97, 23)
        Label2.TabIndex = 0
        Label2.Text = "Nº de Meses"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(349, 16)
        Label4.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(46, 23)
        Label4.TabIndex = 0
        Label4.Text = "Total"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        GroupBox5.Controls.Add(Label4)
        GroupBox5.Controls.Add(Me.txtAlterPosRemun)
        GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox5.Location = New System.Drawing.Point(19, 400)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(495, 47)
        GroupBox5.TabIndex = 7
        GroupBox5.TabStop = False
        GroupBox5.Text = "ALTERAÇÃO DE POSICIONAMENTO REMUNERATÓRIO"
        '
        'txtAlterPosRemun
        '
        Me.txtAlterPosRemun.AllowDrag = False
        Me.txtAlterPosRemun.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlterPosRemun.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlterPosRemun.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlterPosRemun.Location = New System.Drawing.Point(407, 18)
        Me.txtAlterPosRemun.MaxLength = 8
        Me.txtAlterPosRemun.Name = "txtAlterPosRemun"
        Me.txtAlterPosRemun.Size = New System.Drawing.Size(73, 20)
        Me.txtAlterPosRemun.TabIndex = 6
        Me.txtAlterPosRemun.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(19, 281)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(495, 115)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ALTERAÇÃO DE HORÁRIO"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel7.Controls.Add(Label11)
        Me.FlowLayoutPanel7.Controls.Add(Me.txtNumeroDias)
        Me.FlowLayoutPanel7.Controls.Add(Label10)
        Me.FlowLayoutPanel7.Controls.Add(Me.txtDataEfeito)
        Me.FlowLayoutPanel7.Controls.Add(Label22)
        Me.FlowLayoutPanel7.Controls.Add(Me.txtDiferencaVencimento)
        Me.FlowLayoutPanel7.Controls.Add(Me.txtTotalAlteracaoHorario)
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(3, 77)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(484, 26)
        Me.FlowLayoutPanel7.TabIndex = 0
        Me.FlowLayoutPanel7.WrapContents = False
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(56, 3)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtNumeroDias.MaxLength = 3
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(22, 20)
        Me.txtNumeroDias.TabIndex = 6
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataEfeito
        '
        Me.txtDataEfeito.AllowDrag = False
        Me.txtDataEfeito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataEfeito.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataEfeito.CustomStyle = "Masked"
        Me.txtDataEfeito.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataEfeito.Location = New System.Drawing.Point(159, 3)
        Me.txtDataEfeito.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtDataEfeito.Mask = "##-##-####"
        Me.txtDataEfeito.Name = "txtDataEfeito"
        Me.txtDataEfeito.Size = New System.Drawing.Size(66, 20)
        Me.txtDataEfeito.TabIndex = 0
        Me.txtDataEfeito.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDiferencaVencimento
        '
        Me.txtDiferencaVencimento.AllowDrag = False
        Me.txtDiferencaVencimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiferencaVencimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiferencaVencimento.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiferencaVencimento.Location = New System.Drawing.Point(337, 3)
        Me.txtDiferencaVencimento.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtDiferencaVencimento.MaxLength = 8
        Me.txtDiferencaVencimento.Name = "txtDiferencaVencimento"
        Me.txtDiferencaVencimento.Size = New System.Drawing.Size(61, 20)
        Me.txtDiferencaVencimento.TabIndex = 6
        Me.txtDiferencaVencimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalAlteracaoHorario
        '
        Me.txtTotalAlteracaoHorario.AllowDrag = False
        Me.txtTotalAlteracaoHorario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalAlteracaoHorario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAlteracaoHorario.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAlteracaoHorario.Location = New System.Drawing.Point(404, 3)
        Me.txtTotalAlteracaoHorario.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtTotalAlteracaoHorario.MaxLength = 8
        Me.txtTotalAlteracaoHorario.Name = "txtTotalAlteracaoHorario"
        Me.txtTotalAlteracaoHorario.Size = New System.Drawing.Size(73, 20)
        Me.txtTotalAlteracaoHorario.TabIndex = 6
        Me.txtTotalAlteracaoHorario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel2.Controls.Add(Label19)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumeroHorasActuais)
        Me.FlowLayoutPanel2.Controls.Add(Label20)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtHorarioCompleto_Actual)
        Me.FlowLayoutPanel2.Controls.Add(Label21)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtValorHorasActuais)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 49)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(484, 26)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'txtNumeroHorasActuais
        '
        Me.txtNumeroHorasActuais.AllowDrag = False
        Me.txtNumeroHorasActuais.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroHorasActuais.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroHorasActuais.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroHorasActuais.Location = New System.Drawing.Point(129, 3)
        Me.txtNumeroHorasActuais.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtNumeroHorasActuais.MaxLength = 5
        Me.txtNumeroHorasActuais.Name = "txtNumeroHorasActuais"
        Me.txtNumeroHorasActuais.Size = New System.Drawing.Size(22, 20)
        Me.txtNumeroHorasActuais.TabIndex = 6
        Me.txtNumeroHorasActuais.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorarioCompleto_Actual
        '
        Me.txtHorarioCompleto_Actual.AllowDrag = False
        Me.txtHorarioCompleto_Actual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorarioCompleto_Actual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorarioCompleto_Actual.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorarioCompleto_Actual.Location = New System.Drawing.Point(269, 3)
        Me.txtHorarioCompleto_Actual.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtHorarioCompleto_Actual.MaxLength = 5
        Me.txtHorarioCompleto_Actual.Name = "txtHorarioCompleto_Actual"
        Me.txtHorarioCompleto_Actual.Size = New System.Drawing.Size(22, 20)
        Me.txtHorarioCompleto_Actual.TabIndex = 6
        Me.txtHorarioCompleto_Actual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorHorasActuais
        '
        Me.txtValorHorasActuais.AllowDrag = False
        Me.txtValorHorasActuais.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorHorasActuais.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorHorasActuais.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorHorasActuais.Location = New System.Drawing.Point(339, 3)
        Me.txtValorHorasActuais.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtValorHorasActuais.MaxLength = 8
        Me.txtValorHorasActuais.Name = "txtValorHorasActuais"
        Me.txtValorHorasActuais.Size = New System.Drawing.Size(61, 20)
        Me.txtValorHorasActuais.TabIndex = 6
        Me.txtValorHorasActuais.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel1.Controls.Add(Label14)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtNumeroHorasAnteriores)
        Me.FlowLayoutPanel1.Controls.Add(Label16)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtHorarioCompleto_Anterior)
        Me.FlowLayoutPanel1.Controls.Add(Label17)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtHorasAnteriores)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 21)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(484, 26)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtNumeroHorasAnteriores
        '
        Me.txtNumeroHorasAnteriores.AllowDrag = False
        Me.txtNumeroHorasAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroHorasAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroHorasAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroHorasAnteriores.Location = New System.Drawing.Point(129, 3)
        Me.txtNumeroHorasAnteriores.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtNumeroHorasAnteriores.MaxLength = 5
        Me.txtNumeroHorasAnteriores.Name = "txtNumeroHorasAnteriores"
        Me.txtNumeroHorasAnteriores.Size = New System.Drawing.Size(22, 20)
        Me.txtNumeroHorasAnteriores.TabIndex = 6
        Me.txtNumeroHorasAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorarioCompleto_Anterior
        '
        Me.txtHorarioCompleto_Anterior.AllowDrag = False
        Me.txtHorarioCompleto_Anterior.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorarioCompleto_Anterior.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorarioCompleto_Anterior.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorarioCompleto_Anterior.Location = New System.Drawing.Point(269, 3)
        Me.txtHorarioCompleto_Anterior.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtHorarioCompleto_Anterior.MaxLength = 5
        Me.txtHorarioCompleto_Anterior.Name = "txtHorarioCompleto_Anterior"
        Me.txtHorarioCompleto_Anterior.Size = New System.Drawing.Size(22, 20)
        Me.txtHorarioCompleto_Anterior.TabIndex = 6
        Me.txtHorarioCompleto_Anterior.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasAnteriores
        '
        Me.txtHorasAnteriores.AllowDrag = False
        Me.txtHorasAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasAnteriores.Location = New System.Drawing.Point(339, 3)
        Me.txtHorasAnteriores.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtHorasAnteriores.MaxLength = 8
        Me.txtHorasAnteriores.Name = "txtHorasAnteriores"
        Me.txtHorasAnteriores.Size = New System.Drawing.Size(61, 20)
        Me.txtHorasAnteriores.TabIndex = 6
        Me.txtHorasAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckbValordeduzir)
        Me.GroupBox2.Controls.Add(Me.ckbValorAcrescentar)
        Me.GroupBox2.Controls.Add(Me.txtValorFixo)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(19, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(495, 47)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "VALOR FIXO"
        '
        'ckbValordeduzir
        '
        Me.ckbValordeduzir.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbValordeduzir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbValordeduzir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbValordeduzir.Location = New System.Drawing.Point(363, 26)
        Me.ckbValordeduzir.Name = "ckbValordeduzir"
        Me.ckbValordeduzir.Size = New System.Drawing.Size(32, 20)
        Me.ckbValordeduzir.TabIndex = 8
        Me.ckbValordeduzir.Text = "-"
        Me.ToolTip1.SetToolTip(Me.ckbValordeduzir, "Valor a Deduzir")
        '
        'ckbValorAcrescentar
        '
        Me.ckbValorAcrescentar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbValorAcrescentar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbValorAcrescentar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbValorAcrescentar.Location = New System.Drawing.Point(363, 11)
        Me.ckbValorAcrescentar.Name = "ckbValorAcrescentar"
        Me.ckbValorAcrescentar.Size = New System.Drawing.Size(32, 20)
        Me.ckbValorAcrescentar.TabIndex = 7
        Me.ckbValorAcrescentar.Text = "+"
        Me.ToolTip1.SetToolTip(Me.ckbValorAcrescentar, "Valor a Acrescentar")
        '
        'txtValorFixo
        '
        Me.txtValorFixo.AllowDrag = False
        Me.txtValorFixo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFixo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFixo.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFixo.Location = New System.Drawing.Point(407, 18)
        Me.txtValorFixo.MaxLength = 8
        Me.txtValorFixo.Name = "txtValorFixo"
        Me.txtValorFixo.Size = New System.Drawing.Size(73, 20)
        Me.txtValorFixo.TabIndex = 6
        Me.txtValorFixo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel8)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel4)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel5)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(19, 107)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(495, 170)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DIFERENÇAS"
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel8.Controls.Add(Label3)
        Me.FlowLayoutPanel8.Controls.Add(Me.txtDiferenca)
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(3, 77)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(481, 26)
        Me.FlowLayoutPanel8.TabIndex = 0
        Me.FlowLayoutPanel8.WrapContents = False
        '
        'txtDiferenca
        '
        Me.txtDiferenca.AllowDrag = False
        Me.txtDiferenca.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiferenca.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiferenca.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiferenca.Location = New System.Drawing.Point(78, 3)
        Me.txtDiferenca.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtDiferenca.MaxLength = 8
        Me.txtDiferenca.Name = "txtDiferenca"
        Me.txtDiferenca.ReadOnly = True
        Me.txtDiferenca.Size = New System.Drawing.Size(62, 20)
        Me.txtDiferenca.TabIndex = 6
        Me.txtDiferenca.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel4.Controls.Add(Label6)
        Me.FlowLayoutPanel4.Controls.Add(Me.txtRetroactivosDias)
        Me.FlowLayoutPanel4.Controls.Add(Label9)
        Me.FlowLayoutPanel4.Controls.Add(Me.txtDataRetroactivosDias)
        Me.FlowLayoutPanel4.Controls.Add(Me.txtTotalRetroactivosDias)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 133)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(481, 26)
        Me.FlowLayoutPanel4.TabIndex = 0
        Me.FlowLayoutPanel4.WrapContents = False
        '
        'txtRetroactivosDias
        '
        Me.txtRetroactivosDias.AllowDrag = False
        Me.txtRetroactivosDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivosDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivosDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivosDias.Location = New System.Drawing.Point(150, 3)
        Me.txtRetroactivosDias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtRetroactivosDias.MaxLength = 3
        Me.txtRetroactivosDias.Name = "txtRetroactivosDias"
        Me.txtRetroactivosDias.Size = New System.Drawing.Size(34, 20)
        Me.txtRetroactivosDias.TabIndex = 6
        Me.txtRetroactivosDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataRetroactivosDias
        '
        Me.txtDataRetroactivosDias.AllowDrag = False
        Me.txtDataRetroactivosDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataRetroactivosDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataRetroactivosDias.CustomStyle = "Masked"
        Me.txtDataRetroactivosDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataRetroactivosDias.Location = New System.Drawing.Point(238, 3)
        Me.txtDataRetroactivosDias.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtDataRetroactivosDias.Mask = "##-##-####"
        Me.txtDataRetroactivosDias.Name = "txtDataRetroactivosDias"
        Me.txtDataRetroactivosDias.Size = New System.Drawing.Size(66, 20)
        Me.txtDataRetroactivosDias.TabIndex = 0
        Me.txtDataRetroactivosDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalRetroactivosDias
        '
        Me.txtTotalRetroactivosDias.AllowDrag = False
        Me.txtTotalRetroactivosDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRetroactivosDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRetroactivosDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRetroactivosDias.Location = New System.Drawing.Point(310, 3)
        Me.txtTotalRetroactivosDias.Margin = New Gizmox.WebGUI.Forms.Padding(49, 0, 0, 0)
        Me.txtTotalRetroactivosDias.MaxLength = 8
        Me.txtTotalRetroactivosDias.Name = "txtTotalRetroactivosDias"
        Me.txtTotalRetroactivosDias.Size = New System.Drawing.Size(73, 20)
        Me.txtTotalRetroactivosDias.TabIndex = 6
        Me.txtTotalRetroactivosDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel3.Controls.Add(Label1)
        Me.FlowLayoutPanel3.Controls.Add(Me.txtRetroactivosMeses)
        Me.FlowLayoutPanel3.Controls.Add(Label5)
        Me.FlowLayoutPanel3.Controls.Add(Me.txtDataretroactivosMeses)
        Me.FlowLayoutPanel3.Controls.Add(Me.txtTotalRetroactivosMeses)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 105)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(481, 26)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'txtRetroactivosMeses
        '
        Me.txtRetroactivosMeses.AllowDrag = False
        Me.txtRetroactivosMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivosMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivosMeses.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivosMeses.Location = New System.Drawing.Point(150, 3)
        Me.txtRetroactivosMeses.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtRetroactivosMeses.MaxLength = 3
        Me.txtRetroactivosMeses.Name = "txtRetroactivosMeses"
        Me.txtRetroactivosMeses.Size = New System.Drawing.Size(34, 20)
        Me.txtRetroactivosMeses.TabIndex = 6
        Me.txtRetroactivosMeses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataretroactivosMeses
        '
        Me.txtDataretroactivosMeses.AllowDrag = False
        Me.txtDataretroactivosMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataretroactivosMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataretroactivosMeses.CustomStyle = "Masked"
        Me.txtDataretroactivosMeses.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataretroactivosMeses.Location = New System.Drawing.Point(238, 3)
        Me.txtDataretroactivosMeses.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtDataretroactivosMeses.Mask = "##-##-####"
        Me.txtDataretroactivosMeses.Name = "txtDataretroactivosMeses"
        Me.txtDataretroactivosMeses.Size = New System.Drawing.Size(66, 20)
        Me.txtDataretroactivosMeses.TabIndex = 0
        Me.txtDataretroactivosMeses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalRetroactivosMeses
        '
        Me.txtTotalRetroactivosMeses.AllowDrag = False
        Me.txtTotalRetroactivosMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRetroactivosMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRetroactivosMeses.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRetroactivosMeses.Location = New System.Drawing.Point(310, 3)
        Me.txtTotalRetroactivosMeses.Margin = New Gizmox.WebGUI.Forms.Padding(49, 0, 0, 0)
        Me.txtTotalRetroactivosMeses.MaxLength = 8
        Me.txtTotalRetroactivosMeses.Name = "txtTotalRetroactivosMeses"
        Me.txtTotalRetroactivosMeses.Size = New System.Drawing.Size(73, 20)
        Me.txtTotalRetroactivosMeses.TabIndex = 6
        Me.txtTotalRetroactivosMeses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel5.Controls.Add(Label23)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtIndiceValorActual)
        Me.FlowLayoutPanel5.Controls.Add(Label24)
        Me.FlowLayoutPanel5.Controls.Add(Me.txtValorIndiceActual)
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(3, 49)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(481, 26)
        Me.FlowLayoutPanel5.TabIndex = 0
        Me.FlowLayoutPanel5.WrapContents = False
        '
        'txtIndiceValorActual
        '
        Me.txtIndiceValorActual.AllowDrag = False
        Me.txtIndiceValorActual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndiceValorActual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndiceValorActual.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndiceValorActual.Location = New System.Drawing.Point(106, 3)
        Me.txtIndiceValorActual.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtIndiceValorActual.MaxLength = 3
        Me.txtIndiceValorActual.Name = "txtIndiceValorActual"
        Me.txtIndiceValorActual.Size = New System.Drawing.Size(34, 20)
        Me.txtIndiceValorActual.TabIndex = 6
        Me.txtIndiceValorActual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorIndiceActual
        '
        Me.txtValorIndiceActual.AllowDrag = False
        Me.txtValorIndiceActual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorIndiceActual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorIndiceActual.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorIndiceActual.Location = New System.Drawing.Point(191, 3)
        Me.txtValorIndiceActual.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtValorIndiceActual.MaxLength = 8
        Me.txtValorIndiceActual.Name = "txtValorIndiceActual"
        Me.txtValorIndiceActual.ReadOnly = True
        Me.txtValorIndiceActual.Size = New System.Drawing.Size(62, 20)
        Me.txtValorIndiceActual.TabIndex = 6
        Me.txtValorIndiceActual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel6.Controls.Add(Label27)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtIndiceAnterior)
        Me.FlowLayoutPanel6.Controls.Add(Label28)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtValorIndiceAnterior)
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(3, 21)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(481, 26)
        Me.FlowLayoutPanel6.TabIndex = 0
        Me.FlowLayoutPanel6.WrapContents = False
        '
        'txtIndiceAnterior
        '
        Me.txtIndiceAnterior.AllowDrag = False
        Me.txtIndiceAnterior.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndiceAnterior.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndiceAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndiceAnterior.Location = New System.Drawing.Point(106, 3)
        Me.txtIndiceAnterior.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtIndiceAnterior.MaxLength = 3
        Me.txtIndiceAnterior.Name = "txtIndiceAnterior"
        Me.txtIndiceAnterior.Size = New System.Drawing.Size(34, 20)
        Me.txtIndiceAnterior.TabIndex = 6
        Me.txtIndiceAnterior.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorIndiceAnterior
        '
        Me.txtValorIndiceAnterior.AllowDrag = False
        Me.txtValorIndiceAnterior.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorIndiceAnterior.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorIndiceAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorIndiceAnterior.Location = New System.Drawing.Point(191, 3)
        Me.txtValorIndiceAnterior.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtValorIndiceAnterior.MaxLength = 8
        Me.txtValorIndiceAnterior.Name = "txtValorIndiceAnterior"
        Me.txtValorIndiceAnterior.ReadOnly = True
        Me.txtValorIndiceAnterior.Size = New System.Drawing.Size(62, 20)
        Me.txtValorIndiceAnterior.TabIndex = 6
        Me.txtValorIndiceAnterior.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Label8)
        Me.GroupBox4.Controls.Add(Label7)
        Me.GroupBox4.Controls.Add(Me.txtPRevistoDias)
        Me.GroupBox4.Controls.Add(Me.txtPrevistoMeses)
        Me.GroupBox4.Controls.Add(Label2)
        Me.GroupBox4.Controls.Add(Me.txtPrevistoTotal)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(19, 57)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(495, 47)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PREVISTO"
        '
        'txtPRevistoDias
        '
        Me.txtPRevistoDias.AllowDrag = False
        Me.txtPRevistoDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPRevistoDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPRevistoDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtPRevistoDias.Location = New System.Drawing.Point(260, 18)
        Me.txtPRevistoDias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtPRevistoDias.MaxLength = 2
        Me.txtPRevistoDias.Name = "txtPRevistoDias"
        Me.txtPRevistoDias.Size = New System.Drawing.Size(34, 20)
        Me.txtPRevistoDias.TabIndex = 6
        Me.txtPRevistoDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtPrevistoMeses
        '
        Me.txtPrevistoMeses.AllowDrag = False
        Me.txtPrevistoMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPrevistoMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPrevistoMeses.ForeColor = System.Drawing.Color.DimGray
        Me.txtPrevistoMeses.Location = New System.Drawing.Point(110, 18)
        Me.txtPrevistoMeses.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtPrevistoMeses.MaxLength = 1
        Me.txtPrevistoMeses.Name = "txtPrevistoMeses"
        Me.txtPrevistoMeses.Size = New System.Drawing.Size(34, 20)
        Me.txtPrevistoMeses.TabIndex = 6
        Me.txtPrevistoMeses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtPrevistoTotal
        '
        Me.txtPrevistoTotal.AllowDrag = False
        Me.txtPrevistoTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPrevistoTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPrevistoTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtPrevistoTotal.Location = New System.Drawing.Point(407, 18)
        Me.txtPrevistoTotal.MaxLength = 8
        Me.txtPrevistoTotal.Name = "txtPrevistoTotal"
        Me.txtPrevistoTotal.Size = New System.Drawing.Size(73, 20)
        Me.txtPrevistoTotal.TabIndex = 6
        Me.txtPrevistoTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(491, 458)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 192
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'JRetroactivosVencimentosBase
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(GroupBox5)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(535, 487)
        Me.Text = "RETROACTIVOS"
        GroupBox5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtNumeroHorasAnteriores As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorarioCompleto_Anterior As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasAnteriores As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtNumeroHorasActuais As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorarioCompleto_Actual As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorHorasActuais As Pessoal.TextBoxComVirgula
    Friend WithEvents ckbValordeduzir As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbValorAcrescentar As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtValorFixo As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel5 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtIndiceValorActual As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorIndiceActual As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel6 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtIndiceAnterior As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorIndiceAnterior As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtDataretroactivosMeses As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtRetroactivosMeses As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FlowLayoutPanel7 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtDataEfeito As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtNumeroDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDiferencaVencimento As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotalAlteracaoHorario As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel8 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtDiferenca As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtDataRetroactivosDias As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtRetroactivosDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTotalRetroactivosDias As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotalRetroactivosMeses As Pessoal.TextBoxComVirgula
    Friend WithEvents txtPrevistoTotal As Pessoal.TextBoxComVirgula
    Friend WithEvents txtPRevistoDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPrevistoMeses As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAlterPosRemun As Pessoal.TextBoxComVirgula
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
End Class
