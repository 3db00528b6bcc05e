<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaDocumentos
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox
        Me.FlowPanelDocumentos = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.FlowPanelDocumentos)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 400)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Documentos da Categoria X"
        '
        'FlowPanelDocumentos
        '
        Me.FlowPanelDocumentos.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.FlowPanelDocumentos.AutoScroll = true
        Me.FlowPanelDocumentos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.FlowPanelDocumentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowPanelDocumentos.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.TopDown
        Me.FlowPanelDocumentos.Location = New System.Drawing.Point(3, 16)
        Me.FlowPanelDocumentos.Name = "FlowPanelDocumentos"
        Me.FlowPanelDocumentos.Size = New System.Drawing.Size(394, 381)
        Me.FlowPanelDocumentos.TabIndex = 0
        Me.FlowPanelDocumentos.WrapContents = false
        '
        'ListaDocumentos
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Size = New System.Drawing.Size(400, 400)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents FlowPanelDocumentos As Gizmox.WebGUI.Forms.FlowLayoutPanel

End Class
