<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFicheiroSS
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
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkFicheiroPorTaxas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtNomeSS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoSS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroSS = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Dim lblInicio As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblTermo As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(9, 34)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(72, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Descr. S.S."
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTermo
        '
        lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTermo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTermo.Location = New System.Drawing.Point(9, 62)
        lblTermo.Name = "lblTermo"
        lblTermo.Size = New System.Drawing.Size(72, 18)
        lblTermo.TabIndex = 0
        lblTermo.Text = "NIF Escola"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(365, 95)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "F"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Criar Ficheiro de Exportação")
        '
        'chkFicheiroPorTaxas
        '
        Me.chkFicheiroPorTaxas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFicheiroPorTaxas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFicheiroPorTaxas.Location = New System.Drawing.Point(12, 96)
        Me.chkFicheiroPorTaxas.Name = "chkFicheiroPorTaxas"
        Me.chkFicheiroPorTaxas.Size = New System.Drawing.Size(254, 24)
        Me.chkFicheiroPorTaxas.TabIndex = 5
        Me.chkFicheiroPorTaxas.Text = "Criar Ficheiros por Taxas"
        Me.ToolTip1.SetToolTip(Me.chkFicheiroPorTaxas, "Criar Ficheiros de Exportação independentes por taxas de Desconto")
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(9, 5)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(78, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Código S.S."
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNomeSS
        '
        Me.txtNomeSS.AllowDrag = False
        Me.txtNomeSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNomeSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeSS.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeSS.Location = New System.Drawing.Point(90, 35)
        Me.txtNomeSS.MaxLength = 66
        Me.txtNomeSS.Name = "txtNomeSS"
        Me.txtNomeSS.Size = New System.Drawing.Size(298, 20)
        Me.txtNomeSS.TabIndex = 0
        '
        'txtCodigoSS
        '
        Me.txtCodigoSS.AllowDrag = False
        Me.txtCodigoSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCodigoSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoSS.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoSS.Location = New System.Drawing.Point(90, 8)
        Me.txtCodigoSS.MaxLength = 4
        Me.txtCodigoSS.Name = "txtCodigoSS"
        Me.txtCodigoSS.Size = New System.Drawing.Size(94, 20)
        Me.txtCodigoSS.TabIndex = 0
        Me.txtCodigoSS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(90, 61)
        Me.txtNIF.MaxLength = 9
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(94, 20)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumeroSS
        '
        Me.txtNumeroSS.AllowDrag = False
        Me.txtNumeroSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroSS.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroSS.Location = New System.Drawing.Point(295, 8)
        Me.txtNumeroSS.MaxLength = 11
        Me.txtNumeroSS.Name = "txtNumeroSS"
        Me.txtNumeroSS.Size = New System.Drawing.Size(94, 20)
        Me.txtNumeroSS.TabIndex = 0
        Me.txtNumeroSS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(214, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Número S.S."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JFicheiroSS
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.chkFicheiroPorTaxas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNumeroSS)
        Me.Controls.Add(Me.txtNIF)
        Me.Controls.Add(Me.txtCodigoSS)
        Me.Controls.Add(Me.txtNomeSS)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(lblTermo)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(401, 132)
        Me.Text = "FICHEIRO SEGURANÇA SOCIAL"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNomeSS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoSS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroSS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkFicheiroPorTaxas As Gizmox.WebGUI.Forms.CheckBox
End Class
