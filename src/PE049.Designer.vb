<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PE049
    Inherits InovarMais.Core.Web.UserControlBase

    'DescartarUserControl substitui o método Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdReport = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'cmdReport
        '
        Me.cmdReport.Anchor = CType(0, Gizmox.WebGUI.Forms.AnchorStyles)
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
        Me.cmdReport.Text = "PE049"
        Me.ToolTip1.SetToolTip(Me.cmdReport, "Imprimir Listagem de Aniversários (Dados Pessoais)")
        '
        'PE049
        '
        Me.Controls.Add(Me.cmdReport)
        Me.Size = New System.Drawing.Size(40, 26)
        Me.Text = "SLE01"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdReport As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
