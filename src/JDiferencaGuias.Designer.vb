<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDiferencaGuias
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel
        Me.TabValidacaoDadosFuncGeral1 = New Pessoal.TabValidacaoDadosFuncGeral
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabValidacaoDadosFuncGeral1)
        Me.Panel3.Location = New System.Drawing.Point(9, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(609, 380)
        Me.Panel3.TabIndex = 3
        '
        'TabValidacaoDadosFuncGeral1
        '
        Me.TabValidacaoDadosFuncGeral1.AnoCivil = 0
        Me.TabValidacaoDadosFuncGeral1.Anolectivo = 0
        Me.TabValidacaoDadosFuncGeral1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TabValidacaoDadosFuncGeral1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TabValidacaoDadosFuncGeral1.Location = New System.Drawing.Point(0, 0)
        Me.TabValidacaoDadosFuncGeral1.Name = "TabValidacaoDadosFuncGeral1"
        Me.TabValidacaoDadosFuncGeral1.Size = New System.Drawing.Size(609, 380)
        Me.TabValidacaoDadosFuncGeral1.TabIndex = 0
        '
        'JDiferencaGuias
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel3)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(631, 398)
        Me.Text = "VENCIMENTOS ALTERADOS APÓS DATA DAS GUIAS"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TabValidacaoDadosFuncGeral1 As Pessoal.TabValidacaoDadosFuncGeral
End Class
