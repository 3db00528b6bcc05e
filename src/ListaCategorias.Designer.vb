<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaCategorias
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
        Me.cmbCategorias = New Gizmox.WebGUI.Forms.ComboBox()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Me.SuspendLayout
        '
        'GroupBox1
        '
        GroupBox1.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        GroupBox1.Controls.Add(Me.cmbCategorias)
        GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        GroupBox1.Location = New System.Drawing.Point(0, 0)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(356, 62)
        GroupBox1.TabIndex = 0
        GroupBox1.Text = "Categorias"
        '
        'cmbCategorias
        '
        Me.cmbCategorias.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left)  _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbCategorias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.cmbCategorias.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategorias.Location = New System.Drawing.Point(6, 19)
        Me.cmbCategorias.Name = "cmbCategorias"
        Me.cmbCategorias.Size = New System.Drawing.Size(344, 21)
        Me.cmbCategorias.TabIndex = 0
        Me.cmbCategorias.Text = "ComboBox1"
        '
        'ListaCategorias
        '
        Me.Controls.Add(GroupBox1)
        Me.Location = New System.Drawing.Point(15, 15)
        Me.Size = New System.Drawing.Size(356, 62)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents cmbCategorias As Gizmox.WebGUI.Forms.ComboBox

End Class
