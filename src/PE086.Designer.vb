<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PE086
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 esta substituir o método Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido pelo Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTA: o procedimento a seguir é necessário pelo Web Form Designer
    'Pode ser modificado utilizando o Web Form Designer.  
    'Não modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdReport = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.SuspendLayout()
        '
        'cmdReport
        '
        Me.cmdReport.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.cmdReport.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmdReport.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.cmdReport.CustomStyle = "F"
        Me.cmdReport.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdReport.ForeColor = System.Drawing.Color.White
        Me.cmdReport.Location = New System.Drawing.Point(0, 0)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(40, 26)
        Me.cmdReport.TabIndex = 0
        Me.cmdReport.Text = "PE086"
        Me.ToolTip1.SetToolTip(Me.cmdReport, "Mapa de Férias Não Docentes")
        '
        'PE086
        '
        Me.Controls.Add(Me.cmdReport)
        Me.Size = New System.Drawing.Size(40, 26)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdReport As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
