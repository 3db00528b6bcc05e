<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFicheiroDGT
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
    Dim label5 As Gizmox.WebGUI.Forms.Label
    Dim Label8 As Gizmox.WebGUI.Forms.Label
    Dim Label6 As Gizmox.WebGUI.Forms.Label
    Dim Label7 As Gizmox.WebGUI.Forms.Label
    Me.btSepa = New Gizmox.WebGUI.Forms.Button
    Me.BtGravar = New Gizmox.WebGUI.Forms.Button
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
    Me.txtCodigoDGT = New Gizmox.WebGUI.Forms.TextBox
    Me.txtNumero = New Gizmox.WebGUI.Forms.TextBox
    Me.txtBalcao = New Gizmox.WebGUI.Forms.TextBox
    Me.txtContaEmissora = New Gizmox.WebGUI.Forms.TextBox
    label5 = New Gizmox.WebGUI.Forms.Label
    Label8 = New Gizmox.WebGUI.Forms.Label
    Label6 = New Gizmox.WebGUI.Forms.Label
    Label7 = New Gizmox.WebGUI.Forms.Label
    Me.SuspendLayout()
    '
    'Label5
    '
    label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    label5.Location = New System.Drawing.Point(10, 7)
    label5.Name = "Label5"
    label5.Size = New System.Drawing.Size(76, 18)
    label5.TabIndex = 0
    label5.Text = "Código DGT"
    label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label8
    '
    Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label8.Location = New System.Drawing.Point(177, 7)
    Label8.Name = "Label8"
    Label8.Size = New System.Drawing.Size(93, 18)
    Label8.TabIndex = 0
    Label8.Text = "Número"
    Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label6
    '
    Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label6.Location = New System.Drawing.Point(10, 40)
    Label6.Name = "Label6"
    Label6.Size = New System.Drawing.Size(76, 18)
    Label6.TabIndex = 0
    Label6.Text = "Balcão"
    Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label7
    '
    Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Label7.Location = New System.Drawing.Point(177, 40)
    Label7.Name = "Label7"
    Label7.Size = New System.Drawing.Size(102, 18)
    Label7.TabIndex = 0
    Label7.Text = "Conta Emissora"
    Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'btSepa
    '
    Me.btSepa.BackColor = System.Drawing.Color.White
    Me.btSepa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btSepa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btSepa.Location = New System.Drawing.Point(13, 71)
    Me.btSepa.Name = "btSepa"
    Me.btSepa.Size = New System.Drawing.Size(46, 25)
    Me.btSepa.TabIndex = 0
    Me.btSepa.Text = "SEPA"
    Me.ToolTip1.SetToolTip(Me.btSepa, "Gerar Ficheiro Com Formato SEPA")
    '
    'BtGravar
    '
    Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.BtGravar.BackColor = System.Drawing.Color.White
    Me.BtGravar.CustomTemplate = "BtGravar_Style"
    Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.BtGravar.Location = New System.Drawing.Point(345, 71)
    Me.BtGravar.Name = "BtGravar"
    Me.BtGravar.Size = New System.Drawing.Size(23, 25)
    Me.BtGravar.TabIndex = 0
    Me.BtGravar.Text = "G"
    Me.ToolTip1.SetToolTip(Me.BtGravar, "Gerar Ficheiro")
    '
    'txtCodigoDGT
    '
    Me.txtCodigoDGT.AllowDrag = False
    Me.txtCodigoDGT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtCodigoDGT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtCodigoDGT.ForeColor = System.Drawing.Color.DimGray
    Me.txtCodigoDGT.Location = New System.Drawing.Point(89, 7)
    Me.txtCodigoDGT.MaxLength = 5
    Me.txtCodigoDGT.Name = "txtCodigoDGT"
    Me.txtCodigoDGT.Size = New System.Drawing.Size(74, 20)
    Me.txtCodigoDGT.TabIndex = 0
    Me.txtCodigoDGT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtNumero
    '
    Me.txtNumero.AllowDrag = False
    Me.txtNumero.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtNumero.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtNumero.ForeColor = System.Drawing.Color.DimGray
    Me.txtNumero.Location = New System.Drawing.Point(282, 8)
    Me.txtNumero.MaxLength = 7
    Me.txtNumero.Name = "txtNumero"
    Me.txtNumero.Size = New System.Drawing.Size(86, 20)
    Me.txtNumero.TabIndex = 0
    Me.txtNumero.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtBalcao
    '
    Me.txtBalcao.AllowDrag = False
    Me.txtBalcao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtBalcao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtBalcao.ForeColor = System.Drawing.Color.DimGray
    Me.txtBalcao.Location = New System.Drawing.Point(89, 40)
    Me.txtBalcao.MaxLength = 4
    Me.txtBalcao.Name = "txtBalcao"
    Me.txtBalcao.Size = New System.Drawing.Size(74, 20)
    Me.txtBalcao.TabIndex = 0
    Me.txtBalcao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'txtContaEmissora
    '
    Me.txtContaEmissora.AllowDrag = False
    Me.txtContaEmissora.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.txtContaEmissora.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtContaEmissora.ForeColor = System.Drawing.Color.DimGray
    Me.txtContaEmissora.Location = New System.Drawing.Point(282, 40)
    Me.txtContaEmissora.MaxLength = 11
    Me.txtContaEmissora.Name = "txtContaEmissora"
    Me.txtContaEmissora.Size = New System.Drawing.Size(86, 20)
    Me.txtContaEmissora.TabIndex = 0
    Me.txtContaEmissora.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
    '
    'JFicheiroDGT
    '
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
    Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.Controls.Add(Me.BtGravar)
    Me.Controls.Add(Me.btSepa)
    Me.Controls.Add(Me.txtContaEmissora)
    Me.Controls.Add(Label7)
    Me.Controls.Add(Me.txtBalcao)
    Me.Controls.Add(Label6)
    Me.Controls.Add(Me.txtNumero)
    Me.Controls.Add(Label8)
    Me.Controls.Add(label5)
    Me.Controls.Add(Me.txtCodigoDGT)
    Me.CustomTemplate = "PopUp"
    Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Size = New System.Drawing.Size(388, 104)
    Me.Text = "FICHEIRO DGT"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
  Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
  Friend WithEvents txtCodigoDGT As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents txtNumero As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents txtBalcao As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents txtContaEmissora As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents btSepa As Gizmox.WebGUI.Forms.Button
End Class
