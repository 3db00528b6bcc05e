<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JPedirProcesso
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the GizmoxWebGUI Form Designer
    'It can be modified using the GizmoxWebGUI Form Designer.  
    '> DO NOT modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btOk = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.txtCodigoMISI = New Gizmox.WebGUI.Forms.TextBox
        Me.txtEscolaMISI = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox
        Me.pnlFuncionarios = New Gizmox.WebGUI.Forms.Panel
        Me.Label3 = New Gizmox.WebGUI.Forms.Label
        Me.txtTexto = New Gizmox.WebGUI.Forms.TextBox
        Me.Label2 = New Gizmox.WebGUI.Forms.Label
        Me.pnlFuncionarios.SuspendLayout()
        Me.SuspendLayout()
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.CustomTemplate = "BtOkVerde_Style"
        Me.btOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btOk.Location = New System.Drawing.Point(518, 251)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(23, 25)
        Me.btOk.TabIndex = 0
        Me.btOk.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.btOk, "Exportar Registos")
        '
        'txtCodigoMISI
        '
        Me.txtCodigoMISI.AllowDrag = False
        Me.txtCodigoMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCodigoMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoMISI.Location = New System.Drawing.Point(9, 29)
        Me.txtCodigoMISI.MaxLength = 7
        Me.txtCodigoMISI.Name = "txtCodigoMISI"
        Me.txtCodigoMISI.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigoMISI.TabIndex = 1
        Me.txtCodigoMISI.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoMISI, "Click em ""Enter"", depois de escrever, para pesquisar")
        '
        'txtEscolaMISI
        '
        Me.txtEscolaMISI.AllowDrag = False
        Me.txtEscolaMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEscolaMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscolaMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txtEscolaMISI.Location = New System.Drawing.Point(92, 29)
        Me.txtEscolaMISI.MaxLength = 128
        Me.txtEscolaMISI.Name = "txtEscolaMISI"
        Me.txtEscolaMISI.Size = New System.Drawing.Size(458, 20)
        Me.txtEscolaMISI.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtEscolaMISI, "Click em ""Enter"", depois de escrever, para pesquisar")
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(248, 13)
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(105, 20)
        Me.txtNIF.TabIndex = 1
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'pnlFuncionarios
        '
        Me.pnlFuncionarios.Controls.Add(Me.Label3)
        Me.pnlFuncionarios.Controls.Add(Me.txtNIF)
        Me.pnlFuncionarios.Controls.Add(Me.txtTexto)
        Me.pnlFuncionarios.Controls.Add(Me.btOk)
        Me.pnlFuncionarios.Location = New System.Drawing.Point(9, 63)
        Me.pnlFuncionarios.Name = "pnlFuncionarios"
        Me.pnlFuncionarios.Size = New System.Drawing.Size(547, 286)
        Me.pnlFuncionarios.TabIndex = 2
        Me.pnlFuncionarios.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(238, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "NIF do docente (na escola de origem)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTexto
        '
        Me.txtTexto.AllowDrag = False
        Me.txtTexto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTexto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTexto.ForeColor = System.Drawing.Color.DimGray
        Me.txtTexto.Location = New System.Drawing.Point(8, 51)
        Me.txtTexto.MaxLength = 500
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtTexto.Size = New System.Drawing.Size(533, 185)
        Me.txtTexto.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Escola de destino (código MISI ou nome da escola/agrupamento) :"
        '
        'JPedirProcesso
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtEscolaMISI)
        Me.Controls.Add(Me.txtCodigoMISI)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlFuncionarios)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(562, 351)
        Me.Text = "PEDIDO DE PROCESSO"
        Me.pnlFuncionarios.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btOk As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlFuncionarios As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtCodigoMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscolaMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTexto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
End Class
