Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PE098
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        cmdReport = New Gizmox.WebGUI.Forms.Button
        ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(components)
        SuspendLayout()
        ' 
        ' cmdReport
        ' 
        cmdReport.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        cmdReport.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        cmdReport.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        cmdReport.CustomStyle = "F"
        cmdReport.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        cmdReport.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        cmdReport.ForeColor = Color.White
        cmdReport.Location = New Point(0, 0)
        cmdReport.Name = "cmdReport"
        cmdReport.Size = New Size(40, 26)
        cmdReport.TabIndex = 0
        cmdReport.Text = "PE098"
        ToolTip1.SetToolTip(cmdReport, "Imprimir Faltas Descontam Vencimento")
        Controls.Add(cmdReport)
        Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Size = New Size(40, 26)
        ResumeLayout(False)

    End Sub
    Friend WithEvents cmdReport As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
