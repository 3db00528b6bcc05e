<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JIndemnizacaoPorCessacaoFuncoes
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim lblRe As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.lblRetroContratoR = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiasTrabalho = New Gizmox.WebGUI.Forms.Label()
        Me.GBFerias = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtRetroativosFerias = New Pessoal.TextBoxComVirgula()
        Me.txtRetroativosFeriasR = New Pessoal.TextBoxComVirgula()
        Me.txtTotalFerias = New Pessoal.TextBoxComVirgula()
        Me.lbVencBaseFerias = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalDiasFerias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumDiasFerias = New Gizmox.WebGUI.Forms.TextBox()
        Me.GBContrato = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtNumDiasUmAnoTrabalho = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalContrato = New Pessoal.TextBoxComVirgula()
        Me.txtRetroactivosAnosAnteriores = New Pessoal.TextBoxComVirgula()
        Me.txtTotalDiasContrato = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbMesesDiasContrato = New Gizmox.WebGUI.Forms.Label()
        Me.txtRetroactivosAno = New Pessoal.TextBoxComVirgula()
        Me.txtNumDiasContrato = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtRescisaoAnos = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtRescisaoAnosIRS = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtRescisaoTotal = New Pessoal.TextBoxComVirgula()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.txtRescisaoMedia = New Pessoal.TextBoxComVirgula()
        Me.GBRescisao = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtRescisaoMediaIRS = New Pessoal.TextBoxComVirgula()
        Me.Label16 = New Gizmox.WebGUI.Forms.Label()
        Me.txtRescisaoTotalIRS = New Pessoal.TextBoxComVirgula()
        Me.txtRescisaoRemunMediaIRS = New Pessoal.TextBoxComVirgula()
        Me.txtRescisaoRemunMedia = New Pessoal.TextBoxComVirgula()
        Me.linkL = New Gizmox.WebGUI.Forms.LinkLabel()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        lblRe = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Me.GBFerias.SuspendLayout()
        Me.GBContrato.SuspendLayout()
        Me.GBRescisao.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(471, 301)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(23, 53)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(107, 23)
        Label13.TabIndex = 0
        Label13.Text = "Mês Início Cálculo"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRe
        '
        lblRe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblRe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblRe.Location = New System.Drawing.Point(6, 52)
        lblRe.Name = "lblRe"
        lblRe.Size = New System.Drawing.Size(159, 23)
        lblRe.TabIndex = 0
        lblRe.Text = "Retroat. Corrente Ano"
        lblRe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(6, 26)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(88, 23)
        Label2.TabIndex = 0
        Label2.Text = "( Nº Dias Trab."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(311, 26)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(33, 23)
        Label5.TabIndex = 0
        Label5.Text = "Dias"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(6, 26)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(88, 23)
        Label7.TabIndex = 0
        Label7.Text = "Nº Dias Trab."
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(236, 52)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(152, 23)
        Label6.TabIndex = 0
        Label6.Text = "Retroat. Anos Anteriores"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(6, 52)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(159, 23)
        Label8.TabIndex = 0
        Label8.Text = "Retroat. Corrente Ano"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(264, 77)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(118, 23)
        Label9.TabIndex = 0
        Label9.Text = "Total Tributável"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(101, 51)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(15, 23)
        Label12.TabIndex = 0
        Label12.Text = "X"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label12.Visible = False
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(6, 51)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(56, 23)
        Label14.TabIndex = 0
        Label14.Text = "Nº Anos"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label14.Visible = False
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(204, 24)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(15, 23)
        Label15.TabIndex = 0
        Label15.Text = "="
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label15.Visible = False
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(367, 50)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(15, 23)
        Label10.TabIndex = 0
        Label10.Text = "="
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label10.Visible = False
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(101, 79)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(15, 23)
        Label17.TabIndex = 0
        Label17.Text = "X"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label17.Visible = False
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label18.Location = New System.Drawing.Point(6, 79)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(56, 23)
        Label18.TabIndex = 0
        Label18.Text = "Nº Anos"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label18.Visible = False
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label19.Location = New System.Drawing.Point(290, 24)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(98, 23)
        Label19.TabIndex = 0
        Label19.Text = "Total de Abonos"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRetroContratoR
        '
        Me.lblRetroContratoR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRetroContratoR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblRetroContratoR.Location = New System.Drawing.Point(236, 52)
        Me.lblRetroContratoR.Name = "lblRetroContratoR"
        Me.lblRetroContratoR.Size = New System.Drawing.Size(152, 23)
        Me.lblRetroContratoR.TabIndex = 0
        Me.lblRetroContratoR.Text = "Retroat. Anos Anteriores"
        Me.lblRetroContratoR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDiasTrabalho
        '
        Me.lblDiasTrabalho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDiasTrabalho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiasTrabalho.Location = New System.Drawing.Point(134, 26)
        Me.lblDiasTrabalho.Name = "lblDiasTrabalho"
        Me.lblDiasTrabalho.Size = New System.Drawing.Size(84, 23)
        Me.lblDiasTrabalho.TabIndex = 0
        Me.lblDiasTrabalho.Text = "X 25 ) /365 = "
        Me.lblDiasTrabalho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBFerias
        '
        Me.GBFerias.Controls.Add(Me.txtRetroativosFerias)
        Me.GBFerias.Controls.Add(Me.txtRetroativosFeriasR)
        Me.GBFerias.Controls.Add(Label8)
        Me.GBFerias.Controls.Add(Label6)
        Me.GBFerias.Controls.Add(Me.txtTotalFerias)
        Me.GBFerias.Controls.Add(Me.lbVencBaseFerias)
        Me.GBFerias.Controls.Add(Me.txtTotalDiasFerias)
        Me.GBFerias.Controls.Add(Me.lblDiasTrabalho)
        Me.GBFerias.Controls.Add(Label2)
        Me.GBFerias.Controls.Add(Me.txtNumDiasFerias)
        Me.GBFerias.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBFerias.Location = New System.Drawing.Point(13, 17)
        Me.GBFerias.Name = "GBFerias"
        Me.GBFerias.Size = New System.Drawing.Size(481, 80)
        Me.GBFerias.TabIndex = 7
        Me.GBFerias.TabStop = False
        Me.GBFerias.Text = "DIAS DE FÉRIAS A RECEBER "
        '
        'txtRetroativosFerias
        '
        Me.txtRetroativosFerias.AllowDrag = False
        Me.txtRetroativosFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroativosFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroativosFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroativosFerias.Location = New System.Drawing.Point(168, 55)
        Me.txtRetroativosFerias.MaxLength = 8
        Me.txtRetroativosFerias.Name = "txtRetroativosFerias"
        Me.txtRetroativosFerias.Size = New System.Drawing.Size(65, 20)
        Me.txtRetroativosFerias.TabIndex = 6
        Me.txtRetroativosFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRetroativosFerias, "Retroativos do Corrente Ano")
        '
        'txtRetroativosFeriasR
        '
        Me.txtRetroativosFeriasR.AllowDrag = False
        Me.txtRetroativosFeriasR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroativosFeriasR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroativosFeriasR.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroativosFeriasR.Location = New System.Drawing.Point(395, 55)
        Me.txtRetroativosFeriasR.MaxLength = 8
        Me.txtRetroativosFeriasR.Name = "txtRetroativosFeriasR"
        Me.txtRetroativosFeriasR.Size = New System.Drawing.Size(73, 20)
        Me.txtRetroativosFeriasR.TabIndex = 6
        Me.txtRetroativosFeriasR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalFerias
        '
        Me.txtTotalFerias.AllowDrag = False
        Me.txtTotalFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalFerias.Location = New System.Drawing.Point(395, 26)
        Me.txtTotalFerias.MaxLength = 8
        Me.txtTotalFerias.Name = "txtTotalFerias"
        Me.txtTotalFerias.Size = New System.Drawing.Size(73, 20)
        Me.txtTotalFerias.TabIndex = 6
        Me.txtTotalFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbVencBaseFerias
        '
        Me.lbVencBaseFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbVencBaseFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbVencBaseFerias.Location = New System.Drawing.Point(287, 26)
        Me.lbVencBaseFerias.Name = "lbVencBaseFerias"
        Me.lbVencBaseFerias.Size = New System.Drawing.Size(107, 23)
        Me.lbVencBaseFerias.TabIndex = 0
        Me.lbVencBaseFerias.Text = "X 9999.99) /22 = "
        Me.lbVencBaseFerias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalDiasFerias
        '
        Me.txtTotalDiasFerias.AllowDrag = False
        Me.txtTotalDiasFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDiasFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDiasFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDiasFerias.Location = New System.Drawing.Point(219, 26)
        Me.txtTotalDiasFerias.MaxLength = 10
        Me.txtTotalDiasFerias.Name = "txtTotalDiasFerias"
        Me.txtTotalDiasFerias.Size = New System.Drawing.Size(62, 20)
        Me.txtTotalDiasFerias.TabIndex = 6
        Me.txtTotalDiasFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumDiasFerias
        '
        Me.txtNumDiasFerias.AllowDrag = False
        Me.txtNumDiasFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDiasFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDiasFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDiasFerias.Location = New System.Drawing.Point(96, 26)
        Me.txtNumDiasFerias.MaxLength = 4
        Me.txtNumDiasFerias.Name = "txtNumDiasFerias"
        Me.txtNumDiasFerias.Size = New System.Drawing.Size(34, 20)
        Me.txtNumDiasFerias.TabIndex = 6
        Me.txtNumDiasFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumDiasFerias, "Faça ""Enter"" para calcular os valores")
        '
        'GBContrato
        '
        Me.GBContrato.Controls.Add(Me.txtNumDiasUmAnoTrabalho)
        Me.GBContrato.Controls.Add(Label5)
        Me.GBContrato.Controls.Add(Me.txtTotalContrato)
        Me.GBContrato.Controls.Add(Me.lblRetroContratoR)
        Me.GBContrato.Controls.Add(lblRe)
        Me.GBContrato.Controls.Add(Me.txtRetroactivosAnosAnteriores)
        Me.GBContrato.Controls.Add(Me.txtTotalDiasContrato)
        Me.GBContrato.Controls.Add(Me.lbMesesDiasContrato)
        Me.GBContrato.Controls.Add(Me.txtRetroactivosAno)
        Me.GBContrato.Controls.Add(Label7)
        Me.GBContrato.Controls.Add(Me.txtNumDiasContrato)
        Me.GBContrato.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBContrato.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBContrato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBContrato.Location = New System.Drawing.Point(13, 101)
        Me.GBContrato.Name = "GBContrato"
        Me.GBContrato.Size = New System.Drawing.Size(481, 81)
        Me.GBContrato.TabIndex = 7
        Me.GBContrato.TabStop = False
        Me.GBContrato.Text = "COMPENSAÇÃO POR CESSAÇÃO DE CONTRATO"
        '
        'txtNumDiasUmAnoTrabalho
        '
        Me.txtNumDiasUmAnoTrabalho.AllowDrag = False
        Me.txtNumDiasUmAnoTrabalho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDiasUmAnoTrabalho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDiasUmAnoTrabalho.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDiasUmAnoTrabalho.Location = New System.Drawing.Point(183, 26)
        Me.txtNumDiasUmAnoTrabalho.MaxLength = 10
        Me.txtNumDiasUmAnoTrabalho.Name = "txtNumDiasUmAnoTrabalho"
        Me.txtNumDiasUmAnoTrabalho.Size = New System.Drawing.Size(34, 20)
        Me.txtNumDiasUmAnoTrabalho.TabIndex = 6
        Me.txtNumDiasUmAnoTrabalho.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumDiasUmAnoTrabalho, "Faça ""Enter"" para calcular os valores")
        Me.txtNumDiasUmAnoTrabalho.Visible = False
        '
        'txtTotalContrato
        '
        Me.txtTotalContrato.AllowDrag = False
        Me.txtTotalContrato.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalContrato.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalContrato.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalContrato.Location = New System.Drawing.Point(395, 26)
        Me.txtTotalContrato.MaxLength = 8
        Me.txtTotalContrato.Name = "txtTotalContrato"
        Me.txtTotalContrato.Size = New System.Drawing.Size(73, 20)
        Me.txtTotalContrato.TabIndex = 6
        Me.txtTotalContrato.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRetroactivosAnosAnteriores
        '
        Me.txtRetroactivosAnosAnteriores.AllowDrag = False
        Me.txtRetroactivosAnosAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivosAnosAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivosAnosAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivosAnosAnteriores.Location = New System.Drawing.Point(395, 55)
        Me.txtRetroactivosAnosAnteriores.MaxLength = 8
        Me.txtRetroactivosAnosAnteriores.Name = "txtRetroactivosAnosAnteriores"
        Me.txtRetroactivosAnosAnteriores.Size = New System.Drawing.Size(73, 20)
        Me.txtRetroactivosAnosAnteriores.TabIndex = 6
        Me.txtRetroactivosAnosAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDiasContrato
        '
        Me.txtTotalDiasContrato.AllowDrag = False
        Me.txtTotalDiasContrato.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDiasContrato.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDiasContrato.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDiasContrato.Location = New System.Drawing.Point(264, 26)
        Me.txtTotalDiasContrato.MaxLength = 10
        Me.txtTotalDiasContrato.Name = "txtTotalDiasContrato"
        Me.txtTotalDiasContrato.Size = New System.Drawing.Size(34, 20)
        Me.txtTotalDiasContrato.TabIndex = 6
        Me.txtTotalDiasContrato.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalDiasContrato, "Faça ""Enter"" para calcular os valores")
        '
        'lbMesesDiasContrato
        '
        Me.lbMesesDiasContrato.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbMesesDiasContrato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbMesesDiasContrato.Location = New System.Drawing.Point(134, 26)
        Me.lbMesesDiasContrato.Name = "lbMesesDiasContrato"
        Me.lbMesesDiasContrato.Size = New System.Drawing.Size(128, 23)
        Me.lbMesesDiasContrato.TabIndex = 0
        Me.lbMesesDiasContrato.Text = "30 Meses e 30 Dias = "
        Me.lbMesesDiasContrato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRetroactivosAno
        '
        Me.txtRetroactivosAno.AllowDrag = False
        Me.txtRetroactivosAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivosAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivosAno.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivosAno.Location = New System.Drawing.Point(168, 55)
        Me.txtRetroactivosAno.MaxLength = 8
        Me.txtRetroactivosAno.Name = "txtRetroactivosAno"
        Me.txtRetroactivosAno.Size = New System.Drawing.Size(65, 20)
        Me.txtRetroactivosAno.TabIndex = 6
        Me.txtRetroactivosAno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRetroactivosAno, "Retroativos do Corrente Ano")
        '
        'txtNumDiasContrato
        '
        Me.txtNumDiasContrato.AllowDrag = False
        Me.txtNumDiasContrato.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumDiasContrato.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumDiasContrato.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumDiasContrato.Location = New System.Drawing.Point(94, 26)
        Me.txtNumDiasContrato.MaxLength = 4
        Me.txtNumDiasContrato.Name = "txtNumDiasContrato"
        Me.txtNumDiasContrato.Size = New System.Drawing.Size(34, 20)
        Me.txtNumDiasContrato.TabIndex = 6
        Me.txtNumDiasContrato.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumDiasContrato, "Faça ""Enter"" para calcular os valores")
        '
        'txtRescisaoAnos
        '
        Me.txtRescisaoAnos.AllowDrag = False
        Me.txtRescisaoAnos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoAnos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoAnos.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoAnos.Location = New System.Drawing.Point(63, 51)
        Me.txtRescisaoAnos.MaxLength = 4
        Me.txtRescisaoAnos.Name = "txtRescisaoAnos"
        Me.txtRescisaoAnos.Size = New System.Drawing.Size(34, 20)
        Me.txtRescisaoAnos.TabIndex = 6
        Me.txtRescisaoAnos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRescisaoAnos, "Faça ""Enter"" para calcular os valores")
        Me.txtRescisaoAnos.Visible = False
        '
        'txtRescisaoAnosIRS
        '
        Me.txtRescisaoAnosIRS.AllowDrag = False
        Me.txtRescisaoAnosIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoAnosIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoAnosIRS.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoAnosIRS.Location = New System.Drawing.Point(63, 79)
        Me.txtRescisaoAnosIRS.MaxLength = 4
        Me.txtRescisaoAnosIRS.Name = "txtRescisaoAnosIRS"
        Me.txtRescisaoAnosIRS.Size = New System.Drawing.Size(34, 20)
        Me.txtRescisaoAnosIRS.TabIndex = 6
        Me.txtRescisaoAnosIRS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRescisaoAnosIRS, "Faça ""Enter"" para calcular os valores")
        Me.txtRescisaoAnosIRS.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle21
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
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle22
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
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtRescisaoTotal
        '
        Me.txtRescisaoTotal.AllowDrag = False
        Me.txtRescisaoTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoTotal.Location = New System.Drawing.Point(395, 26)
        Me.txtRescisaoTotal.MaxLength = 15
        Me.txtRescisaoTotal.Name = "txtRescisaoTotal"
        Me.txtRescisaoTotal.Size = New System.Drawing.Size(73, 20)
        Me.txtRescisaoTotal.TabIndex = 6
        Me.txtRescisaoTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(-2, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "X  remuneração média"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Visible = False
        '
        'txtRescisaoMedia
        '
        Me.txtRescisaoMedia.AllowDrag = False
        Me.txtRescisaoMedia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoMedia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoMedia.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoMedia.Location = New System.Drawing.Point(119, 51)
        Me.txtRescisaoMedia.MaxLength = 10
        Me.txtRescisaoMedia.Name = "txtRescisaoMedia"
        Me.txtRescisaoMedia.Size = New System.Drawing.Size(34, 20)
        Me.txtRescisaoMedia.TabIndex = 6
        Me.txtRescisaoMedia.Text = "1,5"
        Me.txtRescisaoMedia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtRescisaoMedia.Visible = False
        '
        'GBRescisao
        '
        Me.GBRescisao.Controls.Add(Label19)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoAnosIRS)
        Me.GBRescisao.Controls.Add(Label18)
        Me.GBRescisao.Controls.Add(Label17)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoMediaIRS)
        Me.GBRescisao.Controls.Add(Me.Label16)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoTotalIRS)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoRemunMediaIRS)
        Me.GBRescisao.Controls.Add(Label10)
        Me.GBRescisao.Controls.Add(Label15)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoRemunMedia)
        Me.GBRescisao.Controls.Add(Label9)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoTotal)
        Me.GBRescisao.Controls.Add(Me.Label11)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoMedia)
        Me.GBRescisao.Controls.Add(Label12)
        Me.GBRescisao.Controls.Add(Label14)
        Me.GBRescisao.Controls.Add(Me.txtRescisaoAnos)
        Me.GBRescisao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBRescisao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBRescisao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBRescisao.Location = New System.Drawing.Point(13, 189)
        Me.GBRescisao.Name = "GBRescisao"
        Me.GBRescisao.Size = New System.Drawing.Size(481, 110)
        Me.GBRescisao.TabIndex = 7
        Me.GBRescisao.TabStop = False
        Me.GBRescisao.Text = "RESCISÃO POR MUTUO ACORDO "
        '
        'txtRescisaoMediaIRS
        '
        Me.txtRescisaoMediaIRS.AllowDrag = False
        Me.txtRescisaoMediaIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoMediaIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoMediaIRS.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoMediaIRS.Location = New System.Drawing.Point(119, 79)
        Me.txtRescisaoMediaIRS.MaxLength = 10
        Me.txtRescisaoMediaIRS.Name = "txtRescisaoMediaIRS"
        Me.txtRescisaoMediaIRS.Size = New System.Drawing.Size(34, 20)
        Me.txtRescisaoMediaIRS.TabIndex = 6
        Me.txtRescisaoMediaIRS.Text = "1,5"
        Me.txtRescisaoMediaIRS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtRescisaoMediaIRS.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(161, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(137, 23)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "X  remuneração média"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Visible = False
        '
        'txtRescisaoTotalIRS
        '
        Me.txtRescisaoTotalIRS.AllowDrag = False
        Me.txtRescisaoTotalIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoTotalIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoTotalIRS.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoTotalIRS.Location = New System.Drawing.Point(395, 79)
        Me.txtRescisaoTotalIRS.MaxLength = 15
        Me.txtRescisaoTotalIRS.Name = "txtRescisaoTotalIRS"
        Me.txtRescisaoTotalIRS.Size = New System.Drawing.Size(73, 20)
        Me.txtRescisaoTotalIRS.TabIndex = 6
        Me.txtRescisaoTotalIRS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRescisaoRemunMediaIRS
        '
        Me.txtRescisaoRemunMediaIRS.AllowDrag = False
        Me.txtRescisaoRemunMediaIRS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoRemunMediaIRS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoRemunMediaIRS.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoRemunMediaIRS.Location = New System.Drawing.Point(300, 50)
        Me.txtRescisaoRemunMediaIRS.MaxLength = 8
        Me.txtRescisaoRemunMediaIRS.Name = "txtRescisaoRemunMediaIRS"
        Me.txtRescisaoRemunMediaIRS.Size = New System.Drawing.Size(56, 20)
        Me.txtRescisaoRemunMediaIRS.TabIndex = 6
        Me.txtRescisaoRemunMediaIRS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.txtRescisaoRemunMediaIRS.Visible = False
        '
        'txtRescisaoRemunMedia
        '
        Me.txtRescisaoRemunMedia.AllowDrag = False
        Me.txtRescisaoRemunMedia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRescisaoRemunMedia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRescisaoRemunMedia.ForeColor = System.Drawing.Color.DimGray
        Me.txtRescisaoRemunMedia.Location = New System.Drawing.Point(137, 24)
        Me.txtRescisaoRemunMedia.MaxLength = 8
        Me.txtRescisaoRemunMedia.Name = "txtRescisaoRemunMedia"
        Me.txtRescisaoRemunMedia.Size = New System.Drawing.Size(56, 20)
        Me.txtRescisaoRemunMedia.TabIndex = 6
        Me.txtRescisaoRemunMedia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.txtRescisaoRemunMedia.Visible = False
        '
        'linkL
        '
        Me.linkL.AutoSize = True
        Me.linkL.ClientMode = False
        Me.linkL.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.linkL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkL.LinkColor = System.Drawing.Color.Blue
        Me.linkL.Location = New System.Drawing.Point(442, 6)
        Me.linkL.Name = "linkL"
        Me.linkL.Size = New System.Drawing.Size(43, 13)
        Me.linkL.TabIndex = 0
        Me.linkL.TabStop = True
        Me.linkL.Text = "Ajuda ?"
        Me.linkL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JIndemnizacaoPorCessacaoFuncoes
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.linkL)
        Me.Controls.Add(Me.GBRescisao)
        Me.Controls.Add(Me.GBContrato)
        Me.Controls.Add(Me.GBFerias)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(504, 334)
        Me.Text = "INDEMINIZAÇÃO POR CESSAÇÃO DE FUNÇÕES"
        Me.GBFerias.ResumeLayout(False)
        Me.GBContrato.ResumeLayout(False)
        Me.GBRescisao.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNumDiasFerias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtRetroactivosAno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumDiasContrato As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtRetroactivosAnosAnteriores As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotalDiasFerias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTotalFerias As Pessoal.TextBoxComVirgula
    Friend WithEvents lbVencBaseFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalContrato As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotalDiasContrato As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBFerias As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GBContrato As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lbMesesDiasContrato As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtRetroativosFerias As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRetroativosFeriasR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRescisaoTotal As Pessoal.TextBoxComVirgula
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtRescisaoMedia As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRescisaoAnos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBRescisao As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtRescisaoAnosIRS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtRescisaoMediaIRS As Pessoal.TextBoxComVirgula
    Friend WithEvents Label16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtRescisaoTotalIRS As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRescisaoRemunMediaIRS As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRescisaoRemunMedia As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumDiasUmAnoTrabalho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents linkL As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lblDiasTrabalho As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblRetroContratoR As Gizmox.WebGUI.Forms.Label
End Class
