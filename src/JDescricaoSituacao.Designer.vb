<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDescricaoSituacao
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
    Me.CmdFechar = New Gizmox.WebGUI.Forms.Button
    Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
    Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
    Me.Label4 = New Gizmox.WebGUI.Forms.Label
    Me.bntGuardar = New Gizmox.WebGUI.Forms.Button
    Me.txtSituacao = New Gizmox.WebGUI.Forms.TextBox
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'CmdFechar
    '
    Me.CmdFechar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.CmdFechar.BackColor = System.Drawing.Color.White
    Me.CmdFechar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.CmdFechar.Location = New System.Drawing.Point(538, 0)
    Me.CmdFechar.Name = "CmdFechar"
    Me.CmdFechar.Size = New System.Drawing.Size(23, 25)
    Me.CmdFechar.TabIndex = 0
    Me.CmdFechar.Text = "X"
    '
    'Panel2
    '
    Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
    Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
    Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
    Me.Panel2.Location = New System.Drawing.Point(0, 427)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(561, 26)
    Me.Panel2.TabIndex = 2
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
    Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
    Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
    Me.Panel1.Controls.Add(Me.CmdFechar)
    Me.Panel1.Controls.Add(Me.Label4)
    Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(561, 26)
    Me.Panel1.TabIndex = 1
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.White
    Me.Label4.Location = New System.Drawing.Point(10, 2)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(232, 21)
    Me.Label4.TabIndex = 0
    Me.Label4.Text = "INSERIR HABILITAÇÃO ACADÉMICA"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'bntGuardar
    '
    Me.bntGuardar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.bntGuardar.BackColor = System.Drawing.Color.White
    Me.bntGuardar.CustomTemplate = "BtOk_Style"
    Me.bntGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.bntGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.bntGuardar.Location = New System.Drawing.Point(284, 82)
    Me.bntGuardar.Name = "bntGuardar"
    Me.bntGuardar.Size = New System.Drawing.Size(23, 25)
    Me.bntGuardar.TabIndex = 0
    Me.bntGuardar.Text = "V"
    Me.ToolTip1.SetToolTip(Me.bntGuardar, "Validar Dados")
    '
    'txtSituacao
    '
    Me.txtSituacao.AllowDrag = False
    Me.txtSituacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
    Me.txtSituacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtSituacao.ForeColor = System.Drawing.Color.DimGray
    Me.txtSituacao.Location = New System.Drawing.Point(12, 9)
    Me.txtSituacao.MaxLength = 128
    Me.txtSituacao.Multiline = True
    Me.txtSituacao.Name = "txtSituacao"
    Me.txtSituacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.txtSituacao.Size = New System.Drawing.Size(292, 60)
    Me.txtSituacao.TabIndex = 1
    '
    'JDescricaoSituacao
    '
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
    Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.Controls.Add(Me.bntGuardar)
    Me.Controls.Add(Me.txtSituacao)
    Me.CustomTemplate = "PopUp"
    Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Size = New System.Drawing.Size(316, 112)
    Me.Text = "DESCRIÇÃO DA SITUAÇÃO"
    Me.Panel1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents CmdFechar As Gizmox.WebGUI.Forms.Button
  Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents bntGuardar As Gizmox.WebGUI.Forms.Button
  Friend WithEvents txtSituacao As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
