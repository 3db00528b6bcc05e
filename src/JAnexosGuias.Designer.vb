<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAnexosGuias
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtAnexo1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.btApagarAnexo1 = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarAnexo2 = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnexo2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.btApagarAnexo3 = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnexo3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog2 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(470, 109)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'Label1
        '
        Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(-1, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(65, 23)
        Label1.TabIndex = 0
        Label1.Text = "Anexo 1"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(-1, 40)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(65, 23)
        Label2.TabIndex = 0
        Label2.Text = "Anexo 2"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(-1, 72)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(65, 23)
        Label3.TabIndex = 0
        Label3.Text = "Anexo 3"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAnexo1
        '
        Me.txtAnexo1.AllowDrag = False
        Me.txtAnexo1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnexo1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo1.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo1.Location = New System.Drawing.Point(74, 12)
        Me.txtAnexo1.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexo1.MaxLength = 255
        Me.txtAnexo1.Name = "txtAnexo1"
        Me.txtAnexo1.ReadOnly = True
        Me.txtAnexo1.Size = New System.Drawing.Size(364, 20)
        Me.txtAnexo1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAnexo1, "Duplo Click para Inserir/Alterar Anexo")
        '
        'btApagarAnexo1
        '
        Me.btApagarAnexo1.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo1.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo1.Location = New System.Drawing.Point(444, 10)
        Me.btApagarAnexo1.Name = "btApagarAnexo1"
        Me.btApagarAnexo1.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo1.TabIndex = 0
        Me.btApagarAnexo1.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo1, "Apagar Anexo")
        '
        'btApagarAnexo2
        '
        Me.btApagarAnexo2.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo2.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo2.Location = New System.Drawing.Point(444, 41)
        Me.btApagarAnexo2.Name = "btApagarAnexo2"
        Me.btApagarAnexo2.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo2.TabIndex = 0
        Me.btApagarAnexo2.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo2, "Apagar Anexo")
        '
        'txtAnexo2
        '
        Me.txtAnexo2.AllowDrag = False
        Me.txtAnexo2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnexo2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo2.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo2.Location = New System.Drawing.Point(74, 43)
        Me.txtAnexo2.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexo2.MaxLength = 255
        Me.txtAnexo2.Name = "txtAnexo2"
        Me.txtAnexo2.ReadOnly = True
        Me.txtAnexo2.Size = New System.Drawing.Size(364, 20)
        Me.txtAnexo2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAnexo2, "Duplo Click para Inserir/Alterar Anexo")
        '
        'btApagarAnexo3
        '
        Me.btApagarAnexo3.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo3.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo3.Location = New System.Drawing.Point(444, 73)
        Me.btApagarAnexo3.Name = "btApagarAnexo3"
        Me.btApagarAnexo3.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo3.TabIndex = 0
        Me.btApagarAnexo3.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo3, "Apagar Anexo")
        '
        'txtAnexo3
        '
        Me.txtAnexo3.AllowDrag = False
        Me.txtAnexo3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnexo3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo3.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo3.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo3.Location = New System.Drawing.Point(74, 75)
        Me.txtAnexo3.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexo3.MaxLength = 255
        Me.txtAnexo3.Name = "txtAnexo3"
        Me.txtAnexo3.ReadOnly = True
        Me.txtAnexo3.Size = New System.Drawing.Size(364, 20)
        Me.txtAnexo3.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAnexo3, "Duplo Click para Inserir/Alterar Anexo")
        '
        'OpenFileDialog1
        '
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox1.Location = New System.Drawing.Point(112, 286)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(337, 21)
        Me.TextBox1.TabIndex = 1
        '
        'OpenFileDialog2
        '
        '
        'OpenFileDialog3
        '
        '
        'JAnexosGuias
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtAnexo3)
        Me.Controls.Add(Me.btApagarAnexo3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtAnexo2)
        Me.Controls.Add(Me.btApagarAnexo2)
        Me.Controls.Add(Me.btApagarAnexo1)
        Me.Controls.Add(Me.txtAnexo1)
        Me.Controls.Add(Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(502, 145)
        Me.Text = "ANEXOS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtAnexo1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btApagarAnexo1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btApagarAnexo2 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAnexo2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btApagarAnexo3 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAnexo3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog2 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog3 As Gizmox.WebGUI.Forms.OpenFileDialog
End Class
