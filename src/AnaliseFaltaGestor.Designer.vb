<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnaliseFaltaGestor
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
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
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtDescricaoCS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoCS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCedulaMedica = New Gizmox.WebGUI.Forms.TextBox()
        Me.btObservacoesRetificacao = New Gizmox.WebGUI.Forms.Button()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtConvencao = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbConvencao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.PAMedico = New Gizmox.WebGUI.Forms.Panel()
        Me.txtCodigoFalta = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipoFalta = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbEnviarDespacho = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblDiasMarcacao = New Gizmox.WebGUI.Forms.Label()
        Me.lblPedidoEnvido = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.PAMedico.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(15, 141)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(192, 23)
        Label2.TabIndex = 0
        Label2.Text = "Observações:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(264, 1)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(62, 23)
        Label4.TabIndex = 0
        Label4.Text = "Cédula M."
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(6, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(69, 23)
        Label3.TabIndex = 0
        Label3.Text = "Convenção"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(15, 4)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(10, 23)
        Label6.TabIndex = 0
        Label6.Text = "F"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(403, 242)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'txtDescricaoCS
        '
        Me.txtDescricaoCS.AllowDrag = False
        Me.txtDescricaoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDescricaoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoCS.Location = New System.Drawing.Point(69, 23)
        Me.txtDescricaoCS.MaxLength = 100
        Me.txtDescricaoCS.Name = "txtDescricaoCS"
        Me.txtDescricaoCS.Size = New System.Drawing.Size(343, 20)
        Me.txtDescricaoCS.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDescricaoCS, "Designação do Centro de Saúde")
        '
        'txtCodigoCS
        '
        Me.txtCodigoCS.AllowDrag = False
        Me.txtCodigoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCodigoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoCS.Location = New System.Drawing.Point(6, 23)
        Me.txtCodigoCS.MaxLength = 10
        Me.txtCodigoCS.Name = "txtCodigoCS"
        Me.txtCodigoCS.Size = New System.Drawing.Size(57, 20)
        Me.txtCodigoCS.TabIndex = 0
        Me.txtCodigoCS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoCS, "Código do Centro de Saúde")
        '
        'txtCedulaMedica
        '
        Me.txtCedulaMedica.AllowDrag = False
        Me.txtCedulaMedica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCedulaMedica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCedulaMedica.ForeColor = System.Drawing.Color.DimGray
        Me.txtCedulaMedica.Location = New System.Drawing.Point(327, 2)
        Me.txtCedulaMedica.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCedulaMedica.MaxLength = 6
        Me.txtCedulaMedica.Name = "txtCedulaMedica"
        Me.txtCedulaMedica.Size = New System.Drawing.Size(87, 20)
        Me.txtCedulaMedica.TabIndex = 0
        Me.txtCedulaMedica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCedulaMedica, "Cédula médica")
        '
        'btObservacoesRetificacao
        '
        Me.btObservacoesRetificacao.BackColor = System.Drawing.Color.White
        Me.btObservacoesRetificacao.CustomTemplate = "BtInfo_Style"
        Me.btObservacoesRetificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btObservacoesRetificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btObservacoesRetificacao.Location = New System.Drawing.Point(380, 242)
        Me.btObservacoesRetificacao.Name = "btObservacoesRetificacao"
        Me.btObservacoesRetificacao.Size = New System.Drawing.Size(23, 25)
        Me.btObservacoesRetificacao.TabIndex = 0
        Me.btObservacoesRetificacao.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btObservacoesRetificacao, "Observações sobre a retificação da falta")
        Me.btObservacoesRetificacao.Visible = False
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(17, 165)
        Me.txtObservacoes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(408, 71)
        Me.txtObservacoes.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCS)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCS)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 46)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Centro de Saúde (Código / Designação)"
        '
        'txtConvencao
        '
        Me.txtConvencao.AllowDrag = False
        Me.txtConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtConvencao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.txtConvencao.Location = New System.Drawing.Point(182, 1)
        Me.txtConvencao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtConvencao.MaxLength = 6
        Me.txtConvencao.Name = "txtConvencao"
        Me.txtConvencao.Size = New System.Drawing.Size(79, 21)
        Me.txtConvencao.TabIndex = 0
        Me.txtConvencao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbConvencao
        '
        Me.cmbConvencao.BackColor = System.Drawing.Color.White
        Me.cmbConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbConvencao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConvencao.Location = New System.Drawing.Point(78, 1)
        Me.cmbConvencao.Name = "cmbConvencao"
        Me.cmbConvencao.Size = New System.Drawing.Size(97, 21)
        Me.cmbConvencao.TabIndex = 0
        '
        'PAMedico
        '
        Me.PAMedico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.PAMedico.Controls.Add(Me.GroupBox1)
        Me.PAMedico.Controls.Add(Me.txtCedulaMedica)
        Me.PAMedico.Controls.Add(Label4)
        Me.PAMedico.Controls.Add(Me.txtConvencao)
        Me.PAMedico.Controls.Add(Me.cmbConvencao)
        Me.PAMedico.Controls.Add(Label3)
        Me.PAMedico.Location = New System.Drawing.Point(4, 35)
        Me.PAMedico.Name = "PAMedico"
        Me.PAMedico.Size = New System.Drawing.Size(425, 75)
        Me.PAMedico.TabIndex = 4
        Me.PAMedico.Visible = False
        '
        'txtCodigoFalta
        '
        Me.txtCodigoFalta.AllowDrag = False
        Me.txtCodigoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCodigoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoFalta.Location = New System.Drawing.Point(31, 7)
        Me.txtCodigoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCodigoFalta.Name = "txtCodigoFalta"
        Me.txtCodigoFalta.Size = New System.Drawing.Size(31, 21)
        Me.txtCodigoFalta.TabIndex = 0
        Me.txtCodigoFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbTipoFalta
        '
        Me.cmbTipoFalta.BackColor = System.Drawing.Color.White
        Me.cmbTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTipoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFalta.DropDownWidth = 400
        Me.cmbTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoFalta.Location = New System.Drawing.Point(65, 8)
        Me.cmbTipoFalta.MaxDropDownItems = 14
        Me.cmbTipoFalta.Name = "cmbTipoFalta"
        Me.cmbTipoFalta.Size = New System.Drawing.Size(360, 21)
        Me.cmbTipoFalta.TabIndex = 0
        '
        'ckbEnviarDespacho
        '
        Me.ckbEnviarDespacho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEnviarDespacho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbEnviarDespacho.Location = New System.Drawing.Point(18, 241)
        Me.ckbEnviarDespacho.Name = "ckbEnviarDespacho"
        Me.ckbEnviarDespacho.Size = New System.Drawing.Size(179, 24)
        Me.ckbEnviarDespacho.TabIndex = 0
        Me.ckbEnviarDespacho.Text = "Enviar para despacho"
        '
        'lblDiasMarcacao
        '
        Me.lblDiasMarcacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiasMarcacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiasMarcacao.Location = New System.Drawing.Point(48, 112)
        Me.lblDiasMarcacao.Name = "lblDiasMarcacao"
        Me.lblDiasMarcacao.Size = New System.Drawing.Size(357, 23)
        Me.lblDiasMarcacao.TabIndex = 0
        Me.lblDiasMarcacao.Text = "__"
        Me.lblDiasMarcacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPedidoEnvido
        '
        Me.lblPedidoEnvido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPedidoEnvido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPedidoEnvido.Location = New System.Drawing.Point(183, 242)
        Me.lblPedidoEnvido.Name = "lblPedidoEnvido"
        Me.lblPedidoEnvido.Size = New System.Drawing.Size(193, 23)
        Me.lblPedidoEnvido.TabIndex = 0
        Me.lblPedidoEnvido.Text = "(Pedido já enviado)"
        Me.lblPedidoEnvido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPedidoEnvido.Visible = False
        '
        'AnaliseFaltaGestor
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Controls.Add(Me.btObservacoesRetificacao)
        Me.Controls.Add(Me.lblPedidoEnvido)
        Me.Controls.Add(Me.lblDiasMarcacao)
        Me.Controls.Add(Me.ckbEnviarDespacho)
        Me.Controls.Add(Me.cmbTipoFalta)
        Me.Controls.Add(Me.txtCodigoFalta)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.PAMedico)
        Me.Controls.Add(Me.txtObservacoes)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Label2)
        Me.Size = New System.Drawing.Size(440, 270)
        Me.GroupBox1.ResumeLayout(False)
        Me.PAMedico.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents txtDescricaoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtCedulaMedica As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtConvencao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbConvencao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents PAMedico As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtCodigoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ckbEnviarDespacho As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblDiasMarcacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblPedidoEnvido As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btObservacoesRetificacao As Gizmox.WebGUI.Forms.Button
End Class
