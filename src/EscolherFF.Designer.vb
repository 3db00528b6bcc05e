<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EscolherFF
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.rbtTodas = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFF111 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFF123 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFF242 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'rbtTodas
        '
        Me.rbtTodas.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtTodas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtTodas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtTodas.Location = New System.Drawing.Point(24, 9)
        Me.rbtTodas.Name = "rbtTodas"
        Me.rbtTodas.Size = New System.Drawing.Size(242, 20)
        Me.rbtTodas.TabIndex = 3
        Me.rbtTodas.Text = "Todas as Fontes de Financiamento"
        '
        'rbtFF111
        '
        Me.rbtFF111.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF111.Location = New System.Drawing.Point(24, 39)
        Me.rbtFF111.Name = "rbtFF111"
        Me.rbtFF111.Size = New System.Drawing.Size(242, 20)
        Me.rbtFF111.TabIndex = 3
        Me.rbtFF111.Text = "Só Fonte de Financiamento 111"
        '
        'rbtFF123
        '
        Me.rbtFF123.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF123.Location = New System.Drawing.Point(24, 70)
        Me.rbtFF123.Name = "rbtFF123"
        Me.rbtFF123.Size = New System.Drawing.Size(242, 20)
        Me.rbtFF123.TabIndex = 3
        Me.rbtFF123.Text = "Só Fonte de Financiamento 123_"
        '
        'rbtFF242
        '
        Me.rbtFF242.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF242.Location = New System.Drawing.Point(24, 101)
        Me.rbtFF242.Name = "rbtFF242"
        Me.rbtFF242.Size = New System.Drawing.Size(242, 20)
        Me.rbtFF242.TabIndex = 3
        Me.rbtFF242.Text = "Só Fonte de Financiamento 242"
        '
        'EscolherFF
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Custom
        Me.Controls.Add(Me.rbtFF242)
        Me.Controls.Add(Me.rbtFF123)
        Me.Controls.Add(Me.rbtFF111)
        Me.Controls.Add(Me.rbtTodas)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(314, 139)
        Me.Text = "SELECIONAR DADOS PARA A IMPRESSÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents rbtTodas As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtFF111 As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtFF123 As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtFF242 As Gizmox.WebGUI.Forms.RadioButton
End Class
