<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JConfHorasExtra
    Inherits InovarMais.Core.Web.FormBase
    'Gizmox.WebGUI.Forms.Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox.WebGUI.Forms Form Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox.WebGUI.Forms Form Designer
    'It can be modified using the Gizmox.WebGUI.Forms Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.CtrConfHorasExtra1 = New Pessoal.CtrConfHorasExtra()
        Me.SuspendLayout()
        '
        'CtrConfHorasExtra1
        '
        Me.CtrConfHorasExtra1.AnoCivil = 0
        Me.CtrConfHorasExtra1.Anolectivo = 0
        Me.CtrConfHorasExtra1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CtrConfHorasExtra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.CtrConfHorasExtra1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.CtrConfHorasExtra1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.CtrConfHorasExtra1.Location = New System.Drawing.Point(0, 0)
        Me.CtrConfHorasExtra1.Name = "CtrConfHorasExtra1"
        Me.CtrConfHorasExtra1.Size = New System.Drawing.Size(896, 434)
        Me.CtrConfHorasExtra1.TabIndex = 0
        '
        'JConfHorasExtra
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Blue)
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.CtrConfHorasExtra1)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(896, 434)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Text = "CONFIGURAÇÃO"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CtrConfHorasExtra1 As CtrConfHorasExtra
End Class
