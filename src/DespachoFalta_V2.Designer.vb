<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DespachoFalta_V2
    Inherits UserControlWithAnoLectivo

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.rdbDeferido = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rdbIndeferido = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rdbRectificar = New Gizmox.WebGUI.Forms.RadioButton()
        Me.ckbEnviarRetificar = New Gizmox.WebGUI.Forms.CheckBox()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(14, 32)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(192, 23)
        Label2.TabIndex = 0
        Label2.Text = "Observações:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(402, 105)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(16, 59)
        Me.txtObservacoes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(408, 43)
        Me.txtObservacoes.TabIndex = 0
        '
        'rdbDeferido
        '
        Me.rdbDeferido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDeferido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbDeferido.Location = New System.Drawing.Point(16, 8)
        Me.rdbDeferido.Name = "rdbDeferido"
        Me.rdbDeferido.Size = New System.Drawing.Size(83, 24)
        Me.rdbDeferido.TabIndex = 0
        Me.rdbDeferido.Text = "Deferido"
        '
        'rdbIndeferido
        '
        Me.rdbIndeferido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbIndeferido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbIndeferido.Location = New System.Drawing.Point(119, 8)
        Me.rdbIndeferido.Name = "rdbIndeferido"
        Me.rdbIndeferido.Size = New System.Drawing.Size(93, 24)
        Me.rdbIndeferido.TabIndex = 0
        Me.rdbIndeferido.Text = "Indeferido"
        '
        'rdbRectificar
        '
        Me.rdbRectificar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbRectificar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbRectificar.Location = New System.Drawing.Point(232, 8)
        Me.rdbRectificar.Name = "rdbRectificar"
        Me.rdbRectificar.Size = New System.Drawing.Size(100, 24)
        Me.rdbRectificar.TabIndex = 0
        Me.rdbRectificar.Text = "Rectificar"
        '
        'ckbEnviarRetificar
        '
        Me.ckbEnviarRetificar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEnviarRetificar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbEnviarRetificar.Location = New System.Drawing.Point(17, 105)
        Me.ckbEnviarRetificar.Name = "ckbEnviarRetificar"
        Me.ckbEnviarRetificar.Size = New System.Drawing.Size(179, 24)
        Me.ckbEnviarRetificar.TabIndex = 0
        Me.ckbEnviarRetificar.Text = "Enviar para retificar"
        Me.ckbEnviarRetificar.Visible = False
        '
        'DespachoFalta_V2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Controls.Add(Me.ckbEnviarRetificar)
        Me.Controls.Add(Me.rdbRectificar)
        Me.Controls.Add(Me.rdbIndeferido)
        Me.Controls.Add(Me.rdbDeferido)
        Me.Controls.Add(Me.txtObservacoes)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Label2)
        Me.Size = New System.Drawing.Size(440, 134)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents rdbDeferido As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rdbIndeferido As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rdbRectificar As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents ckbEnviarRetificar As Gizmox.WebGUI.Forms.CheckBox
End Class
