<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditReqFundosResumo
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.lbllegenda = New Gizmox.WebGUI.Forms.Label()
        Me.txtValor = New Pessoal.TextBoxComVirgula()
        Me.SuspendLayout()
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(320, 10)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'lbllegenda
        '
        Me.lbllegenda.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbllegenda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllegenda.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbllegenda.Location = New System.Drawing.Point(9, 9)
        Me.lbllegenda.Name = "lbllegenda"
        Me.lbllegenda.Size = New System.Drawing.Size(185, 23)
        Me.lbllegenda.TabIndex = 0
        Me.lbllegenda.Text = "190"
        Me.lbllegenda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValor
        '
        Me.txtValor.AllowDrag = False
        Me.txtValor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor.Location = New System.Drawing.Point(210, 12)
        Me.txtValor.MaxLength = 10
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(94, 20)
        Me.txtValor.TabIndex = 0
        Me.txtValor.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JEditReqFundosResumo
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.lbllegenda)
        Me.Controls.Add(Me.txtValor)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(352, 46)
        Me.Text = "REQUISIÇÃO DE FUNDOS - RESUMO"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lbllegenda As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValor As Pessoal.TextBoxComVirgula
End Class
