<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarBonifDeficiencia
    Inherits FormWithAnoLectivo

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtMontante = New TextBoxComVirgula()
        Me.txtGrupoEtario = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim GroupBox1 As New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label9 As New Gizmox.WebGUI.Forms.Label()
        Dim Label8 As New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(457, 22)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'txtMontante
        '
        Me.txtMontante.AllowDrag = False
        Me.txtMontante.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMontante.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtMontante.ForeColor = System.Drawing.Color.DimGray
        Me.txtMontante.Location = New System.Drawing.Point(378, 25)
        Me.txtMontante.MaxLength = 8
        Me.txtMontante.Name = "txtMontante"
        Me.txtMontante.Size = New System.Drawing.Size(72, 20)
        Me.txtMontante.TabIndex = 0
        Me.txtMontante.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtGrupoEtario
        '
        Me.txtGrupoEtario.AllowDrag = False
        Me.txtGrupoEtario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtGrupoEtario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtGrupoEtario.Enabled = False
        Me.txtGrupoEtario.ForeColor = System.Drawing.Color.DimGray
        Me.txtGrupoEtario.Location = New System.Drawing.Point(93, 25)
        Me.txtGrupoEtario.MaxLength = 8
        Me.txtGrupoEtario.Name = "txtGrupoEtario"
        Me.txtGrupoEtario.Size = New System.Drawing.Size(201, 20)
        Me.txtGrupoEtario.TabIndex = 0
        Me.txtGrupoEtario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ToolTip1
        '
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.CmdGravar)
        GroupBox1.Controls.Add(Label9)
        GroupBox1.Controls.Add(Me.txtMontante)
        GroupBox1.Controls.Add(Me.txtGrupoEtario)
        GroupBox1.Controls.Add(Label8)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(12, 6)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(487, 67)
        GroupBox1.TabIndex = 8
        GroupBox1.TabStop = False
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(303, 23)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(69, 23)
        Label9.TabIndex = 0
        Label9.Text = "Montante"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(7, 23)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(87, 23)
        Label8.TabIndex = 0
        Label8.Text = "Grupo Etário"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JEditarBonifDeficiencia
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Controls.Add(GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(518, 88)
        Me.Text = "BONIFICAÇÃO POR DEFICIÊNCIA"
        GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtMontante As TextBoxComVirgula
    Friend WithEvents txtGrupoEtario As Gizmox.WebGUI.Forms.TextBox
End Class
