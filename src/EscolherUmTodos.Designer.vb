<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EscolherUmTodos
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.rbtUm = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtTodos = New Gizmox.WebGUI.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'rbtUm
        '
        Me.rbtUm.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtUm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtUm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtUm.Location = New System.Drawing.Point(21, 14)
        Me.rbtUm.Name = "rbtUm"
        Me.rbtUm.Size = New System.Drawing.Size(159, 20)
        Me.rbtUm.TabIndex = 3
        Me.rbtUm.Text = "Registo Selecionado"
        '
        'rbtTodos
        '
        Me.rbtTodos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtTodos.Location = New System.Drawing.Point(21, 56)
        Me.rbtTodos.Name = "rbtTodos"
        Me.rbtTodos.Size = New System.Drawing.Size(159, 20)
        Me.rbtTodos.TabIndex = 3
        Me.rbtTodos.Text = "Todos os Registos"
        '
        'BackColor
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        '
        'EscolherUmTodos
        '
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.rbtTodos)
        Me.Controls.Add(Me.rbtUm)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(190, 95)
        Me.Text = "CONFIRMAÇÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents rbtUm As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtTodos As Gizmox.WebGUI.Forms.RadioButton
End Class
