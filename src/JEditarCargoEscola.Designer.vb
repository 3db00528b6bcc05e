<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JEditarCargoEscola
    Inherits FormWithAnoLectivo

    'Form overrides dispose to clean up the component list.
    <Diagnostics.DebuggerNonUserCode()>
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
    <Global.System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Me.CmbCargo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtDescricao = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(3, 40)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(111, 23)
        Label7.TabIndex = 0
        Label7.Text = "Código a exportar"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(5, 10)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(80, 23)
        Label5.TabIndex = 0
        Label5.Text = "Descrição"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbCargo
        '
        Me.CmbCargo.BackColor = System.Drawing.Color.White
        Me.CmbCargo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.CmbCargo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbCargo.DropDownWidth = 520
        Me.CmbCargo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbCargo.Location = New System.Drawing.Point(119, 42)
        Me.CmbCargo.MaxDropDownItems = 20
        Me.CmbCargo.Name = "CmbCargo"
        Me.CmbCargo.Size = New System.Drawing.Size(429, 21)
        Me.CmbCargo.TabIndex = 0
        '
        'txtDescricao
        '
        Me.txtDescricao.AllowDrag = False
        Me.txtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.DarkGray, System.Drawing.Color))
        Me.txtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricao.Location = New System.Drawing.Point(119, 12)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(429, 22)
        Me.txtDescricao.TabIndex = 0
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(523, 75)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'JEditarCargoEscola
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)), System.Drawing.Color))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.CmbCargo)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Label5)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(558, 109)
        Me.Text = "CRIAR / EDITAR CARGO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmbCargo As Gizmox.WebGUI.Forms.ComboBox
End Class
