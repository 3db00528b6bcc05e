<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFicheiroADSE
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
        Me.GBFF242 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.rbtFF123 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFFTodas = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFF242 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFF111 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.GBFF242.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBFF242
        '
        Me.GBFF242.Controls.Add(Me.rbtFF123)
        Me.GBFF242.Controls.Add(Me.rbtFFTodas)
        Me.GBFF242.Controls.Add(Me.rbtFF242)
        Me.GBFF242.Controls.Add(Me.rbtFF111)
        Me.GBFF242.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF242.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GBFF242.Location = New System.Drawing.Point(15, 8)
        Me.GBFF242.Name = "GBFF242"
        Me.GBFF242.Size = New System.Drawing.Size(373, 147)
        Me.GBFF242.TabIndex = 4
        Me.GBFF242.TabStop = False
        Me.GBFF242.Text = " Fonte de Financiamento a Exportar "
        '
        'rbtFF123
        '
        Me.rbtFF123.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF123.Location = New System.Drawing.Point(14, 51)
        Me.rbtFF123.Name = "rbtFF123"
        Me.rbtFF123.Size = New System.Drawing.Size(203, 21)
        Me.rbtFF123.TabIndex = 0
        Me.rbtFF123.Text = "Só Fonte Financiamento 123_"
        '
        'rbtFFTodas
        '
        Me.rbtFFTodas.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFFTodas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFFTodas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFFTodas.Location = New System.Drawing.Point(14, 111)
        Me.rbtFFTodas.Name = "rbtFFTodas"
        Me.rbtFFTodas.Size = New System.Drawing.Size(240, 21)
        Me.rbtFFTodas.TabIndex = 0
        Me.rbtFFTodas.Text = "Fonte Financiamento 111, 123_ e 242"
        '
        'rbtFF242
        '
        Me.rbtFF242.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF242.Location = New System.Drawing.Point(14, 81)
        Me.rbtFF242.Name = "rbtFF242"
        Me.rbtFF242.Size = New System.Drawing.Size(203, 21)
        Me.rbtFF242.TabIndex = 0
        Me.rbtFF242.Text = "Só Fonte Financiamento 242"
        '
        'rbtFF111
        '
        Me.rbtFF111.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF111.Location = New System.Drawing.Point(14, 24)
        Me.rbtFF111.Name = "rbtFF111"
        Me.rbtFF111.Size = New System.Drawing.Size(203, 21)
        Me.rbtFF111.TabIndex = 0
        Me.rbtFF111.Text = "Só Fonte Financiamento 111"
        '
        'JFicheiroADSE
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.GBFF242)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(401, 163)
        Me.Text = "CRIAR FICHEIRO EXPORTAÇÃO PARA ADSE"
        Me.GBFF242.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents GBFF242 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents rbtFF242 As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtFF111 As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtFFTodas As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtFF123 As Gizmox.WebGUI.Forms.RadioButton
End Class
