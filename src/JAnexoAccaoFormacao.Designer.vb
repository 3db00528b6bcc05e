<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAnexoAccaoFormacao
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
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.btVerAnexo = New Gizmox.WebGUI.Forms.Button
        Me.txtNovoAnexo = New Gizmox.WebGUI.Forms.TextBox
        Me.btApagarAnexo = New Gizmox.WebGUI.Forms.Button
        Me.btVerNovoAnexo = New Gizmox.WebGUI.Forms.Button
        Me.txtAnexoAtual = New Gizmox.WebGUI.Forms.TextBox
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(3, 6)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(83, 23)
        Label1.TabIndex = 0
        Label1.Text = "Anexo atual"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 42)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(83, 23)
        Label2.TabIndex = 0
        Label2.Text = "Novo anexo"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(472, 42)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'btVerAnexo
        '
        Me.btVerAnexo.BackColor = System.Drawing.Color.White
        Me.btVerAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVerAnexo.Location = New System.Drawing.Point(472, 7)
        Me.btVerAnexo.Name = "btVerAnexo"
        Me.btVerAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btVerAnexo.TabIndex = 0
        Me.btVerAnexo.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btVerAnexo, "Ver anexo")
        '
        'txtNovoAnexo
        '
        Me.txtNovoAnexo.AllowDrag = False
        Me.txtNovoAnexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNovoAnexo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNovoAnexo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtNovoAnexo.ForeColor = System.Drawing.Color.DimGray
        Me.txtNovoAnexo.Location = New System.Drawing.Point(101, 45)
        Me.txtNovoAnexo.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtNovoAnexo.MaxLength = 255
        Me.txtNovoAnexo.Name = "txtNovoAnexo"
        Me.txtNovoAnexo.ReadOnly = True
        Me.txtNovoAnexo.Size = New System.Drawing.Size(319, 20)
        Me.txtNovoAnexo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtNovoAnexo, "Duplo Click para Inserir/Alterar Anexo")
        '
        'btApagarAnexo
        '
        Me.btApagarAnexo.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo.Location = New System.Drawing.Point(448, 44)
        Me.btApagarAnexo.Name = "btApagarAnexo"
        Me.btApagarAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo.TabIndex = 0
        Me.btApagarAnexo.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo, "Apagar Anexo")
        '
        'btVerNovoAnexo
        '
        Me.btVerNovoAnexo.BackColor = System.Drawing.Color.White
        Me.btVerNovoAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerNovoAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVerNovoAnexo.Location = New System.Drawing.Point(424, 44)
        Me.btVerNovoAnexo.Name = "btVerNovoAnexo"
        Me.btVerNovoAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btVerNovoAnexo.TabIndex = 0
        Me.btVerNovoAnexo.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btVerNovoAnexo, "Ver anexo")
        '
        'txtAnexoAtual
        '
        Me.txtAnexoAtual.AllowDrag = False
        Me.txtAnexoAtual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnexoAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexoAtual.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexoAtual.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexoAtual.Location = New System.Drawing.Point(102, 9)
        Me.txtAnexoAtual.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexoAtual.MaxLength = 255
        Me.txtAnexoAtual.Name = "txtAnexoAtual"
        Me.txtAnexoAtual.ReadOnly = True
        Me.txtAnexoAtual.Size = New System.Drawing.Size(364, 20)
        Me.txtAnexoAtual.TabIndex = 1
        '
        'JAnexoAccaoFormacao
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btVerNovoAnexo)
        Me.Controls.Add(Me.btApagarAnexo)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtNovoAnexo)
        Me.Controls.Add(Me.btVerAnexo)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtAnexoAtual)
        Me.Controls.Add(Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(502, 79)
        Me.Text = "ANEXO DA AÇÃO DE FORMAÇÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtAnexoAtual As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents btVerAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNovoAnexo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btApagarAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btVerNovoAnexo As Gizmox.WebGUI.Forms.Button
End Class
