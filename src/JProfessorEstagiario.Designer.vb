<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JProfessorEstagiario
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
        Me.bntGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.CmbEstagioSemestre = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtEstagioNIFOrientdor = New Gizmox.WebGUI.Forms.TextBox()
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(9, 9)
        Label3.Name = "lblEstagioSemestre"
        Label3.Size = New System.Drawing.Size(117, 23)
        Label3.TabIndex = 0
        Label3.Text = "Semestre"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(9, 47)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(117, 23)
        Label8.TabIndex = 0
        Label8.Text = "NIF do orientador"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bntGuardar
        '
        Me.bntGuardar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.bntGuardar.BackColor = System.Drawing.Color.White
        Me.bntGuardar.CustomTemplate = "BtOk_Style"
        Me.bntGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.bntGuardar.Location = New System.Drawing.Point(208, 78)
        Me.bntGuardar.Name = "bntGuardar"
        Me.bntGuardar.Size = New System.Drawing.Size(23, 25)
        Me.bntGuardar.TabIndex = 0
        Me.bntGuardar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.bntGuardar, "Validar Dados")
        '
        'CmbEstagioSemestre
        '
        Me.CmbEstagioSemestre.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbEstagioSemestre.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstagioSemestre.DropDownWidth = 48
        Me.CmbEstagioSemestre.ForeColor = System.Drawing.Color.DimGray
        Me.CmbEstagioSemestre.Location = New System.Drawing.Point(184, 9)
        Me.CmbEstagioSemestre.Name = "CmbEstagioSemestre"
        Me.CmbEstagioSemestre.Size = New System.Drawing.Size(45, 25)
        Me.CmbEstagioSemestre.TabIndex = 0
        '
        'txtEstagioNIFOrientdor
        '
        Me.txtEstagioNIFOrientdor.AllowDrag = False
        Me.txtEstagioNIFOrientdor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEstagioNIFOrientdor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEstagioNIFOrientdor.ForeColor = System.Drawing.Color.DimGray
        Me.txtEstagioNIFOrientdor.Location = New System.Drawing.Point(135, 50)
        Me.txtEstagioNIFOrientdor.MaxLength = 9
        Me.txtEstagioNIFOrientdor.Name = "txtEstagioNIFOrientdor"
        Me.txtEstagioNIFOrientdor.Size = New System.Drawing.Size(94, 20)
        Me.txtEstagioNIFOrientdor.TabIndex = 1
        Me.txtEstagioNIFOrientdor.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JProfessorEstagiario
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.txtEstagioNIFOrientdor)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.CmbEstagioSemestre)
        Me.Controls.Add(Me.bntGuardar)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(240, 113)
        Me.Text = "PROFESSOR ESTAGIÁRIO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents bntGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmbEstagioSemestre As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtEstagioNIFOrientdor As Gizmox.WebGUI.Forms.TextBox
End Class
