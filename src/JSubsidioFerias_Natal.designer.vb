Partial Class JSubsidioFerias_Natal
    Inherits InovarMais.Core.Web.FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label27 As Gizmox.WebGUI.Forms.Label
        Dim Label28 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Dim Label21 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Dim Label26 As Gizmox.WebGUI.Forms.Label
        Dim Label29 As Gizmox.WebGUI.Forms.Label
        Dim Label30 As Gizmox.WebGUI.Forms.Label
        Dim Label31 As Gizmox.WebGUI.Forms.Label
        Dim Label33 As Gizmox.WebGUI.Forms.Label
        Dim Label34 As Gizmox.WebGUI.Forms.Label
        Dim Label37 As Gizmox.WebGUI.Forms.Label
        Dim Label38 As Gizmox.WebGUI.Forms.Label
        Dim Label40 As Gizmox.WebGUI.Forms.Label
        Dim Label41 As Gizmox.WebGUI.Forms.Label
        Dim Label39 As Gizmox.WebGUI.Forms.Label
        Dim Label43 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel6 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_AnosAnteriores_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_AnosAnteriores_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_AnosAnteriores_F = New TextBoxComVirgula()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel9 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_CorrenteAno_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_CorrenteAno_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_CorrenteAno_F = New TextBoxComVirgula()
        Me.GroupBox8 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel10 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_CorrenteAno_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_CorrenteAno_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_CorrenteAno_N = New TextBoxComVirgula()
        Me.GroupBox9 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel11 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_AnosAnteriores_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_AnosAnteriores_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_AnosAnteriores_N = New TextBoxComVirgula()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtOutrosRendimentosFerias = New TextBoxComVirgula()
        Me.txtOutrosRendimentosNatal = New TextBoxComVirgula()
        Me.txtDiasTrabalho = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_F2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtSubBaseFerias2 = New TextBoxComVirgula()
        Me.lblFerias = New Gizmox.WebGUI.Forms.Label()
        Me.txtFeriasPagasJunho = New TextBoxComVirgula()
        Me.FlowLayoutPanel15 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.lbVencBaseFerias = New Gizmox.WebGUI.Forms.Label()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesObrigatorias_F = New TextBoxComVirgula()
        Me.txtAlteracoesObrigatorias_F_R = New TextBoxComVirgula()
        Me.txtTotal_F2 = New TextBoxComVirgula()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesFacultativas_F = New TextBoxComVirgula()
        Me.txtAlteracoesFacultativas_F_R = New TextBoxComVirgula()
        Me.Label44 = New Gizmox.WebGUI.Forms.Label()
        Me.txtVencBaseFerias = New TextBoxComVirgula()
        Me.txtNumDuodecimos_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox7 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.flpNatalDepois2013 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtVencBaseNatal2013 = New TextBoxComVirgula()
        Me.txtTaxaReducaoNatal = New TextBoxComVirgula()
        Me.txtSubBaseNatal2 = New TextBoxComVirgula()
        Me.txtTotal_N2013 = New TextBoxComVirgula()
        Me.FlowLayoutPanel16 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.flpNatalAntes2013 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtVencBaseNatal = New TextBoxComVirgula()
        Me.txtSubBaseNatal = New TextBoxComVirgula()
        Me.txtTotal_N = New TextBoxComVirgula()
        Me.FlowLayoutPanel13 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesObrigatorias_N = New TextBoxComVirgula()
        Me.txtAlteracoesObrigatorias_N_R = New TextBoxComVirgula()
        Me.FlowLayoutPanel14 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesFacultativas_N = New TextBoxComVirgula()
        Me.txtAlteracoesFacultativas_N_R = New TextBoxComVirgula()
        Me.txtNumDuodecimos_N = New Gizmox.WebGUI.Forms.TextBox()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label27 = New Gizmox.WebGUI.Forms.Label()
        Label28 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Label20 = New Gizmox.WebGUI.Forms.Label()
        Label21 = New Gizmox.WebGUI.Forms.Label()
        Label22 = New Gizmox.WebGUI.Forms.Label()
        Label23 = New Gizmox.WebGUI.Forms.Label()
        Label24 = New Gizmox.WebGUI.Forms.Label()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        Label26 = New Gizmox.WebGUI.Forms.Label()
        Label29 = New Gizmox.WebGUI.Forms.Label()
        Label30 = New Gizmox.WebGUI.Forms.Label()
        Label31 = New Gizmox.WebGUI.Forms.Label()
        Label33 = New Gizmox.WebGUI.Forms.Label()
        Label34 = New Gizmox.WebGUI.Forms.Label()
        Label37 = New Gizmox.WebGUI.Forms.Label()
        Label38 = New Gizmox.WebGUI.Forms.Label()
        Label40 = New Gizmox.WebGUI.Forms.Label()
        Label41 = New Gizmox.WebGUI.Forms.Label()
        Label39 = New Gizmox.WebGUI.Forms.Label()
        Label43 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.FlowLayoutPanel11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel15.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.flpNatalDepois2013.SuspendLayout()
        Me.FlowLayoutPanel16.SuspendLayout()
        Me.flpNatalAntes2013.SuspendLayout()
        Me.FlowLayoutPanel13.SuspendLayout()
        Me.FlowLayoutPanel14.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(431, 512)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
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
        Label1.Text = "Alt. Facult. Posic. Remun."
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(214, 0)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(100, 23)
        Label2.TabIndex = 0
        Label2.Text = "Anos Anteriores"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(466, 283)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(96, 23)
        Label3.TabIndex = 0
        Label3.Text = "N.º Duodécimos"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label3.Visible = False
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(3, 0)
        Label14.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(97, 23)
        Label14.TabIndex = 0
        Label14.Text = "N.º Duodécimos"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(142, 0)
        Label15.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(50, 23)
        Label15.TabIndex = 0
        Label15.Text = "N.º Dias"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label27.Location = New System.Drawing.Point(5, 0)
        Label27.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(97, 23)
        Label27.TabIndex = 0
        Label27.Text = "N.º Duodécimos"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label28.Location = New System.Drawing.Point(142, 0)
        Label28.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(50, 23)
        Label28.TabIndex = 0
        Label28.Text = "N.º Dias"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label16.Location = New System.Drawing.Point(3, 0)
        Label16.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(97, 23)
        Label16.TabIndex = 0
        Label16.Text = "N.º Duodécimos"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(142, 0)
        Label17.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(50, 23)
        Label17.TabIndex = 0
        Label17.Text = "N.º Dias"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label18.Location = New System.Drawing.Point(3, 0)
        Label18.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(97, 23)
        Label18.TabIndex = 0
        Label18.Text = "N.º Duodécimos"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label19.Location = New System.Drawing.Point(142, 0)
        Label19.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(50, 23)
        Label19.TabIndex = 0
        Label19.Text = "N.º Dias"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label20.Location = New System.Drawing.Point(499, 333)
        Label20.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(42, 23)
        Label20.TabIndex = 0
        Label20.Text = "Duod."
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label20.Visible = False
        '
        'Label21
        '
        Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label21.Location = New System.Drawing.Point(161, 0)
        Label21.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(115, 23)
        Label21.TabIndex = 0
        Label21.Text = "/ 365 x Dias Trab."
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label22.Location = New System.Drawing.Point(3, 0)
        Label22.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(141, 23)
        Label22.TabIndex = 0
        Label22.Text = "Alt. Obrig. Posic. Remun."
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label23.Location = New System.Drawing.Point(3, 0)
        Label23.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(141, 23)
        Label23.TabIndex = 0
        Label23.Text = "Alt. Facult. Posic. Remun."
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label24.Location = New System.Drawing.Point(3, 0)
        Label24.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(141, 23)
        Label24.TabIndex = 0
        Label24.Text = "Alt. Obrig. Posic. Remun."
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label25.Location = New System.Drawing.Point(214, 0)
        Label25.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(100, 23)
        Label25.TabIndex = 0
        Label25.Text = "Anos Anteriores"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label26.Location = New System.Drawing.Point(214, 0)
        Label26.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(100, 23)
        Label26.TabIndex = 0
        Label26.Text = "Anos Anteriores"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label29.Location = New System.Drawing.Point(214, 0)
        Label29.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(100, 23)
        Label29.TabIndex = 0
        Label29.Text = "Anos Anteriores"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label30.Location = New System.Drawing.Point(3, 0)
        Label30.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(314, 23)
        Label30.TabIndex = 0
        Label30.Text = "Outros Rendimentos para efeitos de Redução Salarial"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label31.Location = New System.Drawing.Point(3, 0)
        Label31.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(313, 23)
        Label31.TabIndex = 0
        Label31.Text = "Outros Rendimentos para efeitos de Redução Salarial"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label33.Location = New System.Drawing.Point(5, 0)
        Label33.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(47, 23)
        Label33.TabIndex = 0
        Label33.Text = "V. Base"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label34.Location = New System.Drawing.Point(103, 0)
        Label34.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(10, 23)
        Label34.TabIndex = 0
        Label34.Text = "="
        Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label37.Location = New System.Drawing.Point(304, 0)
        Label37.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(50, 23)
        Label37.TabIndex = 0
        Label37.Text = "="
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label38.Location = New System.Drawing.Point(5, 0)
        Label38.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(47, 23)
        Label38.TabIndex = 0
        Label38.Text = "V. Base"
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label40.Location = New System.Drawing.Point(105, 0)
        Label40.Margin = New Gizmox.WebGUI.Forms.Padding(6, 0, 0, 0)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(68, 23)
        Label40.TabIndex = 0
        Label40.Text = "Taxa Red."
        Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label41.Location = New System.Drawing.Point(306, 0)
        Label41.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(47, 23)
        Label41.TabIndex = 0
        Label41.Text = "/ 12 ="
        Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label39.Location = New System.Drawing.Point(230, 0)
        Label39.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(19, 23)
        Label39.TabIndex = 0
        Label39.Text = "="
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label43.Location = New System.Drawing.Point(7, 45)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(13, 23)
        Label43.TabIndex = 0
        Label43.Text = "("
        Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(44, 45)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(134, 23)
        Label5.TabIndex = 0
        Label5.Text = "Dias Trab. X 22)/365 = "
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(429, 48)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "RETROACTIVOS ANOS ANTERIORES"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel6.Controls.Add(Label14)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtNumDuodecimos_AnosAnteriores_F)
        Me.FlowLayoutPanel6.Controls.Add(Label15)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtNumDias_AnosAnteriores_F)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtValorTotal_AnosAnteriores_F)
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel6.TabIndex = 0
        Me.FlowLayoutPanel6.WrapContents = False
        '
        'txtNumDuodecimos_AnosAnteriores_F
        '
        Me.txtNumDuodecimos_AnosAnteriores_F.AllowDrag = False
        Me.txtNumDuodecimos_AnosAnteriores_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_AnosAnteriores_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDuodecimos_AnosAnteriores_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_AnosAnteriores_F.Location = New System.Drawing.Point(106, 3)
        Me.txtNumDuodecimos_AnosAnteriores_F.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDuodecimos_AnosAnteriores_F.MaxLength = 3
        Me.txtNumDuodecimos_AnosAnteriores_F.Name = "txtNumDuodecimos_AnosAnteriores_F"
        Me.txtNumDuodecimos_AnosAnteriores_F.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_AnosAnteriores_F.TabIndex = 6
        Me.txtNumDuodecimos_AnosAnteriores_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumDias_AnosAnteriores_F
        '
        Me.txtNumDias_AnosAnteriores_F.AllowDrag = False
        Me.txtNumDias_AnosAnteriores_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_AnosAnteriores_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_AnosAnteriores_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_AnosAnteriores_F.Location = New System.Drawing.Point(197, 0)
        Me.txtNumDias_AnosAnteriores_F.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias_AnosAnteriores_F.MaxLength = 3
        Me.txtNumDias_AnosAnteriores_F.Name = "txtNumDias_AnosAnteriores_F"
        Me.txtNumDias_AnosAnteriores_F.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDias_AnosAnteriores_F.TabIndex = 6
        Me.txtNumDias_AnosAnteriores_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorTotal_AnosAnteriores_F
        '
        Me.txtValorTotal_AnosAnteriores_F.AllowDrag = False
        Me.txtValorTotal_AnosAnteriores_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_AnosAnteriores_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_AnosAnteriores_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_AnosAnteriores_F.Location = New System.Drawing.Point(354, 0)
        Me.txtValorTotal_AnosAnteriores_F.Margin = New Gizmox.WebGUI.Forms.Padding(132, 0, 0, 0)
        Me.txtValorTotal_AnosAnteriores_F.MaxLength = 8
        Me.txtValorTotal_AnosAnteriores_F.Name = "txtValorTotal_AnosAnteriores_F"
        Me.txtValorTotal_AnosAnteriores_F.Size = New System.Drawing.Size(63, 20)
        Me.txtValorTotal_AnosAnteriores_F.TabIndex = 6
        Me.txtValorTotal_AnosAnteriores_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel9)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 146)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(429, 50)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "RETROACTIVOS CORRENTE ANO"
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel9.Controls.Add(Label27)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtNumDuodecimos_CorrenteAno_F)
        Me.FlowLayoutPanel9.Controls.Add(Label28)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtNumDias_CorrenteAno_F)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtValorTotal_CorrenteAno_F)
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(3, 17)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel9.TabIndex = 0
        Me.FlowLayoutPanel9.WrapContents = False
        '
        'txtNumDuodecimos_CorrenteAno_F
        '
        Me.txtNumDuodecimos_CorrenteAno_F.AllowDrag = False
        Me.txtNumDuodecimos_CorrenteAno_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_CorrenteAno_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDuodecimos_CorrenteAno_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_CorrenteAno_F.Location = New System.Drawing.Point(107, 0)
        Me.txtNumDuodecimos_CorrenteAno_F.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDuodecimos_CorrenteAno_F.MaxLength = 2
        Me.txtNumDuodecimos_CorrenteAno_F.Name = "txtNumDuodecimos_CorrenteAno_F"
        Me.txtNumDuodecimos_CorrenteAno_F.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_CorrenteAno_F.TabIndex = 6
        Me.txtNumDuodecimos_CorrenteAno_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumDias_CorrenteAno_F
        '
        Me.txtNumDias_CorrenteAno_F.AllowDrag = False
        Me.txtNumDias_CorrenteAno_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_CorrenteAno_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_CorrenteAno_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_CorrenteAno_F.Location = New System.Drawing.Point(197, 0)
        Me.txtNumDias_CorrenteAno_F.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias_CorrenteAno_F.MaxLength = 4
        Me.txtNumDias_CorrenteAno_F.Name = "txtNumDias_CorrenteAno_F"
        Me.txtNumDias_CorrenteAno_F.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDias_CorrenteAno_F.TabIndex = 6
        Me.txtNumDias_CorrenteAno_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorTotal_CorrenteAno_F
        '
        Me.txtValorTotal_CorrenteAno_F.AllowDrag = False
        Me.txtValorTotal_CorrenteAno_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_CorrenteAno_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_CorrenteAno_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_CorrenteAno_F.Location = New System.Drawing.Point(354, 0)
        Me.txtValorTotal_CorrenteAno_F.Margin = New Gizmox.WebGUI.Forms.Padding(132, 0, 0, 0)
        Me.txtValorTotal_CorrenteAno_F.MaxLength = 8
        Me.txtValorTotal_CorrenteAno_F.Name = "txtValorTotal_CorrenteAno_F"
        Me.txtValorTotal_CorrenteAno_F.Size = New System.Drawing.Size(63, 20)
        Me.txtValorTotal_CorrenteAno_F.TabIndex = 6
        Me.txtValorTotal_CorrenteAno_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.FlowLayoutPanel10)
        Me.GroupBox8.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(7, 143)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(429, 50)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "RETROACTIVOS CORRENTE ANO"
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel10.Controls.Add(Label16)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtNumDuodecimos_CorrenteAno_N)
        Me.FlowLayoutPanel10.Controls.Add(Label17)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtNumDias_CorrenteAno_N)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtValorTotal_CorrenteAno_N)
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(3, 17)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel10.TabIndex = 0
        Me.FlowLayoutPanel10.WrapContents = False
        '
        'txtNumDuodecimos_CorrenteAno_N
        '
        Me.txtNumDuodecimos_CorrenteAno_N.AllowDrag = False
        Me.txtNumDuodecimos_CorrenteAno_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_CorrenteAno_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDuodecimos_CorrenteAno_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_CorrenteAno_N.Location = New System.Drawing.Point(106, 3)
        Me.txtNumDuodecimos_CorrenteAno_N.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDuodecimos_CorrenteAno_N.MaxLength = 2
        Me.txtNumDuodecimos_CorrenteAno_N.Name = "txtNumDuodecimos_CorrenteAno_N"
        Me.txtNumDuodecimos_CorrenteAno_N.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_CorrenteAno_N.TabIndex = 6
        Me.txtNumDuodecimos_CorrenteAno_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumDias_CorrenteAno_N
        '
        Me.txtNumDias_CorrenteAno_N.AllowDrag = False
        Me.txtNumDias_CorrenteAno_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_CorrenteAno_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_CorrenteAno_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_CorrenteAno_N.Location = New System.Drawing.Point(197, 0)
        Me.txtNumDias_CorrenteAno_N.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias_CorrenteAno_N.MaxLength = 4
        Me.txtNumDias_CorrenteAno_N.Name = "txtNumDias_CorrenteAno_N"
        Me.txtNumDias_CorrenteAno_N.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDias_CorrenteAno_N.TabIndex = 6
        Me.txtNumDias_CorrenteAno_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorTotal_CorrenteAno_N
        '
        Me.txtValorTotal_CorrenteAno_N.AllowDrag = False
        Me.txtValorTotal_CorrenteAno_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_CorrenteAno_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_CorrenteAno_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_CorrenteAno_N.Location = New System.Drawing.Point(354, 0)
        Me.txtValorTotal_CorrenteAno_N.Margin = New Gizmox.WebGUI.Forms.Padding(132, 0, 0, 0)
        Me.txtValorTotal_CorrenteAno_N.MaxLength = 8
        Me.txtValorTotal_CorrenteAno_N.Name = "txtValorTotal_CorrenteAno_N"
        Me.txtValorTotal_CorrenteAno_N.Size = New System.Drawing.Size(63, 20)
        Me.txtValorTotal_CorrenteAno_N.TabIndex = 6
        Me.txtValorTotal_CorrenteAno_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.FlowLayoutPanel11)
        Me.GroupBox9.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(7, 197)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(429, 48)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "RETROACTIVOS ANOS ANTERIORES"
        '
        'FlowLayoutPanel11
        '
        Me.FlowLayoutPanel11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel11.Controls.Add(Label18)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtNumDuodecimos_AnosAnteriores_N)
        Me.FlowLayoutPanel11.Controls.Add(Label19)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtNumDias_AnosAnteriores_N)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtValorTotal_AnosAnteriores_N)
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel11.TabIndex = 0
        Me.FlowLayoutPanel11.WrapContents = False
        '
        'txtNumDuodecimos_AnosAnteriores_N
        '
        Me.txtNumDuodecimos_AnosAnteriores_N.AllowDrag = False
        Me.txtNumDuodecimos_AnosAnteriores_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_AnosAnteriores_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDuodecimos_AnosAnteriores_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_AnosAnteriores_N.Location = New System.Drawing.Point(106, 3)
        Me.txtNumDuodecimos_AnosAnteriores_N.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDuodecimos_AnosAnteriores_N.MaxLength = 3
        Me.txtNumDuodecimos_AnosAnteriores_N.Name = "txtNumDuodecimos_AnosAnteriores_N"
        Me.txtNumDuodecimos_AnosAnteriores_N.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_AnosAnteriores_N.TabIndex = 6
        Me.txtNumDuodecimos_AnosAnteriores_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumDias_AnosAnteriores_N
        '
        Me.txtNumDias_AnosAnteriores_N.AllowDrag = False
        Me.txtNumDias_AnosAnteriores_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_AnosAnteriores_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_AnosAnteriores_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_AnosAnteriores_N.Location = New System.Drawing.Point(197, 0)
        Me.txtNumDias_AnosAnteriores_N.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDias_AnosAnteriores_N.MaxLength = 4
        Me.txtNumDias_AnosAnteriores_N.Name = "txtNumDias_AnosAnteriores_N"
        Me.txtNumDias_AnosAnteriores_N.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDias_AnosAnteriores_N.TabIndex = 6
        Me.txtNumDias_AnosAnteriores_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorTotal_AnosAnteriores_N
        '
        Me.txtValorTotal_AnosAnteriores_N.AllowDrag = False
        Me.txtValorTotal_AnosAnteriores_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_AnosAnteriores_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_AnosAnteriores_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_AnosAnteriores_N.Location = New System.Drawing.Point(354, 0)
        Me.txtValorTotal_AnosAnteriores_N.Margin = New Gizmox.WebGUI.Forms.Padding(132, 0, 0, 0)
        Me.txtValorTotal_AnosAnteriores_N.MaxLength = 8
        Me.txtValorTotal_AnosAnteriores_N.Name = "txtValorTotal_AnosAnteriores_N"
        Me.txtValorTotal_AnosAnteriores_N.Size = New System.Drawing.Size(63, 20)
        Me.txtValorTotal_AnosAnteriores_N.TabIndex = 6
        Me.txtValorTotal_AnosAnteriores_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtOutrosRendimentosFerias
        '
        Me.txtOutrosRendimentosFerias.AllowDrag = False
        Me.txtOutrosRendimentosFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtOutrosRendimentosFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtOutrosRendimentosFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtOutrosRendimentosFerias.Location = New System.Drawing.Point(323, 3)
        Me.txtOutrosRendimentosFerias.Margin = New Gizmox.WebGUI.Forms.Padding(36, 0, 0, 0)
        Me.txtOutrosRendimentosFerias.Name = "txtOutrosRendimentosFerias"
        Me.txtOutrosRendimentosFerias.Size = New System.Drawing.Size(63, 20)
        Me.txtOutrosRendimentosFerias.TabIndex = 6
        Me.txtOutrosRendimentosFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtOutrosRendimentosFerias, "Outros Rendimentos que o Funcionario/Docente tenha e que devem ser contabilizados " &
        "para efeitos de Taxa de Redução Salarial")
        '
        'txtOutrosRendimentosNatal
        '
        Me.txtOutrosRendimentosNatal.AllowDrag = False
        Me.txtOutrosRendimentosNatal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtOutrosRendimentosNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtOutrosRendimentosNatal.ForeColor = System.Drawing.Color.DimGray
        Me.txtOutrosRendimentosNatal.Location = New System.Drawing.Point(322, 3)
        Me.txtOutrosRendimentosNatal.Margin = New Gizmox.WebGUI.Forms.Padding(36, 0, 0, 0)
        Me.txtOutrosRendimentosNatal.Name = "txtOutrosRendimentosNatal"
        Me.txtOutrosRendimentosNatal.Size = New System.Drawing.Size(63, 20)
        Me.txtOutrosRendimentosNatal.TabIndex = 6
        Me.txtOutrosRendimentosNatal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtOutrosRendimentosNatal, "Outros Rendimentos que o Funcionario/Docente tenha e que devem ser contabilizados " &
        "para efeitos de Taxa de Redução Salarial")
        '
        'txtDiasTrabalho
        '
        Me.txtDiasTrabalho.AllowDrag = False
        Me.txtDiasTrabalho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiasTrabalho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiasTrabalho.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasTrabalho.Location = New System.Drawing.Point(469, 333)
        Me.txtDiasTrabalho.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtDiasTrabalho.MaxLength = 3
        Me.txtDiasTrabalho.Name = "txtDiasTrabalho"
        Me.txtDiasTrabalho.Size = New System.Drawing.Size(25, 20)
        Me.txtDiasTrabalho.TabIndex = 6
        Me.txtDiasTrabalho.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDiasTrabalho, "Nº de Dias de Trabalho")
        Me.txtDiasTrabalho.Visible = False
        '
        'txtNumDias_F2
        '
        Me.txtNumDias_F2.AllowDrag = False
        Me.txtNumDias_F2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_F2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_F2.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_F2.Location = New System.Drawing.Point(16, 45)
        Me.txtNumDias_F2.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumDias_F2.MaxLength = 4
        Me.txtNumDias_F2.Name = "txtNumDias_F2"
        Me.txtNumDias_F2.Size = New System.Drawing.Size(28, 20)
        Me.txtNumDias_F2.TabIndex = 6
        Me.txtNumDias_F2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumDias_F2, "Faça ""Enter"" para calcular os valores")
        '
        'txtNumDias_N
        '
        Me.txtNumDias_N.AllowDrag = False
        Me.txtNumDias_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDias_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_N.Location = New System.Drawing.Point(277, 0)
        Me.txtNumDias_N.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtNumDias_N.MaxLength = 4
        Me.txtNumDias_N.Name = "txtNumDias_N"
        Me.txtNumDias_N.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDias_N.TabIndex = 6
        Me.txtNumDias_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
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
        Me.FlowLayoutPanel3.Controls.Add(Me.Label7)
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
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(129, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.TabStop = True
        Me.Label7.Text = "N.º Horas"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel4.Controls.Add(Me.Label9)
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
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(129, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 23)
        Me.Label9.TabIndex = 0
        Me.Label9.TabStop = True
        Me.Label9.Text = "N.º Horas"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.FlowLayoutPanel7.Controls.Add(Me.Label11)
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
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(129, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.TabStop = True
        Me.Label11.Text = "N.º Horas"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel8.Controls.Add(Me.Label13)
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
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(129, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.TabStop = True
        Me.Label13.Text = "N.º Horas"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNumDias_F2)
        Me.GroupBox1.Controls.Add(Label5)
        Me.GroupBox1.Controls.Add(Me.txtSubBaseFerias2)
        Me.GroupBox1.Controls.Add(Me.lblFerias)
        Me.GroupBox1.Controls.Add(Me.txtFeriasPagasJunho)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel15)
        Me.GroupBox1.Controls.Add(Label43)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.lbVencBaseFerias)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox1.Controls.Add(Me.txtTotal_F2)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(442, 251)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " SUBSÍDIO DE FÉRIAS"
        '
        'txtSubBaseFerias2
        '
        Me.txtSubBaseFerias2.AllowDrag = False
        Me.txtSubBaseFerias2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubBaseFerias2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubBaseFerias2.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubBaseFerias2.Location = New System.Drawing.Point(264, 46)
        Me.txtSubBaseFerias2.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSubBaseFerias2.MaxLength = 10
        Me.txtSubBaseFerias2.Name = "txtSubBaseFerias2"
        Me.txtSubBaseFerias2.Size = New System.Drawing.Size(47, 20)
        Me.txtSubBaseFerias2.TabIndex = 6
        Me.txtSubBaseFerias2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblFerias
        '
        Me.lblFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFerias.Location = New System.Drawing.Point(303, 69)
        Me.lblFerias.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.lblFerias.Name = "lblFerias"
        Me.lblFerias.Size = New System.Drawing.Size(59, 23)
        Me.lblFerias.TabIndex = 0
        Me.lblFerias.Text = "Junho"
        Me.lblFerias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFerias.Visible = False
        '
        'txtFeriasPagasJunho
        '
        Me.txtFeriasPagasJunho.AllowDrag = False
        Me.txtFeriasPagasJunho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFeriasPagasJunho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFeriasPagasJunho.ForeColor = System.Drawing.Color.DimGray
        Me.txtFeriasPagasJunho.Location = New System.Drawing.Point(364, 69)
        Me.txtFeriasPagasJunho.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtFeriasPagasJunho.MaxLength = 10
        Me.txtFeriasPagasJunho.Name = "txtFeriasPagasJunho"
        Me.txtFeriasPagasJunho.ReadOnly = True
        Me.txtFeriasPagasJunho.Size = New System.Drawing.Size(63, 20)
        Me.txtFeriasPagasJunho.TabIndex = 6
        Me.txtFeriasPagasJunho.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.txtFeriasPagasJunho.Visible = False
        '
        'FlowLayoutPanel15
        '
        Me.FlowLayoutPanel15.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel15.Controls.Add(Label30)
        Me.FlowLayoutPanel15.Controls.Add(Me.txtOutrosRendimentosFerias)
        Me.FlowLayoutPanel15.Location = New System.Drawing.Point(10, 16)
        Me.FlowLayoutPanel15.Name = "FlowLayoutPanel15"
        Me.FlowLayoutPanel15.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel15.TabIndex = 0
        Me.FlowLayoutPanel15.WrapContents = False
        '
        'lbVencBaseFerias
        '
        Me.lbVencBaseFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbVencBaseFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbVencBaseFerias.Location = New System.Drawing.Point(174, 45)
        Me.lbVencBaseFerias.Name = "lbVencBaseFerias"
        Me.lbVencBaseFerias.Size = New System.Drawing.Size(85, 23)
        Me.lbVencBaseFerias.TabIndex = 0
        Me.lbVencBaseFerias.Text = "1.365 *"
        Me.lbVencBaseFerias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel2.Controls.Add(Label24)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtAlteracoesObrigatorias_F)
        Me.FlowLayoutPanel2.Controls.Add(Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtAlteracoesObrigatorias_F_R)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(10, 90)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'txtAlteracoesObrigatorias_F
        '
        Me.txtAlteracoesObrigatorias_F.AllowDrag = False
        Me.txtAlteracoesObrigatorias_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesObrigatorias_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigatorias_F.Location = New System.Drawing.Point(150, 3)
        Me.txtAlteracoesObrigatorias_F.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesObrigatorias_F.MaxLength = 8
        Me.txtAlteracoesObrigatorias_F.Name = "txtAlteracoesObrigatorias_F"
        Me.txtAlteracoesObrigatorias_F.Size = New System.Drawing.Size(58, 20)
        Me.txtAlteracoesObrigatorias_F.TabIndex = 6
        Me.txtAlteracoesObrigatorias_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtAlteracoesObrigatorias_F_R
        '
        Me.txtAlteracoesObrigatorias_F_R.AllowDrag = False
        Me.txtAlteracoesObrigatorias_F_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_F_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesObrigatorias_F_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigatorias_F_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesObrigatorias_F_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesObrigatorias_F_R.MaxLength = 8
        Me.txtAlteracoesObrigatorias_F_R.Name = "txtAlteracoesObrigatorias_F_R"
        Me.txtAlteracoesObrigatorias_F_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesObrigatorias_F_R.TabIndex = 6
        Me.txtAlteracoesObrigatorias_F_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotal_F2
        '
        Me.txtTotal_F2.AllowDrag = False
        Me.txtTotal_F2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal_F2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal_F2.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal_F2.Location = New System.Drawing.Point(364, 45)
        Me.txtTotal_F2.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotal_F2.MaxLength = 8
        Me.txtTotal_F2.Name = "txtTotal_F2"
        Me.txtTotal_F2.Size = New System.Drawing.Size(64, 20)
        Me.txtTotal_F2.TabIndex = 6
        Me.txtTotal_F2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel1.Controls.Add(Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtAlteracoesFacultativas_F)
        Me.FlowLayoutPanel1.Controls.Add(Label25)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtAlteracoesFacultativas_F_R)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 120)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(420, 25)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtAlteracoesFacultativas_F
        '
        Me.txtAlteracoesFacultativas_F.AllowDrag = False
        Me.txtAlteracoesFacultativas_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesFacultativas_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesFacultativas_F.Location = New System.Drawing.Point(150, 3)
        Me.txtAlteracoesFacultativas_F.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesFacultativas_F.MaxLength = 8
        Me.txtAlteracoesFacultativas_F.Name = "txtAlteracoesFacultativas_F"
        Me.txtAlteracoesFacultativas_F.Size = New System.Drawing.Size(58, 20)
        Me.txtAlteracoesFacultativas_F.TabIndex = 6
        Me.txtAlteracoesFacultativas_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtAlteracoesFacultativas_F_R
        '
        Me.txtAlteracoesFacultativas_F_R.AllowDrag = False
        Me.txtAlteracoesFacultativas_F_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_F_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesFacultativas_F_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesFacultativas_F_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesFacultativas_F_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesFacultativas_F_R.MaxLength = 8
        Me.txtAlteracoesFacultativas_F_R.Name = "txtAlteracoesFacultativas_F_R"
        Me.txtAlteracoesFacultativas_F_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesFacultativas_F_R.TabIndex = 6
        Me.txtAlteracoesFacultativas_F_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(309, 45)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 23)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "/30))) ="
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVencBaseFerias
        '
        Me.txtVencBaseFerias.AllowDrag = False
        Me.txtVencBaseFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencBaseFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencBaseFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencBaseFerias.Location = New System.Drawing.Point(469, 77)
        Me.txtVencBaseFerias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtVencBaseFerias.MaxLength = 10
        Me.txtVencBaseFerias.Name = "txtVencBaseFerias"
        Me.txtVencBaseFerias.Size = New System.Drawing.Size(47, 20)
        Me.txtVencBaseFerias.TabIndex = 6
        Me.txtVencBaseFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumDuodecimos_F
        '
        Me.txtNumDuodecimos_F.AllowDrag = False
        Me.txtNumDuodecimos_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDuodecimos_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_F.Location = New System.Drawing.Point(567, 283)
        Me.txtNumDuodecimos_F.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDuodecimos_F.MaxLength = 2
        Me.txtNumDuodecimos_F.Name = "txtNumDuodecimos_F"
        Me.txtNumDuodecimos_F.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_F.TabIndex = 6
        Me.txtNumDuodecimos_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumDuodecimos_F.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.flpNatalDepois2013)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel16)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.GroupBox9)
        Me.GroupBox7.Controls.Add(Me.flpNatalAntes2013)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel13)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel14)
        Me.GroupBox7.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox7.Location = New System.Drawing.Point(12, 260)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(442, 249)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " SUBSÍDIO DE NATAL"
        '
        'flpNatalDepois2013
        '
        Me.flpNatalDepois2013.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.flpNatalDepois2013.Controls.Add(Label38)
        Me.flpNatalDepois2013.Controls.Add(Me.txtVencBaseNatal2013)
        Me.flpNatalDepois2013.Controls.Add(Label40)
        Me.flpNatalDepois2013.Controls.Add(Me.txtTaxaReducaoNatal)
        Me.flpNatalDepois2013.Controls.Add(Label39)
        Me.flpNatalDepois2013.Controls.Add(Me.txtSubBaseNatal2)
        Me.flpNatalDepois2013.Controls.Add(Label41)
        Me.flpNatalDepois2013.Controls.Add(Me.txtTotal_N2013)
        Me.flpNatalDepois2013.Location = New System.Drawing.Point(9, 50)
        Me.flpNatalDepois2013.Name = "flpNatalDepois2013"
        Me.flpNatalDepois2013.Size = New System.Drawing.Size(423, 24)
        Me.flpNatalDepois2013.TabIndex = 0
        Me.flpNatalDepois2013.WrapContents = False
        '
        'txtVencBaseNatal2013
        '
        Me.txtVencBaseNatal2013.AllowDrag = False
        Me.txtVencBaseNatal2013.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencBaseNatal2013.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencBaseNatal2013.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencBaseNatal2013.Location = New System.Drawing.Point(52, 0)
        Me.txtVencBaseNatal2013.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtVencBaseNatal2013.MaxLength = 10
        Me.txtVencBaseNatal2013.Name = "txtVencBaseNatal2013"
        Me.txtVencBaseNatal2013.Size = New System.Drawing.Size(47, 20)
        Me.txtVencBaseNatal2013.TabIndex = 6
        Me.txtVencBaseNatal2013.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTaxaReducaoNatal
        '
        Me.txtTaxaReducaoNatal.AllowDrag = False
        Me.txtTaxaReducaoNatal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTaxaReducaoNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTaxaReducaoNatal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTaxaReducaoNatal.Location = New System.Drawing.Point(174, 0)
        Me.txtTaxaReducaoNatal.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtTaxaReducaoNatal.MaxLength = 10
        Me.txtTaxaReducaoNatal.Name = "txtTaxaReducaoNatal"
        Me.txtTaxaReducaoNatal.Size = New System.Drawing.Size(54, 20)
        Me.txtTaxaReducaoNatal.TabIndex = 6
        Me.txtTaxaReducaoNatal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubBaseNatal2
        '
        Me.txtSubBaseNatal2.AllowDrag = False
        Me.txtSubBaseNatal2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubBaseNatal2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubBaseNatal2.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubBaseNatal2.Location = New System.Drawing.Point(250, 0)
        Me.txtSubBaseNatal2.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtSubBaseNatal2.MaxLength = 10
        Me.txtSubBaseNatal2.Name = "txtSubBaseNatal2"
        Me.txtSubBaseNatal2.Size = New System.Drawing.Size(54, 20)
        Me.txtSubBaseNatal2.TabIndex = 6
        Me.txtSubBaseNatal2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotal_N2013
        '
        Me.txtTotal_N2013.AllowDrag = False
        Me.txtTotal_N2013.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal_N2013.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal_N2013.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal_N2013.Location = New System.Drawing.Point(354, 0)
        Me.txtTotal_N2013.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtTotal_N2013.MaxLength = 10
        Me.txtTotal_N2013.Name = "txtTotal_N2013"
        Me.txtTotal_N2013.Size = New System.Drawing.Size(63, 20)
        Me.txtTotal_N2013.TabIndex = 6
        Me.txtTotal_N2013.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel16
        '
        Me.FlowLayoutPanel16.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel16.Controls.Add(Label31)
        Me.FlowLayoutPanel16.Controls.Add(Me.txtOutrosRendimentosNatal)
        Me.FlowLayoutPanel16.Location = New System.Drawing.Point(10, 18)
        Me.FlowLayoutPanel16.Name = "FlowLayoutPanel16"
        Me.FlowLayoutPanel16.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel16.TabIndex = 0
        Me.FlowLayoutPanel16.WrapContents = False
        '
        'flpNatalAntes2013
        '
        Me.flpNatalAntes2013.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.flpNatalAntes2013.Controls.Add(Label33)
        Me.flpNatalAntes2013.Controls.Add(Me.txtVencBaseNatal)
        Me.flpNatalAntes2013.Controls.Add(Label34)
        Me.flpNatalAntes2013.Controls.Add(Me.txtSubBaseNatal)
        Me.flpNatalAntes2013.Controls.Add(Label21)
        Me.flpNatalAntes2013.Controls.Add(Me.txtNumDias_N)
        Me.flpNatalAntes2013.Controls.Add(Label37)
        Me.flpNatalAntes2013.Controls.Add(Me.txtTotal_N)
        Me.flpNatalAntes2013.Location = New System.Drawing.Point(10, 50)
        Me.flpNatalAntes2013.Name = "flpNatalAntes2013"
        Me.flpNatalAntes2013.Size = New System.Drawing.Size(423, 24)
        Me.flpNatalAntes2013.TabIndex = 0
        Me.flpNatalAntes2013.WrapContents = False
        '
        'txtVencBaseNatal
        '
        Me.txtVencBaseNatal.AllowDrag = False
        Me.txtVencBaseNatal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencBaseNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencBaseNatal.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencBaseNatal.Location = New System.Drawing.Point(54, 0)
        Me.txtVencBaseNatal.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtVencBaseNatal.MaxLength = 10
        Me.txtVencBaseNatal.Name = "txtVencBaseNatal"
        Me.txtVencBaseNatal.Size = New System.Drawing.Size(47, 20)
        Me.txtVencBaseNatal.TabIndex = 6
        Me.txtVencBaseNatal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubBaseNatal
        '
        Me.txtSubBaseNatal.AllowDrag = False
        Me.txtSubBaseNatal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubBaseNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubBaseNatal.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubBaseNatal.Location = New System.Drawing.Point(114, 0)
        Me.txtSubBaseNatal.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtSubBaseNatal.MaxLength = 10
        Me.txtSubBaseNatal.Name = "txtSubBaseNatal"
        Me.txtSubBaseNatal.Size = New System.Drawing.Size(45, 20)
        Me.txtSubBaseNatal.TabIndex = 6
        Me.txtSubBaseNatal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotal_N
        '
        Me.txtTotal_N.AllowDrag = False
        Me.txtTotal_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal_N.Location = New System.Drawing.Point(355, 0)
        Me.txtTotal_N.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtTotal_N.MaxLength = 10
        Me.txtTotal_N.Name = "txtTotal_N"
        Me.txtTotal_N.Size = New System.Drawing.Size(63, 20)
        Me.txtTotal_N.TabIndex = 6
        Me.txtTotal_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel13
        '
        Me.FlowLayoutPanel13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel13.Controls.Add(Label22)
        Me.FlowLayoutPanel13.Controls.Add(Me.txtAlteracoesObrigatorias_N)
        Me.FlowLayoutPanel13.Controls.Add(Label26)
        Me.FlowLayoutPanel13.Controls.Add(Me.txtAlteracoesObrigatorias_N_R)
        Me.FlowLayoutPanel13.Location = New System.Drawing.Point(10, 81)
        Me.FlowLayoutPanel13.Name = "FlowLayoutPanel13"
        Me.FlowLayoutPanel13.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel13.TabIndex = 0
        Me.FlowLayoutPanel13.WrapContents = False
        '
        'txtAlteracoesObrigatorias_N
        '
        Me.txtAlteracoesObrigatorias_N.AllowDrag = False
        Me.txtAlteracoesObrigatorias_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesObrigatorias_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigatorias_N.Location = New System.Drawing.Point(150, 3)
        Me.txtAlteracoesObrigatorias_N.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesObrigatorias_N.MaxLength = 8
        Me.txtAlteracoesObrigatorias_N.Name = "txtAlteracoesObrigatorias_N"
        Me.txtAlteracoesObrigatorias_N.Size = New System.Drawing.Size(58, 20)
        Me.txtAlteracoesObrigatorias_N.TabIndex = 6
        Me.txtAlteracoesObrigatorias_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtAlteracoesObrigatorias_N_R
        '
        Me.txtAlteracoesObrigatorias_N_R.AllowDrag = False
        Me.txtAlteracoesObrigatorias_N_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_N_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesObrigatorias_N_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigatorias_N_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesObrigatorias_N_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesObrigatorias_N_R.MaxLength = 8
        Me.txtAlteracoesObrigatorias_N_R.Name = "txtAlteracoesObrigatorias_N_R"
        Me.txtAlteracoesObrigatorias_N_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesObrigatorias_N_R.TabIndex = 6
        Me.txtAlteracoesObrigatorias_N_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel14
        '
        Me.FlowLayoutPanel14.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel14.Controls.Add(Label23)
        Me.FlowLayoutPanel14.Controls.Add(Me.txtAlteracoesFacultativas_N)
        Me.FlowLayoutPanel14.Controls.Add(Label29)
        Me.FlowLayoutPanel14.Controls.Add(Me.txtAlteracoesFacultativas_N_R)
        Me.FlowLayoutPanel14.Location = New System.Drawing.Point(10, 113)
        Me.FlowLayoutPanel14.Name = "FlowLayoutPanel14"
        Me.FlowLayoutPanel14.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel14.TabIndex = 0
        Me.FlowLayoutPanel14.WrapContents = False
        '
        'txtAlteracoesFacultativas_N
        '
        Me.txtAlteracoesFacultativas_N.AllowDrag = False
        Me.txtAlteracoesFacultativas_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesFacultativas_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesFacultativas_N.Location = New System.Drawing.Point(150, 3)
        Me.txtAlteracoesFacultativas_N.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesFacultativas_N.MaxLength = 8
        Me.txtAlteracoesFacultativas_N.Name = "txtAlteracoesFacultativas_N"
        Me.txtAlteracoesFacultativas_N.Size = New System.Drawing.Size(58, 20)
        Me.txtAlteracoesFacultativas_N.TabIndex = 6
        Me.txtAlteracoesFacultativas_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtAlteracoesFacultativas_N_R
        '
        Me.txtAlteracoesFacultativas_N_R.AllowDrag = False
        Me.txtAlteracoesFacultativas_N_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_N_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAlteracoesFacultativas_N_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesFacultativas_N_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesFacultativas_N_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesFacultativas_N_R.MaxLength = 8
        Me.txtAlteracoesFacultativas_N_R.Name = "txtAlteracoesFacultativas_N_R"
        Me.txtAlteracoesFacultativas_N_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesFacultativas_N_R.TabIndex = 6
        Me.txtAlteracoesFacultativas_N_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumDuodecimos_N
        '
        Me.txtNumDuodecimos_N.AllowDrag = False
        Me.txtNumDuodecimos_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDuodecimos_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_N.Location = New System.Drawing.Point(544, 333)
        Me.txtNumDuodecimos_N.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtNumDuodecimos_N.MaxLength = 2
        Me.txtNumDuodecimos_N.Name = "txtNumDuodecimos_N"
        Me.txtNumDuodecimos_N.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_N.TabIndex = 6
        Me.txtNumDuodecimos_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumDuodecimos_N.Visible = False
        '
        'JSubsidioFerias_Natal
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtVencBaseFerias)
        Me.Controls.Add(Label20)
        Me.Controls.Add(Me.txtNumDuodecimos_N)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtDiasTrabalho)
        Me.Controls.Add(Me.txtNumDuodecimos_F)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(465, 540)
        Me.Text = "SUBSÍDIO FÉRIAS E NATAL"
        Me.GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel15.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.flpNatalDepois2013.ResumeLayout(False)
        Me.FlowLayoutPanel16.ResumeLayout(False)
        Me.flpNatalAntes2013.ResumeLayout(False)
        Me.FlowLayoutPanel13.ResumeLayout(False)
        Me.FlowLayoutPanel14.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
