Partial Class JSubsidioFerias_Natal_Apos2018
    Inherits InovarMais.Core.Web.FormBase

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique utilizando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Label26 As Gizmox.WebGUI.Forms.Label
        Dim Label29 As Gizmox.WebGUI.Forms.Label
        Dim Label30 As Gizmox.WebGUI.Forms.Label
        Dim Label31 As Gizmox.WebGUI.Forms.Label
        Dim Label32 As Gizmox.WebGUI.Forms.Label
        Dim Label38 As Gizmox.WebGUI.Forms.Label
        Dim Label40 As Gizmox.WebGUI.Forms.Label
        Dim Label36 As Gizmox.WebGUI.Forms.Label
        Dim Label39 As Gizmox.WebGUI.Forms.Label
        Dim Label41 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.lbAltFacultFerias = New Gizmox.WebGUI.Forms.Label()
        Me.lbAltFacultNatal = New Gizmox.WebGUI.Forms.Label()
        Me.lbAltFacultFeriasAA = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiasFerias = New Gizmox.WebGUI.Forms.Label()
        Me.lblIgualFerias2 = New Gizmox.WebGUI.Forms.Label()
        Me.lblIgualFerias = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel6 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_AnosAnteriores_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_AnosAnteriores_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_AnosAnteriores_F = New Pessoal.TextBoxComVirgula()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel9 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_CorrenteAno_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_CorrenteAno_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_CorrenteAno_F = New Pessoal.TextBoxComVirgula()
        Me.GroupBox8 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel10 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_CorrenteAno_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_CorrenteAno_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_CorrenteAno_N = New Pessoal.TextBoxComVirgula()
        Me.GroupBox9 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel11 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumDuodecimos_AnosAnteriores_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDias_AnosAnteriores_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorTotal_AnosAnteriores_N = New Pessoal.TextBoxComVirgula()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtOutrosRendimentosFerias = New Pessoal.TextBoxComVirgula()
        Me.txtOutrosRendimentosNatal = New Pessoal.TextBoxComVirgula()
        Me.txtDiasTrabalho = New Gizmox.WebGUI.Forms.TextBox()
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
        Me.lblFerias = New Gizmox.WebGUI.Forms.Label()
        Me.txtFeriasPagasJunho = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel15 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtVencBaseFerias = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesObrigatorias_F = New Pessoal.TextBoxComVirgula()
        Me.txtAlteracoesObrigatorias_F_R = New Pessoal.TextBoxComVirgula()
        Me.flwAltFacultFerias = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesFacultativas_F = New Pessoal.TextBoxComVirgula()
        Me.txtAlteracoesFacultativas_F_R = New Pessoal.TextBoxComVirgula()
        Me.txtSubBaseFerias = New Pessoal.TextBoxComVirgula()
        Me.txtTotal_F = New Pessoal.TextBoxComVirgula()
        Me.txtNumDias_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDuodecimos_F = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox7 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.flpNatalDepois2013 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtVencBaseNatal2013 = New Pessoal.TextBoxComVirgula()
        Me.txtSubBaseNatal = New Pessoal.TextBoxComVirgula()
        Me.txtNumDias_N = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotal_N2013 = New Pessoal.TextBoxComVirgula()
        Me.FlowLayoutPanel16 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel13 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesObrigatorias_N = New Pessoal.TextBoxComVirgula()
        Me.txtAlteracoesObrigatorias_N_R = New Pessoal.TextBoxComVirgula()
        Me.flwAltFacultNatal = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtAlteracoesFacultativas_N = New Pessoal.TextBoxComVirgula()
        Me.txtAlteracoesFacultativas_N_R = New Pessoal.TextBoxComVirgula()
        Me.txtTaxaReducaoNatal = New Pessoal.TextBoxComVirgula()
        Me.txtNumDuodecimos_N = New Gizmox.WebGUI.Forms.TextBox()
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
        Label22 = New Gizmox.WebGUI.Forms.Label()
        Label24 = New Gizmox.WebGUI.Forms.Label()
        Label26 = New Gizmox.WebGUI.Forms.Label()
        Label29 = New Gizmox.WebGUI.Forms.Label()
        Label30 = New Gizmox.WebGUI.Forms.Label()
        Label31 = New Gizmox.WebGUI.Forms.Label()
        Label32 = New Gizmox.WebGUI.Forms.Label()
        Label38 = New Gizmox.WebGUI.Forms.Label()
        Label40 = New Gizmox.WebGUI.Forms.Label()
        Label36 = New Gizmox.WebGUI.Forms.Label()
        Label39 = New Gizmox.WebGUI.Forms.Label()
        Label41 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox2.SuspendLayout
        Me.FlowLayoutPanel6.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.FlowLayoutPanel9.SuspendLayout
        Me.GroupBox8.SuspendLayout
        Me.FlowLayoutPanel10.SuspendLayout
        Me.GroupBox9.SuspendLayout
        Me.FlowLayoutPanel11.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.FlowLayoutPanel3.SuspendLayout
        Me.FlowLayoutPanel4.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.FlowLayoutPanel7.SuspendLayout
        Me.FlowLayoutPanel8.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.FlowLayoutPanel15.SuspendLayout
        Me.FlowLayoutPanel2.SuspendLayout
        Me.flwAltFacultFerias.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.flpNatalDepois2013.SuspendLayout
        Me.FlowLayoutPanel16.SuspendLayout
        Me.FlowLayoutPanel13.SuspendLayout
        Me.flwAltFacultNatal.SuspendLayout
        Me.SuspendLayout
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top  _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(431, 508)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label3.Location = New System.Drawing.Point(485, 76)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(96, 23)
        Label3.TabIndex = 0
        Label3.Text = "N.º Duodécimos"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label3.Visible = false
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label20.Location = New System.Drawing.Point(499, 333)
        Label20.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(42, 23)
        Label20.TabIndex = 0
        Label20.Text = "Duod."
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label20.Visible = false
        '
        'Label22
        '
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label22.Location = New System.Drawing.Point(3, 0)
        Label22.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(141, 23)
        Label22.TabIndex = 0
        Label22.Text = "Alt. Obrig. Posic. Remun."
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label24.Location = New System.Drawing.Point(3, 0)
        Label24.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(141, 23)
        Label24.TabIndex = 0
        Label24.Text = "Alt. Obrig. Posic. Remun."
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label31.Location = New System.Drawing.Point(3, 0)
        Label31.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(313, 23)
        Label31.TabIndex = 0
        Label31.Text = "Outros Rendimentos para efeitos de Redução Salarial"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label32.Location = New System.Drawing.Point(12, 48)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(47, 23)
        Label32.TabIndex = 0
        Label32.Text = "V. Base"
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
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
        Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label40.Location = New System.Drawing.Point(485, 257)
        Label40.Margin = New Gizmox.WebGUI.Forms.Padding(6, 0, 0, 0)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(68, 23)
        Label40.TabIndex = 0
        Label40.Text = "Taxa Red."
        Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label36.Location = New System.Drawing.Point(165, 0)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(106, 23)
        Label36.TabIndex = 0
        Label36.Text = "/ 365 x Dias Trab."
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label39.Location = New System.Drawing.Point(310, 0)
        Label39.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(48, 23)
        Label39.TabIndex = 0
        Label39.Text = "="
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label41.Location = New System.Drawing.Point(107, 0)
        Label41.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(10, 23)
        Label41.TabIndex = 0
        Label41.Text = "="
        Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbAltFacultFerias
        '
        Me.lbAltFacultFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAltFacultFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lbAltFacultFerias.Location = New System.Drawing.Point(3, 0)
        Me.lbAltFacultFerias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lbAltFacultFerias.Name = "lbAltFacultFerias"
        Me.lbAltFacultFerias.Size = New System.Drawing.Size(141, 23)
        Me.lbAltFacultFerias.TabIndex = 0
        Me.lbAltFacultFerias.Text = "Alt. Facult. Posic. Remun."
        Me.lbAltFacultFerias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAltFacultNatal
        '
        Me.lbAltFacultNatal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAltFacultNatal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lbAltFacultNatal.Location = New System.Drawing.Point(3, 0)
        Me.lbAltFacultNatal.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lbAltFacultNatal.Name = "lbAltFacultNatal"
        Me.lbAltFacultNatal.Size = New System.Drawing.Size(141, 23)
        Me.lbAltFacultNatal.TabIndex = 0
        Me.lbAltFacultNatal.Text = "Alt. Facult. Posic. Remun."
        Me.lbAltFacultNatal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAltFacultFeriasAA
        '
        Me.lbAltFacultFeriasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAltFacultFeriasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lbAltFacultFeriasAA.Location = New System.Drawing.Point(214, 0)
        Me.lbAltFacultFeriasAA.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lbAltFacultFeriasAA.Name = "lbAltFacultFeriasAA"
        Me.lbAltFacultFeriasAA.Size = New System.Drawing.Size(100, 23)
        Me.lbAltFacultFeriasAA.TabIndex = 0
        Me.lbAltFacultFeriasAA.Text = "Anos Anteriores"
        Me.lbAltFacultFeriasAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiasFerias
        '
        Me.lblDiasFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiasFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblDiasFerias.Location = New System.Drawing.Point(169, 48)
        Me.lblDiasFerias.Name = "lblDiasFerias"
        Me.lblDiasFerias.Size = New System.Drawing.Size(106, 23)
        Me.lblDiasFerias.TabIndex = 0
        Me.lblDiasFerias.Text = "/ 365 x Dias Trab."
        Me.lblDiasFerias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIgualFerias2
        '
        Me.lblIgualFerias2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblIgualFerias2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblIgualFerias2.Location = New System.Drawing.Point(310, 48)
        Me.lblIgualFerias2.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.lblIgualFerias2.Name = "lblIgualFerias2"
        Me.lblIgualFerias2.Size = New System.Drawing.Size(53, 23)
        Me.lblIgualFerias2.TabIndex = 0
        Me.lblIgualFerias2.Text = "="
        Me.lblIgualFerias2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIgualFerias
        '
        Me.lblIgualFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblIgualFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblIgualFerias.Location = New System.Drawing.Point(111, 48)
        Me.lblIgualFerias.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.lblIgualFerias.Name = "lblIgualFerias"
        Me.lblIgualFerias.Size = New System.Drawing.Size(12, 23)
        Me.lblIgualFerias.TabIndex = 0
        Me.lblIgualFerias.Text = "="
        Me.lblIgualFerias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(429, 48)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "RETROACTIVOS ANOS ANTERIORES"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel6.Controls.Add(Label14)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtNumDuodecimos_AnosAnteriores_F)
        Me.FlowLayoutPanel6.Controls.Add(Label15)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtNumDias_AnosAnteriores_F)
        Me.FlowLayoutPanel6.Controls.Add(Me.txtValorTotal_AnosAnteriores_F)
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel6.TabIndex = 0
        Me.FlowLayoutPanel6.WrapContents = false
        '
        'txtNumDuodecimos_AnosAnteriores_F
        '
        Me.txtNumDuodecimos_AnosAnteriores_F.AllowDrag = false
        Me.txtNumDuodecimos_AnosAnteriores_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_AnosAnteriores_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtNumDias_AnosAnteriores_F.AllowDrag = false
        Me.txtNumDias_AnosAnteriores_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_AnosAnteriores_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtValorTotal_AnosAnteriores_F.AllowDrag = false
        Me.txtValorTotal_AnosAnteriores_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_AnosAnteriores_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 146)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(429, 50)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "RETROACTIVOS CORRENTE ANO"
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel9.Controls.Add(Label27)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtNumDuodecimos_CorrenteAno_F)
        Me.FlowLayoutPanel9.Controls.Add(Label28)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtNumDias_CorrenteAno_F)
        Me.FlowLayoutPanel9.Controls.Add(Me.txtValorTotal_CorrenteAno_F)
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(3, 17)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel9.TabIndex = 0
        Me.FlowLayoutPanel9.WrapContents = false
        '
        'txtNumDuodecimos_CorrenteAno_F
        '
        Me.txtNumDuodecimos_CorrenteAno_F.AllowDrag = false
        Me.txtNumDuodecimos_CorrenteAno_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_CorrenteAno_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtNumDias_CorrenteAno_F.AllowDrag = false
        Me.txtNumDias_CorrenteAno_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_CorrenteAno_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtValorTotal_CorrenteAno_F.AllowDrag = false
        Me.txtValorTotal_CorrenteAno_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_CorrenteAno_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(7, 143)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(429, 50)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = false
        Me.GroupBox8.Text = "RETROACTIVOS CORRENTE ANO"
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel10.Controls.Add(Label16)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtNumDuodecimos_CorrenteAno_N)
        Me.FlowLayoutPanel10.Controls.Add(Label17)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtNumDias_CorrenteAno_N)
        Me.FlowLayoutPanel10.Controls.Add(Me.txtValorTotal_CorrenteAno_N)
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(3, 17)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel10.TabIndex = 0
        Me.FlowLayoutPanel10.WrapContents = false
        '
        'txtNumDuodecimos_CorrenteAno_N
        '
        Me.txtNumDuodecimos_CorrenteAno_N.AllowDrag = false
        Me.txtNumDuodecimos_CorrenteAno_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_CorrenteAno_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtNumDias_CorrenteAno_N.AllowDrag = false
        Me.txtNumDias_CorrenteAno_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_CorrenteAno_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtValorTotal_CorrenteAno_N.AllowDrag = false
        Me.txtValorTotal_CorrenteAno_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_CorrenteAno_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(7, 197)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(429, 48)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = false
        Me.GroupBox9.Text = "RETROACTIVOS ANOS ANTERIORES"
        '
        'FlowLayoutPanel11
        '
        Me.FlowLayoutPanel11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel11.Controls.Add(Label18)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtNumDuodecimos_AnosAnteriores_N)
        Me.FlowLayoutPanel11.Controls.Add(Label19)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtNumDias_AnosAnteriores_N)
        Me.FlowLayoutPanel11.Controls.Add(Me.txtValorTotal_AnosAnteriores_N)
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(420, 26)
        Me.FlowLayoutPanel11.TabIndex = 0
        Me.FlowLayoutPanel11.WrapContents = false
        '
        'txtNumDuodecimos_AnosAnteriores_N
        '
        Me.txtNumDuodecimos_AnosAnteriores_N.AllowDrag = false
        Me.txtNumDuodecimos_AnosAnteriores_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_AnosAnteriores_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtNumDias_AnosAnteriores_N.AllowDrag = false
        Me.txtNumDias_AnosAnteriores_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_AnosAnteriores_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtValorTotal_AnosAnteriores_N.AllowDrag = false
        Me.txtValorTotal_AnosAnteriores_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal_AnosAnteriores_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtOutrosRendimentosFerias.AllowDrag = false
        Me.txtOutrosRendimentosFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtOutrosRendimentosFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtOutrosRendimentosFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtOutrosRendimentosFerias.Location = New System.Drawing.Point(323, 3)
        Me.txtOutrosRendimentosFerias.Margin = New Gizmox.WebGUI.Forms.Padding(36, 0, 0, 0)
        Me.txtOutrosRendimentosFerias.Name = "txtOutrosRendimentosFerias"
        Me.txtOutrosRendimentosFerias.Size = New System.Drawing.Size(63, 20)
        Me.txtOutrosRendimentosFerias.TabIndex = 6
        Me.txtOutrosRendimentosFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtOutrosRendimentosFerias, "Outros Rendimentos que o Funcionario/Docente tenha e que devem ser contabilizados"& _ 
        " para efeitos de Taxa de Redução Salarial")
        '
        'txtOutrosRendimentosNatal
        '
        Me.txtOutrosRendimentosNatal.AllowDrag = false
        Me.txtOutrosRendimentosNatal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtOutrosRendimentosNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtOutrosRendimentosNatal.ForeColor = System.Drawing.Color.DimGray
        Me.txtOutrosRendimentosNatal.Location = New System.Drawing.Point(322, 3)
        Me.txtOutrosRendimentosNatal.Margin = New Gizmox.WebGUI.Forms.Padding(36, 0, 0, 0)
        Me.txtOutrosRendimentosNatal.Name = "txtOutrosRendimentosNatal"
        Me.txtOutrosRendimentosNatal.Size = New System.Drawing.Size(63, 20)
        Me.txtOutrosRendimentosNatal.TabIndex = 6
        Me.txtOutrosRendimentosNatal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtOutrosRendimentosNatal, "Outros Rendimentos que o Funcionario/Docente tenha e que devem ser contabilizados"& _ 
        " para efeitos de Taxa de Redução Salarial")
        '
        'txtDiasTrabalho
        '
        Me.txtDiasTrabalho.AllowDrag = false
        Me.txtDiasTrabalho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDiasTrabalho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtDiasTrabalho.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasTrabalho.Location = New System.Drawing.Point(469, 333)
        Me.txtDiasTrabalho.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtDiasTrabalho.MaxLength = 3
        Me.txtDiasTrabalho.Name = "txtDiasTrabalho"
        Me.txtDiasTrabalho.Size = New System.Drawing.Size(25, 20)
        Me.txtDiasTrabalho.TabIndex = 6
        Me.txtDiasTrabalho.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDiasTrabalho, "Nº de Dias de Trabalho")
        Me.txtDiasTrabalho.Visible = false
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 192
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = true
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle9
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
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 174)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(450, 90)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "HORAS NOCTURNAS"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label7)
        Me.FlowLayoutPanel3.Font = New System.Drawing.Font("Tahoma", 8!)
        Me.FlowLayoutPanel3.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 49)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.TabStop = true
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.TabStop = true
        Me.Label6.Text = "Coeficiente 2ª Hora"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label7.Location = New System.Drawing.Point(129, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.TabStop = true
        Me.Label7.Text = "N.º Horas"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel4.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel4.Font = New System.Drawing.Font("Tahoma", 8!)
        Me.FlowLayoutPanel4.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 21)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel4.TabIndex = 0
        Me.FlowLayoutPanel4.TabStop = true
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.TabStop = true
        Me.Label8.Text = "Coeficiente 1ª Hora"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label9.Location = New System.Drawing.Point(129, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 23)
        Me.Label9.TabIndex = 0
        Me.Label9.TabStop = true
        Me.Label9.Text = "N.º Horas"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel8)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(450, 90)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "HORAS DIURNAS"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel7.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel7.Font = New System.Drawing.Font("Tahoma", 8!)
        Me.FlowLayoutPanel7.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(3, 49)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel7.TabIndex = 0
        Me.FlowLayoutPanel7.TabStop = true
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.TabStop = true
        Me.Label10.Text = "Coeficiente 2ª Hora"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label11.Location = New System.Drawing.Point(129, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.TabStop = true
        Me.Label11.Text = "N.º Horas"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel8.Controls.Add(Me.Label13)
        Me.FlowLayoutPanel8.Font = New System.Drawing.Font("Tahoma", 8!)
        Me.FlowLayoutPanel8.ForeColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(3, 21)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(442, 26)
        Me.FlowLayoutPanel8.TabIndex = 0
        Me.FlowLayoutPanel8.TabStop = true
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 23)
        Me.Label12.TabIndex = 0
        Me.Label12.TabStop = true
        Me.Label12.Text = "Coeficiente 1ª Hora"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label13.Location = New System.Drawing.Point(129, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.TabStop = true
        Me.Label13.Text = "N.º Horas"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(450, 55)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "VALOR FIXO"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFerias)
        Me.GroupBox1.Controls.Add(Me.txtFeriasPagasJunho)
        Me.GroupBox1.Controls.Add(Label32)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel15)
        Me.GroupBox1.Controls.Add(Me.txtVencBaseFerias)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.lblIgualFerias)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox1.Controls.Add(Me.flwAltFacultFerias)
        Me.GroupBox1.Controls.Add(Me.txtSubBaseFerias)
        Me.GroupBox1.Controls.Add(Me.txtTotal_F)
        Me.GroupBox1.Controls.Add(Me.lblIgualFerias2)
        Me.GroupBox1.Controls.Add(Me.lblDiasFerias)
        Me.GroupBox1.Controls.Add(Me.txtNumDias_F)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(442, 251)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = " SUBSÍDIO DE FÉRIAS"
        '
        'lblFerias
        '
        Me.lblFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblFerias.Location = New System.Drawing.Point(303, 69)
        Me.lblFerias.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.lblFerias.Name = "lblFerias"
        Me.lblFerias.Size = New System.Drawing.Size(59, 23)
        Me.lblFerias.TabIndex = 0
        Me.lblFerias.Text = "Junho"
        Me.lblFerias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFerias.Visible = false
        '
        'txtFeriasPagasJunho
        '
        Me.txtFeriasPagasJunho.AllowDrag = false
        Me.txtFeriasPagasJunho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFeriasPagasJunho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtFeriasPagasJunho.ForeColor = System.Drawing.Color.DimGray
        Me.txtFeriasPagasJunho.Location = New System.Drawing.Point(364, 69)
        Me.txtFeriasPagasJunho.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtFeriasPagasJunho.MaxLength = 10
        Me.txtFeriasPagasJunho.Name = "txtFeriasPagasJunho"
        Me.txtFeriasPagasJunho.ReadOnly = true
        Me.txtFeriasPagasJunho.Size = New System.Drawing.Size(63, 20)
        Me.txtFeriasPagasJunho.TabIndex = 6
        Me.txtFeriasPagasJunho.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.txtFeriasPagasJunho.Visible = false
        '
        'FlowLayoutPanel15
        '
        Me.FlowLayoutPanel15.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel15.Controls.Add(Label30)
        Me.FlowLayoutPanel15.Controls.Add(Me.txtOutrosRendimentosFerias)
        Me.FlowLayoutPanel15.Location = New System.Drawing.Point(10, 16)
        Me.FlowLayoutPanel15.Name = "FlowLayoutPanel15"
        Me.FlowLayoutPanel15.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel15.TabIndex = 0
        Me.FlowLayoutPanel15.WrapContents = false
        '
        'txtVencBaseFerias
        '
        Me.txtVencBaseFerias.AllowDrag = false
        Me.txtVencBaseFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencBaseFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtVencBaseFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencBaseFerias.Location = New System.Drawing.Point(62, 48)
        Me.txtVencBaseFerias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtVencBaseFerias.MaxLength = 10
        Me.txtVencBaseFerias.Name = "txtVencBaseFerias"
        Me.txtVencBaseFerias.Size = New System.Drawing.Size(47, 20)
        Me.txtVencBaseFerias.TabIndex = 6
        Me.txtVencBaseFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel2.Controls.Add(Label24)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtAlteracoesObrigatorias_F)
        Me.FlowLayoutPanel2.Controls.Add(Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtAlteracoesObrigatorias_F_R)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(10, 90)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = false
        '
        'txtAlteracoesObrigatorias_F
        '
        Me.txtAlteracoesObrigatorias_F.AllowDrag = false
        Me.txtAlteracoesObrigatorias_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtAlteracoesObrigatorias_F_R.AllowDrag = false
        Me.txtAlteracoesObrigatorias_F_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_F_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtAlteracoesObrigatorias_F_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigatorias_F_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesObrigatorias_F_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesObrigatorias_F_R.MaxLength = 8
        Me.txtAlteracoesObrigatorias_F_R.Name = "txtAlteracoesObrigatorias_F_R"
        Me.txtAlteracoesObrigatorias_F_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesObrigatorias_F_R.TabIndex = 6
        Me.txtAlteracoesObrigatorias_F_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'flwAltFacultFerias
        '
        Me.flwAltFacultFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.flwAltFacultFerias.Controls.Add(Me.lbAltFacultFerias)
        Me.flwAltFacultFerias.Controls.Add(Me.txtAlteracoesFacultativas_F)
        Me.flwAltFacultFerias.Controls.Add(Me.lbAltFacultFeriasAA)
        Me.flwAltFacultFerias.Controls.Add(Me.txtAlteracoesFacultativas_F_R)
        Me.flwAltFacultFerias.Location = New System.Drawing.Point(10, 120)
        Me.flwAltFacultFerias.Name = "flwAltFacultFerias"
        Me.flwAltFacultFerias.Size = New System.Drawing.Size(420, 25)
        Me.flwAltFacultFerias.TabIndex = 0
        Me.flwAltFacultFerias.WrapContents = false
        '
        'txtAlteracoesFacultativas_F
        '
        Me.txtAlteracoesFacultativas_F.AllowDrag = false
        Me.txtAlteracoesFacultativas_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtAlteracoesFacultativas_F_R.AllowDrag = false
        Me.txtAlteracoesFacultativas_F_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_F_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtAlteracoesFacultativas_F_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesFacultativas_F_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesFacultativas_F_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesFacultativas_F_R.MaxLength = 8
        Me.txtAlteracoesFacultativas_F_R.Name = "txtAlteracoesFacultativas_F_R"
        Me.txtAlteracoesFacultativas_F_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesFacultativas_F_R.TabIndex = 6
        Me.txtAlteracoesFacultativas_F_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubBaseFerias
        '
        Me.txtSubBaseFerias.AllowDrag = false
        Me.txtSubBaseFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubBaseFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtSubBaseFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubBaseFerias.Location = New System.Drawing.Point(124, 48)
        Me.txtSubBaseFerias.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtSubBaseFerias.MaxLength = 10
        Me.txtSubBaseFerias.Name = "txtSubBaseFerias"
        Me.txtSubBaseFerias.Size = New System.Drawing.Size(47, 20)
        Me.txtSubBaseFerias.TabIndex = 6
        Me.txtSubBaseFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotal_F
        '
        Me.txtTotal_F.AllowDrag = false
        Me.txtTotal_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtTotal_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal_F.Location = New System.Drawing.Point(364, 48)
        Me.txtTotal_F.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtTotal_F.MaxLength = 10
        Me.txtTotal_F.Name = "txtTotal_F"
        Me.txtTotal_F.Size = New System.Drawing.Size(63, 20)
        Me.txtTotal_F.TabIndex = 6
        Me.txtTotal_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumDias_F
        '
        Me.txtNumDias_F.AllowDrag = false
        Me.txtNumDias_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtNumDias_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_F.Location = New System.Drawing.Point(276, 48)
        Me.txtNumDias_F.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtNumDias_F.MaxLength = 4
        Me.txtNumDias_F.Name = "txtNumDias_F"
        Me.txtNumDias_F.Size = New System.Drawing.Size(31, 20)
        Me.txtNumDias_F.TabIndex = 6
        Me.txtNumDias_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumDuodecimos_F
        '
        Me.txtNumDuodecimos_F.AllowDrag = false
        Me.txtNumDuodecimos_F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtNumDuodecimos_F.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_F.Location = New System.Drawing.Point(586, 76)
        Me.txtNumDuodecimos_F.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumDuodecimos_F.MaxLength = 2
        Me.txtNumDuodecimos_F.Name = "txtNumDuodecimos_F"
        Me.txtNumDuodecimos_F.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_F.TabIndex = 6
        Me.txtNumDuodecimos_F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumDuodecimos_F.Visible = false
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.flpNatalDepois2013)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel16)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.GroupBox9)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel13)
        Me.GroupBox7.Controls.Add(Me.flwAltFacultNatal)
        Me.GroupBox7.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox7.Location = New System.Drawing.Point(12, 257)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(442, 249)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = false
        Me.GroupBox7.Text = " SUBSÍDIO DE NATAL"
        '
        'flpNatalDepois2013
        '
        Me.flpNatalDepois2013.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.flpNatalDepois2013.Controls.Add(Label38)
        Me.flpNatalDepois2013.Controls.Add(Me.txtVencBaseNatal2013)
        Me.flpNatalDepois2013.Controls.Add(Label41)
        Me.flpNatalDepois2013.Controls.Add(Me.txtSubBaseNatal)
        Me.flpNatalDepois2013.Controls.Add(Label36)
        Me.flpNatalDepois2013.Controls.Add(Me.txtNumDias_N)
        Me.flpNatalDepois2013.Controls.Add(Label39)
        Me.flpNatalDepois2013.Controls.Add(Me.txtTotal_N2013)
        Me.flpNatalDepois2013.Location = New System.Drawing.Point(9, 50)
        Me.flpNatalDepois2013.Name = "flpNatalDepois2013"
        Me.flpNatalDepois2013.Size = New System.Drawing.Size(423, 24)
        Me.flpNatalDepois2013.TabIndex = 0
        Me.flpNatalDepois2013.WrapContents = false
        '
        'txtVencBaseNatal2013
        '
        Me.txtVencBaseNatal2013.AllowDrag = false
        Me.txtVencBaseNatal2013.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencBaseNatal2013.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtVencBaseNatal2013.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencBaseNatal2013.Location = New System.Drawing.Point(50, 0)
        Me.txtVencBaseNatal2013.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtVencBaseNatal2013.MaxLength = 10
        Me.txtVencBaseNatal2013.Name = "txtVencBaseNatal2013"
        Me.txtVencBaseNatal2013.Size = New System.Drawing.Size(55, 20)
        Me.txtVencBaseNatal2013.TabIndex = 6
        Me.txtVencBaseNatal2013.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubBaseNatal
        '
        Me.txtSubBaseNatal.AllowDrag = false
        Me.txtSubBaseNatal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubBaseNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtSubBaseNatal.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubBaseNatal.Location = New System.Drawing.Point(118, 0)
        Me.txtSubBaseNatal.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtSubBaseNatal.MaxLength = 10
        Me.txtSubBaseNatal.Name = "txtSubBaseNatal"
        Me.txtSubBaseNatal.Size = New System.Drawing.Size(47, 20)
        Me.txtSubBaseNatal.TabIndex = 6
        Me.txtSubBaseNatal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumDias_N
        '
        Me.txtNumDias_N.AllowDrag = false
        Me.txtNumDias_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDias_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtNumDias_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDias_N.Location = New System.Drawing.Point(272, 0)
        Me.txtNumDias_N.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtNumDias_N.MaxLength = 4
        Me.txtNumDias_N.Name = "txtNumDias_N"
        Me.txtNumDias_N.Size = New System.Drawing.Size(31, 20)
        Me.txtNumDias_N.TabIndex = 6
        Me.txtNumDias_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotal_N2013
        '
        Me.txtTotal_N2013.AllowDrag = false
        Me.txtTotal_N2013.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal_N2013.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtTotal_N2013.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal_N2013.Location = New System.Drawing.Point(355, 0)
        Me.txtTotal_N2013.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtTotal_N2013.MaxLength = 10
        Me.txtTotal_N2013.Name = "txtTotal_N2013"
        Me.txtTotal_N2013.Size = New System.Drawing.Size(63, 20)
        Me.txtTotal_N2013.TabIndex = 6
        Me.txtTotal_N2013.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel16
        '
        Me.FlowLayoutPanel16.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel16.Controls.Add(Label31)
        Me.FlowLayoutPanel16.Controls.Add(Me.txtOutrosRendimentosNatal)
        Me.FlowLayoutPanel16.Location = New System.Drawing.Point(10, 18)
        Me.FlowLayoutPanel16.Name = "FlowLayoutPanel16"
        Me.FlowLayoutPanel16.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel16.TabIndex = 0
        Me.FlowLayoutPanel16.WrapContents = false
        '
        'FlowLayoutPanel13
        '
        Me.FlowLayoutPanel13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel13.Controls.Add(Label22)
        Me.FlowLayoutPanel13.Controls.Add(Me.txtAlteracoesObrigatorias_N)
        Me.FlowLayoutPanel13.Controls.Add(Label26)
        Me.FlowLayoutPanel13.Controls.Add(Me.txtAlteracoesObrigatorias_N_R)
        Me.FlowLayoutPanel13.Location = New System.Drawing.Point(10, 81)
        Me.FlowLayoutPanel13.Name = "FlowLayoutPanel13"
        Me.FlowLayoutPanel13.Size = New System.Drawing.Size(419, 26)
        Me.FlowLayoutPanel13.TabIndex = 0
        Me.FlowLayoutPanel13.WrapContents = false
        '
        'txtAlteracoesObrigatorias_N
        '
        Me.txtAlteracoesObrigatorias_N.AllowDrag = false
        Me.txtAlteracoesObrigatorias_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtAlteracoesObrigatorias_N_R.AllowDrag = false
        Me.txtAlteracoesObrigatorias_N_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesObrigatorias_N_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtAlteracoesObrigatorias_N_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesObrigatorias_N_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesObrigatorias_N_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesObrigatorias_N_R.MaxLength = 8
        Me.txtAlteracoesObrigatorias_N_R.Name = "txtAlteracoesObrigatorias_N_R"
        Me.txtAlteracoesObrigatorias_N_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesObrigatorias_N_R.TabIndex = 6
        Me.txtAlteracoesObrigatorias_N_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'flwAltFacultNatal
        '
        Me.flwAltFacultNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.flwAltFacultNatal.Controls.Add(Me.lbAltFacultNatal)
        Me.flwAltFacultNatal.Controls.Add(Me.txtAlteracoesFacultativas_N)
        Me.flwAltFacultNatal.Controls.Add(Label29)
        Me.flwAltFacultNatal.Controls.Add(Me.txtAlteracoesFacultativas_N_R)
        Me.flwAltFacultNatal.Location = New System.Drawing.Point(10, 113)
        Me.flwAltFacultNatal.Name = "flwAltFacultNatal"
        Me.flwAltFacultNatal.Size = New System.Drawing.Size(420, 26)
        Me.flwAltFacultNatal.TabIndex = 0
        Me.flwAltFacultNatal.WrapContents = false
        '
        'txtAlteracoesFacultativas_N
        '
        Me.txtAlteracoesFacultativas_N.AllowDrag = false
        Me.txtAlteracoesFacultativas_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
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
        Me.txtAlteracoesFacultativas_N_R.AllowDrag = false
        Me.txtAlteracoesFacultativas_N_R.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAlteracoesFacultativas_N_R.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtAlteracoesFacultativas_N_R.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlteracoesFacultativas_N_R.Location = New System.Drawing.Point(320, 3)
        Me.txtAlteracoesFacultativas_N_R.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Me.txtAlteracoesFacultativas_N_R.MaxLength = 8
        Me.txtAlteracoesFacultativas_N_R.Name = "txtAlteracoesFacultativas_N_R"
        Me.txtAlteracoesFacultativas_N_R.Size = New System.Drawing.Size(63, 20)
        Me.txtAlteracoesFacultativas_N_R.TabIndex = 6
        Me.txtAlteracoesFacultativas_N_R.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTaxaReducaoNatal
        '
        Me.txtTaxaReducaoNatal.AllowDrag = false
        Me.txtTaxaReducaoNatal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTaxaReducaoNatal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtTaxaReducaoNatal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTaxaReducaoNatal.Location = New System.Drawing.Point(554, 257)
        Me.txtTaxaReducaoNatal.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.txtTaxaReducaoNatal.MaxLength = 10
        Me.txtTaxaReducaoNatal.Name = "txtTaxaReducaoNatal"
        Me.txtTaxaReducaoNatal.Size = New System.Drawing.Size(54, 20)
        Me.txtTaxaReducaoNatal.TabIndex = 6
        Me.txtTaxaReducaoNatal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumDuodecimos_N
        '
        Me.txtNumDuodecimos_N.AllowDrag = false
        Me.txtNumDuodecimos_N.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDuodecimos_N.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.txtNumDuodecimos_N.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDuodecimos_N.Location = New System.Drawing.Point(544, 333)
        Me.txtNumDuodecimos_N.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtNumDuodecimos_N.MaxLength = 2
        Me.txtNumDuodecimos_N.Name = "txtNumDuodecimos_N"
        Me.txtNumDuodecimos_N.Size = New System.Drawing.Size(25, 20)
        Me.txtNumDuodecimos_N.TabIndex = 6
        Me.txtNumDuodecimos_N.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumDuodecimos_N.Visible = false
        '
        'JSubsidioFerias_Natal_Apos2018
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(246,Byte),Integer), CType(CType(221,Byte),Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(4,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Label20)
        Me.Controls.Add(Me.txtNumDuodecimos_N)
        Me.Controls.Add(Label40)
        Me.Controls.Add(Me.txtTaxaReducaoNatal)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtDiasTrabalho)
        Me.Controls.Add(Me.txtNumDuodecimos_F)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Size = New System.Drawing.Size(465, 538)
        Me.Text = "SUBSÍDIO FÉRIAS E NATAL"
        Me.GroupBox2.ResumeLayout(false)
        Me.FlowLayoutPanel6.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.FlowLayoutPanel9.ResumeLayout(false)
        Me.GroupBox8.ResumeLayout(false)
        Me.FlowLayoutPanel10.ResumeLayout(false)
        Me.GroupBox9.ResumeLayout(false)
        Me.FlowLayoutPanel11.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.FlowLayoutPanel3.ResumeLayout(false)
        Me.FlowLayoutPanel4.ResumeLayout(false)
        Me.GroupBox5.ResumeLayout(false)
        Me.FlowLayoutPanel7.ResumeLayout(false)
        Me.FlowLayoutPanel8.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.FlowLayoutPanel15.ResumeLayout(false)
        Me.FlowLayoutPanel2.ResumeLayout(false)
        Me.flwAltFacultFerias.ResumeLayout(false)
        Me.GroupBox7.ResumeLayout(false)
        Me.flpNatalDepois2013.ResumeLayout(false)
        Me.FlowLayoutPanel16.ResumeLayout(false)
        Me.FlowLayoutPanel13.ResumeLayout(false)
        Me.flwAltFacultNatal.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

End Class
