<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JVencBancoMultiMoeda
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
        Dim lblInicio As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Me.lbIban = New Gizmox.WebGUI.Forms.Label
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox
        Me.Label8 = New Gizmox.WebGUI.Forms.Label
        Me.txtReceber = New TextBoxComVirgula
        lblInicio = New Gizmox.WebGUI.Forms.Label
        Label17 = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(147, 9)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(49, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Nome"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label17.Location = New System.Drawing.Point(328, 73)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(88, 18)
        Label17.TabIndex = 0
        Label17.Text = "Total Receber"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbIban
        '
        Me.lbIban.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbIban.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbIban.Location = New System.Drawing.Point(13, 37)
        Me.lbIban.Name = "lbIban"
        Me.lbIban.Size = New System.Drawing.Size(119, 23)
        Me.lbIban.TabIndex = 0
        Me.lbIban.Text = "IBAN/SWIFT (€)"
        Me.lbIban.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(470, 101)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(379, 40)
        Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(114, 20)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(132, 40)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 25
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(238, 20)
        Me.txtIban.TabIndex = 0
        Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIban, "Código IBAN")
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.Enabled = False
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(190, 9)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(303, 20)
        Me.txtNome.TabIndex = 0
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.Enabled = False
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(72, 9)
        Me.txtProcesso.MaxLength = 7
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.ReadOnly = True
        Me.txtProcesso.Size = New System.Drawing.Size(68, 20)
        Me.txtProcesso.TabIndex = 0
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(13, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Processo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceber
        '
        Me.txtReceber.AllowDrag = False
        Me.txtReceber.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReceber.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReceber.Enabled = False
        Me.txtReceber.ForeColor = System.Drawing.Color.DimGray
        Me.txtReceber.Location = New System.Drawing.Point(419, 73)
        Me.txtReceber.MaxLength = 8
        Me.txtReceber.Name = "txtReceber"
        Me.txtReceber.ReadOnly = True
        Me.txtReceber.Size = New System.Drawing.Size(74, 20)
        Me.txtReceber.TabIndex = 0
        Me.txtReceber.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JVencBancoMultiMoeda
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.txtIban)
        Me.Controls.Add(Me.lbIban)
        Me.Controls.Add(Me.txtSwift)
        Me.Controls.Add(Me.txtReceber)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(lblInicio)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(503, 132)
        Me.Text = "FICHEIRO BANCO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtReceber As TextBoxComVirgula
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbIban As Gizmox.WebGUI.Forms.Label
End Class
