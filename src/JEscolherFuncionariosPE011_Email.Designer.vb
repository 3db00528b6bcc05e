<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEscolherFuncionariosPE011_Email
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
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.lblEscola = New Gizmox.WebGUI.Forms.Label
        Me.CmbResponsavel = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.txtDeclaracao = New Gizmox.WebGUI.Forms.TextBox
        Me.SuspendLayout()
        '
        'btImprimir
        '
        Me.btImprimir.BackColor = System.Drawing.Color.White
        Me.btImprimir.CustomTemplate = "BtOkVerde_Style"
        Me.btImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImprimir.Location = New System.Drawing.Point(444, 361)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(23, 24)
        Me.btImprimir.TabIndex = 0
        Me.btImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImprimir, "Validar")
        '
        'lblEscola
        '
        Me.lblEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEscola.Location = New System.Drawing.Point(12, 4)
        Me.lblEscola.Name = "lblEscola"
        Me.lblEscola.Size = New System.Drawing.Size(92, 23)
        Me.lblEscola.TabIndex = 0
        Me.lblEscola.Text = "Responsável"
        Me.lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbResponsavel
        '
        Me.CmbResponsavel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbResponsavel.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbResponsavel.DropDownWidth = 500
        Me.CmbResponsavel.ForeColor = System.Drawing.Color.DimGray
        Me.CmbResponsavel.Location = New System.Drawing.Point(104, 6)
        Me.CmbResponsavel.Name = "CmbResponsavel"
        Me.CmbResponsavel.Size = New System.Drawing.Size(363, 21)
        Me.CmbResponsavel.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(11, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Declaração"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDeclaracao
        '
        Me.txtDeclaracao.AllowDrag = False
        Me.txtDeclaracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDeclaracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDeclaracao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDeclaracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDeclaracao.Location = New System.Drawing.Point(15, 55)
        Me.txtDeclaracao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDeclaracao.MaxLength = 255
        Me.txtDeclaracao.Multiline = True
        Me.txtDeclaracao.Name = "txtDeclaracao"
        Me.txtDeclaracao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDeclaracao.Size = New System.Drawing.Size(452, 298)
        Me.txtDeclaracao.TabIndex = 1
        '
        'JEscolherFuncionariosPE011_Email
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtDeclaracao)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbResponsavel)
        Me.Controls.Add(Me.lblEscola)
        Me.Controls.Add(Me.btImprimir)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(482, 393)
        Me.Text = "DECLARAÇÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmbResponsavel As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDeclaracao As Gizmox.WebGUI.Forms.TextBox
End Class
