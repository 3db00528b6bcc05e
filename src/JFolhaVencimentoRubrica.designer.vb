<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFolhaVencimentoRubrica
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Me.lblNomeFolha = New Gizmox.WebGUI.Forms.Label()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.lbl190 = New Gizmox.WebGUI.Forms.Label()
        Me.txtActiv190 = New Pessoal.TextBoxComVirgula()
        Me.txtValorFolha = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbRubrica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GBAtividades = New Gizmox.WebGUI.Forms.GroupBox()
        Me.lbl957 = New Gizmox.WebGUI.Forms.Label()
        Me.txtActiv957 = New Pessoal.TextBoxComVirgula()
        Me.lbl519 = New Gizmox.WebGUI.Forms.Label()
        Me.txtActiv519 = New Pessoal.TextBoxComVirgula()
        Me.txtActiv199 = New Pessoal.TextBoxComVirgula()
        Me.lbl199 = New Gizmox.WebGUI.Forms.Label()
        Me.txtActiv198 = New Pessoal.TextBoxComVirgula()
        Me.lbl198 = New Gizmox.WebGUI.Forms.Label()
        Me.txtActiv197 = New Pessoal.TextBoxComVirgula()
        Me.lbl197 = New Gizmox.WebGUI.Forms.Label()
        Me.txtActiv192 = New Pessoal.TextBoxComVirgula()
        Me.lbl192 = New Gizmox.WebGUI.Forms.Label()
        Me.txtActiv191 = New Pessoal.TextBoxComVirgula()
        Me.lbl191 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.GBAtividades.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(631, 19)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(45, 18)
        Label6.TabIndex = 0
        Label6.Text = "Total"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomeFolha
        '
        Me.lblNomeFolha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFolha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNomeFolha.Location = New System.Drawing.Point(15, 6)
        Me.lblNomeFolha.Name = "lblNomeFolha"
        Me.lblNomeFolha.Size = New System.Drawing.Size(706, 18)
        Me.lblNomeFolha.TabIndex = 0
        Me.lblNomeFolha.Text = "F"
        Me.lblNomeFolha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(698, 166)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'lbl190
        '
        Me.lbl190.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl190.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl190.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl190.Location = New System.Drawing.Point(105, 19)
        Me.lbl190.Name = "lbl190"
        Me.lbl190.Size = New System.Drawing.Size(33, 23)
        Me.lbl190.TabIndex = 0
        Me.lbl190.Text = "190"
        Me.lbl190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActiv190
        '
        Me.txtActiv190.AllowDrag = False
        Me.txtActiv190.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv190.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv190.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv190.Location = New System.Drawing.Point(84, 45)
        Me.txtActiv190.MaxLength = 10
        Me.txtActiv190.Name = "txtActiv190"
        Me.txtActiv190.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv190.TabIndex = 0
        Me.txtActiv190.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorFolha
        '
        Me.txtValorFolha.AllowDrag = False
        Me.txtValorFolha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFolha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtValorFolha.Enabled = False
        Me.txtValorFolha.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFolha.Location = New System.Drawing.Point(611, 45)
        Me.txtValorFolha.Name = "txtValorFolha"
        Me.txtValorFolha.Size = New System.Drawing.Size(82, 20)
        Me.txtValorFolha.TabIndex = 0
        Me.txtValorFolha.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(15, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Rubrica"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRubrica
        '
        Me.cmbRubrica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbRubrica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbRubrica.Location = New System.Drawing.Point(75, 44)
        Me.cmbRubrica.MaxDropDownItems = 20
        Me.cmbRubrica.Name = "cmbRubrica"
        Me.cmbRubrica.Size = New System.Drawing.Size(572, 25)
        Me.cmbRubrica.TabIndex = 1
        '
        'GBAtividades
        '
        Me.GBAtividades.Controls.Add(Me.lbl957)
        Me.GBAtividades.Controls.Add(Me.txtActiv957)
        Me.GBAtividades.Controls.Add(Me.lbl519)
        Me.GBAtividades.Controls.Add(Me.txtActiv519)
        Me.GBAtividades.Controls.Add(Me.txtActiv199)
        Me.GBAtividades.Controls.Add(Me.lbl199)
        Me.GBAtividades.Controls.Add(Me.txtActiv198)
        Me.GBAtividades.Controls.Add(Me.lbl198)
        Me.GBAtividades.Controls.Add(Me.txtActiv197)
        Me.GBAtividades.Controls.Add(Me.lbl197)
        Me.GBAtividades.Controls.Add(Me.txtActiv192)
        Me.GBAtividades.Controls.Add(Me.lbl192)
        Me.GBAtividades.Controls.Add(Me.txtActiv191)
        Me.GBAtividades.Controls.Add(Me.lbl191)
        Me.GBAtividades.Controls.Add(Me.lbl190)
        Me.GBAtividades.Controls.Add(Me.txtActiv190)
        Me.GBAtividades.Controls.Add(Label6)
        Me.GBAtividades.Controls.Add(Me.txtValorFolha)
        Me.GBAtividades.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBAtividades.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBAtividades.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GBAtividades.Location = New System.Drawing.Point(13, 85)
        Me.GBAtividades.Name = "GBAtividades"
        Me.GBAtividades.Size = New System.Drawing.Size(708, 76)
        Me.GBAtividades.TabIndex = 4
        Me.GBAtividades.TabStop = False
        Me.GBAtividades.Text = " Actividades"
        '
        'lbl957
        '
        Me.lbl957.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl957.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl957.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl957.Location = New System.Drawing.Point(474, 19)
        Me.lbl957.Name = "lbl957"
        Me.lbl957.Size = New System.Drawing.Size(33, 23)
        Me.lbl957.TabIndex = 0
        Me.lbl957.Text = "957"
        Me.lbl957.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActiv957
        '
        Me.txtActiv957.AllowDrag = False
        Me.txtActiv957.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv957.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv957.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv957.Location = New System.Drawing.Point(453, 45)
        Me.txtActiv957.MaxLength = 10
        Me.txtActiv957.Name = "txtActiv957"
        Me.txtActiv957.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv957.TabIndex = 0
        Me.txtActiv957.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbl519
        '
        Me.lbl519.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl519.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl519.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl519.Location = New System.Drawing.Point(548, 19)
        Me.lbl519.Name = "lbl519"
        Me.lbl519.Size = New System.Drawing.Size(33, 23)
        Me.lbl519.TabIndex = 0
        Me.lbl519.Text = "519"
        Me.lbl519.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActiv519
        '
        Me.txtActiv519.AllowDrag = False
        Me.txtActiv519.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv519.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv519.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv519.Location = New System.Drawing.Point(527, 45)
        Me.txtActiv519.MaxLength = 10
        Me.txtActiv519.Name = "txtActiv519"
        Me.txtActiv519.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv519.TabIndex = 0
        Me.txtActiv519.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtActiv199
        '
        Me.txtActiv199.AllowDrag = False
        Me.txtActiv199.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv199.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv199.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv199.Location = New System.Drawing.Point(379, 45)
        Me.txtActiv199.MaxLength = 10
        Me.txtActiv199.Name = "txtActiv199"
        Me.txtActiv199.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv199.TabIndex = 0
        Me.txtActiv199.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbl199
        '
        Me.lbl199.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl199.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl199.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl199.Location = New System.Drawing.Point(400, 19)
        Me.lbl199.Name = "lbl199"
        Me.lbl199.Size = New System.Drawing.Size(33, 23)
        Me.lbl199.TabIndex = 0
        Me.lbl199.Text = "199"
        Me.lbl199.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActiv198
        '
        Me.txtActiv198.AllowDrag = False
        Me.txtActiv198.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv198.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv198.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv198.Location = New System.Drawing.Point(305, 45)
        Me.txtActiv198.MaxLength = 10
        Me.txtActiv198.Name = "txtActiv198"
        Me.txtActiv198.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv198.TabIndex = 0
        Me.txtActiv198.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbl198
        '
        Me.lbl198.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl198.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl198.Location = New System.Drawing.Point(326, 19)
        Me.lbl198.Name = "lbl198"
        Me.lbl198.Size = New System.Drawing.Size(33, 23)
        Me.lbl198.TabIndex = 0
        Me.lbl198.Text = "198"
        Me.lbl198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActiv197
        '
        Me.txtActiv197.AllowDrag = False
        Me.txtActiv197.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv197.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv197.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv197.Location = New System.Drawing.Point(231, 45)
        Me.txtActiv197.MaxLength = 10
        Me.txtActiv197.Name = "txtActiv197"
        Me.txtActiv197.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv197.TabIndex = 0
        Me.txtActiv197.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbl197
        '
        Me.lbl197.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl197.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl197.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl197.Location = New System.Drawing.Point(252, 19)
        Me.lbl197.Name = "lbl197"
        Me.lbl197.Size = New System.Drawing.Size(33, 23)
        Me.lbl197.TabIndex = 0
        Me.lbl197.Text = "197"
        Me.lbl197.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActiv192
        '
        Me.txtActiv192.AllowDrag = False
        Me.txtActiv192.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv192.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv192.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv192.Location = New System.Drawing.Point(158, 45)
        Me.txtActiv192.MaxLength = 10
        Me.txtActiv192.Name = "txtActiv192"
        Me.txtActiv192.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv192.TabIndex = 0
        Me.txtActiv192.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbl192
        '
        Me.lbl192.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl192.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl192.Location = New System.Drawing.Point(179, 19)
        Me.lbl192.Name = "lbl192"
        Me.lbl192.Size = New System.Drawing.Size(33, 23)
        Me.lbl192.TabIndex = 0
        Me.lbl192.Text = "192"
        Me.lbl192.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActiv191
        '
        Me.txtActiv191.AllowDrag = False
        Me.txtActiv191.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtActiv191.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtActiv191.ForeColor = System.Drawing.Color.DimGray
        Me.txtActiv191.Location = New System.Drawing.Point(11, 45)
        Me.txtActiv191.MaxLength = 10
        Me.txtActiv191.Name = "txtActiv191"
        Me.txtActiv191.Size = New System.Drawing.Size(68, 20)
        Me.txtActiv191.TabIndex = 0
        Me.txtActiv191.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbl191
        '
        Me.lbl191.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl191.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl191.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl191.Location = New System.Drawing.Point(32, 19)
        Me.lbl191.Name = "lbl191"
        Me.lbl191.Size = New System.Drawing.Size(33, 23)
        Me.lbl191.TabIndex = 0
        Me.lbl191.Text = "191"
        Me.lbl191.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JFolhaVencimentoRubrica
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.GBAtividades)
        Me.Controls.Add(Me.cmbRubrica)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblNomeFolha)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(737, 196)
        Me.Text = "FOLHA DE VENCIMENTOS - RUBRICA"
        Me.GBAtividades.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lbl190 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtActiv190 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorFolha As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNomeFolha As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbRubrica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents GBAtividades As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtActiv197 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbl197 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtActiv192 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbl192 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtActiv191 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbl191 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtActiv199 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbl199 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtActiv198 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbl198 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbl957 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtActiv957 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbl519 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtActiv519 As Pessoal.TextBoxComVirgula
End Class
