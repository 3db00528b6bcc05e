<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRubricasTaxas
    Inherits FormWithAnoLectivo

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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ckbTiraTaxa = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbReporTaxa = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(326, 87)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.ckbTiraTaxa)
        GroupBox1.Controls.Add(Me.ckbReporTaxa)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(13, 5)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(336, 78)
        GroupBox1.TabIndex = 8
        GroupBox1.TabStop = False
        '
        'ckbTiraTaxa
        '
        Me.ckbTiraTaxa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbTiraTaxa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbTiraTaxa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbTiraTaxa.Location = New System.Drawing.Point(6, 15)
        Me.ckbTiraTaxa.Name = "ckbTiraTaxa"
        Me.ckbTiraTaxa.Size = New System.Drawing.Size(313, 24)
        Me.ckbTiraTaxa.TabIndex = 1
        Me.ckbTiraTaxa.Text = "Retirar Taxa de Redução de todas a Rubricas"
        '
        'ckbReporTaxa
        '
        Me.ckbReporTaxa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbReporTaxa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbReporTaxa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbReporTaxa.Location = New System.Drawing.Point(6, 46)
        Me.ckbReporTaxa.Name = "ckbReporTaxa"
        Me.ckbReporTaxa.Size = New System.Drawing.Size(313, 24)
        Me.ckbReporTaxa.TabIndex = 1
        Me.ckbReporTaxa.Text = "Repor Taxas de Redução por defeito nas Rubricas"
        '
        'JRubricasTaxas
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(361, 118)
        Me.Text = "RUBRICAS / TAXA DE REDUÇÃO SALARIAL"
        GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbReporTaxa As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbTiraTaxa As Gizmox.WebGUI.Forms.CheckBox
End Class
