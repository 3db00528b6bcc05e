<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarPerfil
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
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.LsBPerfis = New Gizmox.WebGUI.Forms.CheckedListBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkBotaoFListaPessoal = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtLogin = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblNome = New Gizmox.WebGUI.Forms.Label()
        Me.chkApagaFaltaVencimento = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblEmail = New Gizmox.WebGUI.Forms.Label()
        Me.txtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkValidarPedidosFaltas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPedidosFerias = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkJustifFaltas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAtualizacaoDados = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTransfProcessos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkIgnoraGestProc = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAvaliacaoDesempenho = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btnPassword = New Gizmox.WebGUI.Forms.Button()
        Me.btnGerirMFA = New Gizmox.WebGUI.Forms.Button()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(17, 210)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(98, 23)
        Label2.TabIndex = 0
        Label2.Text = "Login"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtGravar
        '
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(340, 592)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 24)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(19, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 22)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Perfis"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LsBPerfis
        '
        Me.LsBPerfis.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.LsBPerfis.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.LsBPerfis.ForeColor = System.Drawing.Color.DimGray
        Me.LsBPerfis.Location = New System.Drawing.Point(63, 9)
        Me.LsBPerfis.Name = "LsBPerfis"
        Me.LsBPerfis.Size = New System.Drawing.Size(300, 196)
        Me.LsBPerfis.TabIndex = 0
        '
        'chkBotaoFListaPessoal
        '
        Me.chkBotaoFListaPessoal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBotaoFListaPessoal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkBotaoFListaPessoal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkBotaoFListaPessoal.Location = New System.Drawing.Point(9, 555)
        Me.chkBotaoFListaPessoal.Name = "chkBotaoFListaPessoal"
        Me.chkBotaoFListaPessoal.Size = New System.Drawing.Size(354, 24)
        Me.chkBotaoFListaPessoal.TabIndex = 1
        Me.chkBotaoFListaPessoal.Text = "Pode ver botão ""F"" na lista de pessoal"
        Me.chkBotaoFListaPessoal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkBotaoFListaPessoal, "Permite aceder ao menu que verifica as faltas dadas pelos docentes")
        Me.chkBotaoFListaPessoal.Visible = False
        '
        'txtLogin
        '
        Me.txtLogin.AllowDrag = False
        Me.txtLogin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtLogin.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtLogin.ForeColor = System.Drawing.Color.DimGray
        Me.txtLogin.Location = New System.Drawing.Point(120, 213)
        Me.txtLogin.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtLogin.MaxLength = 50
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(243, 20)
        Me.txtLogin.TabIndex = 1
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(120, 302)
        Me.txtNome.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNome.MaxLength = 100
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(243, 20)
        Me.txtNome.TabIndex = 2
        Me.txtNome.Visible = False
        '
        'lblNome
        '
        Me.lblNome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNome.Location = New System.Drawing.Point(17, 299)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(98, 23)
        Me.lblNome.TabIndex = 0
        Me.lblNome.Text = "Nome"
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNome.Visible = False
        '
        'chkApagaFaltaVencimento
        '
        Me.chkApagaFaltaVencimento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApagaFaltaVencimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkApagaFaltaVencimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkApagaFaltaVencimento.Location = New System.Drawing.Point(37, 354)
        Me.chkApagaFaltaVencimento.Name = "chkApagaFaltaVencimento"
        Me.chkApagaFaltaVencimento.Size = New System.Drawing.Size(326, 24)
        Me.chkApagaFaltaVencimento.TabIndex = 1
        Me.chkApagaFaltaVencimento.Text = "Pode apagar faltas descontadas em vencimentos"
        Me.chkApagaFaltaVencimento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApagaFaltaVencimento.Visible = False
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEmail.Location = New System.Drawing.Point(17, 323)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(98, 23)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "Email"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEmail.Visible = False
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrag = False
        Me.txtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmail.Location = New System.Drawing.Point(120, 326)
        Me.txtEmail.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(243, 20)
        Me.txtEmail.TabIndex = 2
        Me.txtEmail.Visible = False
        '
        'chkValidarPedidosFaltas
        '
        Me.chkValidarPedidosFaltas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkValidarPedidosFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkValidarPedidosFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkValidarPedidosFaltas.Location = New System.Drawing.Point(37, 379)
        Me.chkValidarPedidosFaltas.Name = "chkValidarPedidosFaltas"
        Me.chkValidarPedidosFaltas.Size = New System.Drawing.Size(326, 24)
        Me.chkValidarPedidosFaltas.TabIndex = 1
        Me.chkValidarPedidosFaltas.Text = "Pode validar pedidos de faltas"
        Me.chkValidarPedidosFaltas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkValidarPedidosFaltas.Visible = False
        '
        'chkPedidosFerias
        '
        Me.chkPedidosFerias.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPedidosFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkPedidosFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPedidosFerias.Location = New System.Drawing.Point(37, 403)
        Me.chkPedidosFerias.Name = "chkPedidosFerias"
        Me.chkPedidosFerias.Size = New System.Drawing.Size(326, 24)
        Me.chkPedidosFerias.TabIndex = 1
        Me.chkPedidosFerias.Text = "Pode validar pedidos de férias"
        Me.chkPedidosFerias.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPedidosFerias.Visible = False
        '
        'chkJustifFaltas
        '
        Me.chkJustifFaltas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkJustifFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkJustifFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkJustifFaltas.Location = New System.Drawing.Point(37, 427)
        Me.chkJustifFaltas.Name = "chkJustifFaltas"
        Me.chkJustifFaltas.Size = New System.Drawing.Size(326, 24)
        Me.chkJustifFaltas.TabIndex = 1
        Me.chkJustifFaltas.Text = "Pode validar justificações de faltas"
        Me.chkJustifFaltas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkJustifFaltas.Visible = False
        '
        'chkAtualizacaoDados
        '
        Me.chkAtualizacaoDados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAtualizacaoDados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAtualizacaoDados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtualizacaoDados.Location = New System.Drawing.Point(37, 451)
        Me.chkAtualizacaoDados.Name = "chkAtualizacaoDados"
        Me.chkAtualizacaoDados.Size = New System.Drawing.Size(326, 24)
        Me.chkAtualizacaoDados.TabIndex = 1
        Me.chkAtualizacaoDados.Text = "Pode validar pedidos de atualização de dados"
        Me.chkAtualizacaoDados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAtualizacaoDados.Visible = False
        '
        'chkTransfProcessos
        '
        Me.chkTransfProcessos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTransfProcessos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkTransfProcessos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTransfProcessos.Location = New System.Drawing.Point(9, 475)
        Me.chkTransfProcessos.Name = "chkTransfProcessos"
        Me.chkTransfProcessos.Size = New System.Drawing.Size(354, 24)
        Me.chkTransfProcessos.TabIndex = 1
        Me.chkTransfProcessos.Text = "Pode validar pedidos de transferências de processos"
        Me.chkTransfProcessos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTransfProcessos.Visible = False
        '
        'chkIgnoraGestProc
        '
        Me.chkIgnoraGestProc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIgnoraGestProc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIgnoraGestProc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkIgnoraGestProc.Location = New System.Drawing.Point(9, 503)
        Me.chkIgnoraGestProc.Name = "chkIgnoraGestProc"
        Me.chkIgnoraGestProc.Size = New System.Drawing.Size(354, 24)
        Me.chkIgnoraGestProc.TabIndex = 1
        Me.chkIgnoraGestProc.Text = "Ignora gestão de processos (na listagem de funcionários)"
        Me.chkIgnoraGestProc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIgnoraGestProc.Visible = False
        '
        'chkAvaliacaoDesempenho
        '
        Me.chkAvaliacaoDesempenho.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAvaliacaoDesempenho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAvaliacaoDesempenho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAvaliacaoDesempenho.Location = New System.Drawing.Point(9, 529)
        Me.chkAvaliacaoDesempenho.Name = "chkAvaliacaoDesempenho"
        Me.chkAvaliacaoDesempenho.Size = New System.Drawing.Size(354, 24)
        Me.chkAvaliacaoDesempenho.TabIndex = 1
        Me.chkAvaliacaoDesempenho.Text = "Pode inserir/alterar/visualizar avaliação de desempenho"
        Me.chkAvaliacaoDesempenho.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAvaliacaoDesempenho.Visible = False
        '
        'btnPassword
        '
        Me.btnPassword.BackColor = System.Drawing.Color.White
        Me.btnPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnPassword.Location = New System.Drawing.Point(179, 239)
        Me.btnPassword.Name = "btnPassword"
        Me.btnPassword.Size = New System.Drawing.Size(184, 23)
        Me.btnPassword.TabIndex = 12
        Me.btnPassword.Text = "Alterar password"
        Me.btnPassword.Visible = False
        '
        'btnGerirMFA
        '
        Me.btnGerirMFA.BackColor = System.Drawing.Color.White
        Me.btnGerirMFA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGerirMFA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGerirMFA.Location = New System.Drawing.Point(179, 268)
        Me.btnGerirMFA.Name = "btnGerirMFA"
        Me.btnGerirMFA.Size = New System.Drawing.Size(184, 24)
        Me.btnGerirMFA.TabIndex = 13
        Me.btnGerirMFA.Text = "Gerir MFA"
        Me.btnGerirMFA.Visible = False
        '
        'JEditarPerfil
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Controls.Add(Me.btnPassword)
        Me.Controls.Add(Me.btnGerirMFA)
        Me.Controls.Add(Me.chkBotaoFListaPessoal)
        Me.Controls.Add(Me.chkAvaliacaoDesempenho)
        Me.Controls.Add(Me.chkIgnoraGestProc)
        Me.Controls.Add(Me.chkTransfProcessos)
        Me.Controls.Add(Me.chkAtualizacaoDados)
        Me.Controls.Add(Me.chkJustifFaltas)
        Me.Controls.Add(Me.chkPedidosFerias)
        Me.Controls.Add(Me.chkValidarPedidosFaltas)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.chkApagaFaltaVencimento)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.LsBPerfis)
        Me.Controls.Add(Me.Label5)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(372, 624)
        Me.Text = "EDITAR PERFIL"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LsBPerfis As Gizmox.WebGUI.Forms.CheckedListBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtLogin As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNome As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkApagaFaltaVencimento As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblEmail As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkValidarPedidosFaltas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPedidosFerias As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkJustifFaltas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAtualizacaoDados As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkTransfProcessos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkIgnoraGestProc As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAvaliacaoDesempenho As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBotaoFListaPessoal As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btnPassword As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnGerirMFA As Gizmox.WebGUI.Forms.Button
End Class
