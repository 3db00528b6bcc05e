<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabDadosProfissionais
    Inherits UserControlWithAnoLectivo

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblKit As Gizmox.WebGUI.Forms.Label
        Dim lblEntregueKit As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.lblCessacao = New Gizmox.WebGUI.Forms.Label
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.txtDataCessecao = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.cmbCessacao = New Gizmox.WebGUI.Forms.ComboBox
        Me.txtObservacoesCessacao = New Gizmox.WebGUI.Forms.TextBox
        Me.DadosHabilitacoesProfissionalizacao1 = New Pessoal.DadosHabilitacoesProfissionalizacao
        Me.DadosHabilitacoesProfissionalizacao2 = New Pessoal.DadosHabilitacoesProfissionalizacao
        Me.DadosIrsPosicaoRemuneratoria1 = New Pessoal.DadosIrsPosicaoRemuneratoria
        Me.DadosHorario1 = New Pessoal.DadosHorario
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.GBProgramaEscolaDigital = New Gizmox.WebGUI.Forms.GroupBox
        Me.txtDataDevolveuKit = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtDataRecebeuKit = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.CmbKitEscolaDigital = New Gizmox.WebGUI.Forms.ComboBox
        lblKit = New Gizmox.WebGUI.Forms.Label
        lblEntregueKit = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GBProgramaEscolaDigital.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblKit
        '
        lblKit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblKit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblKit.Location = New System.Drawing.Point(0, 22)
        lblKit.Name = "lblKit"
        lblKit.Size = New System.Drawing.Size(94, 23)
        lblKit.TabIndex = 0
        lblKit.Text = "Beneficia de kit"
        lblKit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntregueKit
        '
        lblEntregueKit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblEntregueKit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEntregueKit.Location = New System.Drawing.Point(215, 20)
        lblEntregueKit.Name = "Label1"
        lblEntregueKit.Size = New System.Drawing.Size(163, 23)
        lblEntregueKit.TabIndex = 0
        lblEntregueKit.Text = "Recebeu ou prescindiu em"
        lblEntregueKit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(468, 22)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(85, 23)
        Label2.TabIndex = 0
        Label2.Text = "Devolveu em"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCessacao
        '
        Me.lblCessacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCessacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCessacao.Location = New System.Drawing.Point(3, 2)
        Me.lblCessacao.Name = "lblCessacao"
        Me.lblCessacao.Size = New System.Drawing.Size(71, 21)
        Me.lblCessacao.TabIndex = 0
        Me.lblCessacao.Text = "Cessação"
        Me.lblCessacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtDataCessecao)
        Me.Panel2.Controls.Add(Me.cmbCessacao)
        Me.Panel2.Controls.Add(Me.txtObservacoesCessacao)
        Me.Panel2.Controls.Add(Me.lblCessacao)
        Me.Panel2.Location = New System.Drawing.Point(0, 987)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(644, 26)
        Me.Panel2.TabIndex = 1
        '
        'txtDataCessecao
        '
        Me.txtDataCessecao.AllowDrag = False
        Me.txtDataCessecao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataCessecao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataCessecao.CustomStyle = "Masked"
        Me.txtDataCessecao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataCessecao.Location = New System.Drawing.Point(282, 3)
        Me.txtDataCessecao.Mask = "##-##-####"
        Me.txtDataCessecao.Name = "txtDataCessecao"
        Me.txtDataCessecao.Size = New System.Drawing.Size(68, 21)
        Me.txtDataCessecao.TabIndex = 1
        Me.txtDataCessecao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'cmbCessacao
        '
        Me.cmbCessacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbCessacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCessacao.DropDownWidth = 280
        Me.cmbCessacao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbCessacao.Location = New System.Drawing.Point(69, 3)
        Me.cmbCessacao.Name = "cmbCessacao"
        Me.cmbCessacao.Size = New System.Drawing.Size(207, 25)
        Me.cmbCessacao.TabIndex = 0
        '
        'txtObservacoesCessacao
        '
        Me.txtObservacoesCessacao.AllowDrag = False
        Me.txtObservacoesCessacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObservacoesCessacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtObservacoesCessacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoesCessacao.Location = New System.Drawing.Point(356, 3)
        Me.txtObservacoesCessacao.MaxLength = 100
        Me.txtObservacoesCessacao.Name = "txtObservacoesCessacao"
        Me.txtObservacoesCessacao.Size = New System.Drawing.Size(281, 21)
        Me.txtObservacoesCessacao.TabIndex = 0
        '
        'DadosHabilitacoesProfissionalizacao1
        '
        Me.DadosHabilitacoesProfissionalizacao1.AnoCivil = 0
        Me.DadosHabilitacoesProfissionalizacao1.Anolectivo = 0
        Me.DadosHabilitacoesProfissionalizacao1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.DadosHabilitacoesProfissionalizacao1.Location = New System.Drawing.Point(3, 5)
        Me.DadosHabilitacoesProfissionalizacao1.Name = "DadosHabilitacoesProfissionalizacao1"
        Me.DadosHabilitacoesProfissionalizacao1.Size = New System.Drawing.Size(644, 127)
        Me.DadosHabilitacoesProfissionalizacao1.TabIndex = 0
        '
        'DadosHabilitacoesProfissionalizacao2
        '
        Me.DadosHabilitacoesProfissionalizacao2.AnoCivil = 0
        Me.DadosHabilitacoesProfissionalizacao2.Anolectivo = 0
        Me.DadosHabilitacoesProfissionalizacao2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.DadosHabilitacoesProfissionalizacao2.Location = New System.Drawing.Point(0, 0)
        Me.DadosHabilitacoesProfissionalizacao2.Name = "DadosHabilitacoesProfissionalizacao2"
        Me.DadosHabilitacoesProfissionalizacao2.Size = New System.Drawing.Size(638, 154)
        Me.DadosHabilitacoesProfissionalizacao2.TabIndex = 2
        '
        'DadosIrsPosicaoRemuneratoria1
        '
        Me.DadosIrsPosicaoRemuneratoria1.AnoCivil = 0
        Me.DadosIrsPosicaoRemuneratoria1.Anolectivo = 0
        Me.DadosIrsPosicaoRemuneratoria1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.DadosIrsPosicaoRemuneratoria1.DadosIRS = Nothing
        Me.DadosIrsPosicaoRemuneratoria1.Location = New System.Drawing.Point(0, 154)
        Me.DadosIrsPosicaoRemuneratoria1.Name = "DadosIrsPosicaoRemuneratoria1"
        Me.DadosIrsPosicaoRemuneratoria1.Size = New System.Drawing.Size(638, 566)
        Me.DadosIrsPosicaoRemuneratoria1.TabIndex = 3
        '
        'DadosHorario1
        '
        Me.DadosHorario1.AnoCivil = 0
        Me.DadosHorario1.Anolectivo = 0
        Me.DadosHorario1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.DadosHorario1.Location = New System.Drawing.Point(0, 720)
        Me.DadosHorario1.Name = "DadosHorario1"
        Me.DadosHorario1.Size = New System.Drawing.Size(638, 213)
        Me.DadosHorario1.TabIndex = 4
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.DadosHabilitacoesProfissionalizacao2)
        Me.FlowLayoutPanel1.Controls.Add(Me.DadosIrsPosicaoRemuneratoria1)
        Me.FlowLayoutPanel1.Controls.Add(Me.DadosHorario1)
        Me.FlowLayoutPanel1.Controls.Add(Me.GBProgramaEscolaDigital)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.RightToLeftTopTobottom
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(2, 1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(645, 1030)
        Me.FlowLayoutPanel1.TabIndex = 6
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'GBProgramaEscolaDigital
        '
        Me.GBProgramaEscolaDigital.Controls.Add(Me.txtDataDevolveuKit)
        Me.GBProgramaEscolaDigital.Controls.Add(Label2)
        Me.GBProgramaEscolaDigital.Controls.Add(Me.txtDataRecebeuKit)
        Me.GBProgramaEscolaDigital.Controls.Add(lblEntregueKit)
        Me.GBProgramaEscolaDigital.Controls.Add(Me.CmbKitEscolaDigital)
        Me.GBProgramaEscolaDigital.Controls.Add(lblKit)
        Me.GBProgramaEscolaDigital.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        Me.GBProgramaEscolaDigital.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GBProgramaEscolaDigital.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBProgramaEscolaDigital.Location = New System.Drawing.Point(0, 933)
        Me.GBProgramaEscolaDigital.Name = "GBProgramaEscolaDigital"
        Me.GBProgramaEscolaDigital.Size = New System.Drawing.Size(630, 54)
        Me.GBProgramaEscolaDigital.TabIndex = 0
        Me.GBProgramaEscolaDigital.TabStop = False
        Me.GBProgramaEscolaDigital.Text = " Programa Escola Digital "
        '
        'txtDataDevolveuKit
        '
        Me.txtDataDevolveuKit.AllowDrag = False
        Me.txtDataDevolveuKit.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataDevolveuKit.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataDevolveuKit.CustomStyle = "Masked"
        Me.txtDataDevolveuKit.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataDevolveuKit.Location = New System.Drawing.Point(556, 22)
        Me.txtDataDevolveuKit.Mask = "##-##-####"
        Me.txtDataDevolveuKit.Name = "txtDataDevolveuKit"
        Me.txtDataDevolveuKit.Size = New System.Drawing.Size(68, 21)
        Me.txtDataDevolveuKit.TabIndex = 1
        Me.txtDataDevolveuKit.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDataRecebeuKit
        '
        Me.txtDataRecebeuKit.AllowDrag = False
        Me.txtDataRecebeuKit.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataRecebeuKit.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataRecebeuKit.CustomStyle = "Masked"
        Me.txtDataRecebeuKit.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataRecebeuKit.Location = New System.Drawing.Point(381, 22)
        Me.txtDataRecebeuKit.Mask = "##-##-####"
        Me.txtDataRecebeuKit.Name = "txtDataRecebeuKit"
        Me.txtDataRecebeuKit.Size = New System.Drawing.Size(68, 21)
        Me.txtDataRecebeuKit.TabIndex = 1
        Me.txtDataRecebeuKit.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'CmbKitEscolaDigital
        '
        Me.CmbKitEscolaDigital.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbKitEscolaDigital.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbKitEscolaDigital.DropDownWidth = 500
        Me.CmbKitEscolaDigital.ForeColor = System.Drawing.Color.DimGray
        Me.CmbKitEscolaDigital.Location = New System.Drawing.Point(104, 22)
        Me.CmbKitEscolaDigital.Name = "CmbKitEscolaDigital"
        Me.CmbKitEscolaDigital.Size = New System.Drawing.Size(92, 25)
        Me.CmbKitEscolaDigital.TabIndex = 0
        '
        'TabDadosProfissionais
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Size = New System.Drawing.Size(643, 724)
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GBProgramaEscolaDigital.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DadosHabilitacoesProfissionalizacao1 As Pessoal.DadosHabilitacoesProfissionalizacao
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbCessacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtObservacoesCessacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DadosHabilitacoesProfissionalizacao2 As Pessoal.DadosHabilitacoesProfissionalizacao
    Friend WithEvents DadosIrsPosicaoRemuneratoria1 As Pessoal.DadosIrsPosicaoRemuneratoria
    Friend WithEvents DadosHorario1 As Pessoal.DadosHorario
    Friend WithEvents txtDataCessecao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents lblCessacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GBProgramaEscolaDigital As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents CmbKitEscolaDigital As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDataDevolveuKit As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataRecebeuKit As Gizmox.WebGUI.Forms.MaskedTextBox

End Class
