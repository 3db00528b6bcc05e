<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EscolherDadosP001
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.rbtPDF = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtWord = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtExcel = New Gizmox.WebGUI.Forms.RadioButton()
        Me.CmbEscola = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lblEscola = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'rbtPDF
        '
        Me.rbtPDF.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtPDF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtPDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtPDF.Location = New System.Drawing.Point(13, 55)
        Me.rbtPDF.Name = "rbtPDF"
        Me.rbtPDF.Size = New System.Drawing.Size(242, 20)
        Me.rbtPDF.TabIndex = 3
        Me.rbtPDF.Text = "Gerar Relatório em Formato PDF"
        '
        'rbtWord
        '
        Me.rbtWord.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtWord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtWord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtWord.Location = New System.Drawing.Point(13, 90)
        Me.rbtWord.Name = "rbtWord"
        Me.rbtWord.Size = New System.Drawing.Size(242, 20)
        Me.rbtWord.TabIndex = 3
        Me.rbtWord.Text = "Gerar Relatório em Formato Word"
        '
        'rbtExcel
        '
        Me.rbtExcel.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtExcel.Location = New System.Drawing.Point(13, 125)
        Me.rbtExcel.Name = "rbtExcel"
        Me.rbtExcel.Size = New System.Drawing.Size(242, 20)
        Me.rbtExcel.TabIndex = 3
        Me.rbtExcel.Text = "Gerar Relatório em Formato Excel"
        '
        'CmbEscola
        '
        Me.CmbEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbEscola.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbEscola.DropDownWidth = 500
        Me.CmbEscola.ForeColor = System.Drawing.Color.DimGray
        Me.CmbEscola.Location = New System.Drawing.Point(13, 28)
        Me.CmbEscola.Name = "CmbEscola"
        Me.CmbEscola.Size = New System.Drawing.Size(335, 21)
        Me.CmbEscola.TabIndex = 0
        '
        'lblEscola
        '
        Me.lblEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEscola.Location = New System.Drawing.Point(10, 5)
        Me.lblEscola.Name = "lblEscola"
        Me.lblEscola.Size = New System.Drawing.Size(132, 23)
        Me.lblEscola.TabIndex = 0
        Me.lblEscola.Text = "Escola"
        Me.lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EscolherDadosP001
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblEscola)
        Me.Controls.Add(Me.CmbEscola)
        Me.Controls.Add(Me.rbtExcel)
        Me.Controls.Add(Me.rbtWord)
        Me.Controls.Add(Me.rbtPDF)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(360, 157)
        Me.Text = "SELECIONAR DADOS PARA A IMPRESSÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents rbtPDF As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtWord As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtExcel As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents CmbEscola As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblEscola As Gizmox.WebGUI.Forms.Label
End Class
