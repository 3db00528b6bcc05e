<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IdentificaPessoal
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the content of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Me.ctrlFoto = New Gizmox.WebGUI.Forms.PictureBox()
        Me.lblNome = New Gizmox.WebGUI.Forms.Label()
        Me.LblUtilizadorLogin = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.LblUtilizador = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.CmbAnoEconomico = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbPerfis = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbAnoLetivo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.ctrlFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(112, 36)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(110, 26)
        Label1.TabIndex = 0
        Label1.Text = "Ano Letivo  "
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctrlFoto
        '
        Me.ctrlFoto.BackColor = System.Drawing.Color.Transparent
        Me.ctrlFoto.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Stretch
        Me.ctrlFoto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.ctrlFoto.Location = New System.Drawing.Point(0, 6)
        Me.ctrlFoto.Name = "ctrlFoto"
        Me.ctrlFoto.Size = New System.Drawing.Size(69, 80)
        Me.ctrlFoto.TabIndex = 0
        Me.ctrlFoto.TabStop = False
        '
        'lblNome
        '
        Me.lblNome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.Color.White
        Me.lblNome.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNome.Location = New System.Drawing.Point(76, 10)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(349, 47)
        Me.lblNome.TabIndex = 0
        Me.lblNome.Text = "Nome"
        '
        'LblUtilizadorLogin
        '
        Me.LblUtilizadorLogin.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LblUtilizadorLogin.ForeColor = System.Drawing.Color.White
        Me.LblUtilizadorLogin.Location = New System.Drawing.Point(74, 57)
        Me.LblUtilizadorLogin.Name = "LblUtilizadorLogin"
        Me.LblUtilizadorLogin.Size = New System.Drawing.Size(366, 25)
        Me.LblUtilizadorLogin.TabIndex = 1
        Me.LblUtilizadorLogin.Text = "Utilizador"
        Me.LblUtilizadorLogin.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LblUtilizador)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.CmbAnoEconomico)
        Me.Panel2.Controls.Add(Label1)
        Me.Panel2.Controls.Add(Me.CmbPerfis)
        Me.Panel2.Controls.Add(Me.CmbAnoLetivo)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(460, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(384, 93)
        Me.Panel2.TabIndex = 0
        '
        'LblUtilizador
        '
        Me.LblUtilizador.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUtilizador.ForeColor = System.Drawing.Color.White
        Me.LblUtilizador.Location = New System.Drawing.Point(109, 10)
        Me.LblUtilizador.Name = "LblUtilizador"
        Me.LblUtilizador.Size = New System.Drawing.Size(110, 24)
        Me.LblUtilizador.TabIndex = 0
        Me.LblUtilizador.Text = "Perfil a Usar  "
        Me.LblUtilizador.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(112, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Ano Económico  "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbAnoEconomico
        '
        Me.CmbAnoEconomico.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnoEconomico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAnoEconomico.FormattingEnabled = True
        Me.CmbAnoEconomico.Location = New System.Drawing.Point(222, 59)
        Me.CmbAnoEconomico.Name = "CmbAnoEconomico"
        Me.CmbAnoEconomico.Size = New System.Drawing.Size(123, 23)
        Me.CmbAnoEconomico.TabIndex = 0
        '
        'CmbPerfis
        '
        Me.CmbPerfis.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbPerfis.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.CmbPerfis.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbPerfis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPerfis.Location = New System.Drawing.Point(222, 12)
        Me.CmbPerfis.Name = "CmbPerfis"
        Me.CmbPerfis.Size = New System.Drawing.Size(123, 23)
        Me.CmbPerfis.TabIndex = 0
        '
        'CmbAnoLetivo
        '
        Me.CmbAnoLetivo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnoLetivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAnoLetivo.FormattingEnabled = True
        Me.CmbAnoLetivo.Location = New System.Drawing.Point(222, 36)
        Me.CmbAnoLetivo.Name = "CmbAnoLetivo"
        Me.CmbAnoLetivo.Size = New System.Drawing.Size(123, 23)
        Me.CmbAnoLetivo.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ctrlFoto)
        Me.Panel1.Controls.Add(Me.lblNome)
        Me.Panel1.Controls.Add(Me.LblUtilizadorLogin)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 93)
        Me.Panel1.TabIndex = 4
        '
        'IdentificaPessoal
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(844, 93)
        CType(Me.ctrlFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmbPerfis As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblNome As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ctrlFoto As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents LblUtilizador As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmbAnoLetivo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbAnoEconomico As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents LblUtilizadorLogin As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel

End Class
