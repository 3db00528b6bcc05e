<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PE05
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
        Me.cmdReport = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdReport
        '
        Me.cmdReport.Anchor = CType(Gizmox.WebGUI.Forms.AnchorStyles.None, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdReport.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.cmdReport.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmdReport.CustomStyle = "F"
        Me.cmdReport.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.cmdReport.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdReport.ForeColor = System.Drawing.Color.OrangeRed
        Me.cmdReport.Location = New System.Drawing.Point(0, 0)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(40, 26)
        Me.cmdReport.TabIndex = 0
        Me.cmdReport.Text = "PE005"
        Me.ToolTip1.SetToolTip(Me.cmdReport, "Imprimir Ficha Biográfica")
        '
        'PE05
        '
        Me.Controls.Add(Me.cmdReport)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Size = New System.Drawing.Size(40, 26)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cmdReport As Gizmox.WebGUI.Forms.Button

End Class
