<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuReact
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
        Me.TabP = New Gizmox.WebGUI.Forms.TabControl()
        Me.TabFuncionarios = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuFuncionariosReact1 = New Pessoal.MenuFuncionariosReact()
        Me.TabHoras = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuHorasReact1 = New Pessoal.MenuHorasReact()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.cmbEixo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TabPVencimentos = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuFSE031 = New Pessoal.MenuFSE03()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        DirectCast(Me.TabP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP.SuspendLayout()
        Me.TabFuncionarios.SuspendLayout()
        Me.TabHoras.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPVencimentos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(8, 7)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(35, 23)
        Label3.TabIndex = 0
        Label3.Text = "Eixo"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabP
        '
        Me.TabP.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TabP.Controls.Add(Me.TabFuncionarios)
        Me.TabP.Controls.Add(Me.TabHoras)
        Me.TabP.Controls.Add(Me.TabPVencimentos)
        Me.TabP.Location = New System.Drawing.Point(0, 37)
        Me.TabP.Name = "TabP"
        Me.TabP.SelectedIndex = 0
        Me.TabP.Size = New System.Drawing.Size(1000, 363)
        Me.TabP.TabIndex = 0
        Me.TabP.Visible = False
        '
        'TabFuncionarios
        '
        Me.TabFuncionarios.BackColor = System.Drawing.Color.White
        Me.TabFuncionarios.Controls.Add(Me.MenuFuncionariosReact1)
        Me.TabFuncionarios.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabFuncionarios.ForeColor = System.Drawing.Color.Black
        Me.TabFuncionarios.Location = New System.Drawing.Point(0, 0)
        Me.TabFuncionarios.Name = "TabFuncionarios"
        Me.TabFuncionarios.Size = New System.Drawing.Size(992, 337)
        Me.TabFuncionarios.TabIndex = 0
        Me.TabFuncionarios.Text = "Pessoal Afeto"
        '
        'MenuFuncionariosReact1
        '
        Me.MenuFuncionariosReact1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuFuncionariosReact1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuFuncionariosReact1.Location = New System.Drawing.Point(0, 0)
        Me.MenuFuncionariosReact1.Name = "MenuFuncionariosReact1"
        Me.MenuFuncionariosReact1.Size = New System.Drawing.Size(992, 337)
        Me.MenuFuncionariosReact1.TabIndex = 0
        '
        'TabHoras
        '
        Me.TabHoras.BackColor = System.Drawing.Color.White
        Me.TabHoras.Controls.Add(Me.MenuHorasReact1)
        Me.TabHoras.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabHoras.ForeColor = System.Drawing.Color.Black
        Me.TabHoras.Location = New System.Drawing.Point(0, 0)
        Me.TabHoras.Name = "TabHoras"
        Me.TabHoras.Size = New System.Drawing.Size(992, 337)
        Me.TabHoras.TabIndex = 1
        Me.TabHoras.Text = "Distribuição de Horas"
        '
        'MenuHorasReact1
        '
        Me.MenuHorasReact1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuHorasReact1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuHorasReact1.Location = New System.Drawing.Point(0, 0)
        Me.MenuHorasReact1.Name = "MenuHorasReact1"
        Me.MenuHorasReact1.Size = New System.Drawing.Size(992, 351)
        Me.MenuHorasReact1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.TabP)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 400)
        Me.Panel2.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Label3)
        Me.Panel1.Controls.Add(Me.cmbEixo)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 37)
        Me.Panel1.TabIndex = 1
        '
        'cmbEixo
        '
        Me.cmbEixo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbEixo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbEixo.Location = New System.Drawing.Point(51, 8)
        Me.cmbEixo.MaxDropDownItems = 12
        Me.cmbEixo.Name = "cmbEixo"
        Me.cmbEixo.Size = New System.Drawing.Size(326, 21)
        Me.cmbEixo.TabIndex = 1
        '
        'TabPVencimentos
        '
        Me.TabPVencimentos.BackColor = System.Drawing.Color.White
        Me.TabPVencimentos.Controls.Add(Me.MenuFSE031)
        Me.TabPVencimentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPVencimentos.ForeColor = System.Drawing.Color.Black
        Me.TabPVencimentos.Location = New System.Drawing.Point(0, 0)
        Me.TabPVencimentos.Name = "TabPVencimentos"
        Me.TabPVencimentos.Size = New System.Drawing.Size(992, 337)
        Me.TabPVencimentos.TabIndex = 2
        Me.TabPVencimentos.Text = "Vencimentos"
        '
        'MenuFSE031
        '
        Me.MenuFSE031.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuFSE031.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuFSE031.Location = New System.Drawing.Point(0, 0)
        Me.MenuFSE031.Name = "MenuFSE031"
        Me.MenuFSE031.Size = New System.Drawing.Size(992, 337)
        Me.MenuFSE031.TabIndex = 0
        '
        'MenuReact
        '
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(1000, 400)
        DirectCast(Me.TabP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP.ResumeLayout(False)
        Me.TabFuncionarios.ResumeLayout(False)
        Me.TabHoras.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPVencimentos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabP As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents TabHoras As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuHorasReact1 As Pessoal.MenuHorasReact
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabFuncionarios As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuFuncionariosReact1 As Pessoal.MenuFuncionariosReact
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbEixo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TabPVencimentos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuFSE031 As Pessoal.MenuFSE03

End Class
