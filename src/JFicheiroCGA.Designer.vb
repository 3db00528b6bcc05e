Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFicheiroCGA
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the  Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the  Form Designer
    'It can be modified using the  Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtNomeCGA = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNCGA = New Gizmox.WebGUI.Forms.TextBox()
        Me.GBFF242 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.rbtFF123 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFFTodas = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFF242 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtFF111 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumGuia = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtRefTransf = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Dim lblInicio As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblTermo As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.GBFF242.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        lblInicio.Text = "Descr. CGA"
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
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(367, 307)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Criar Ficheiro de Exportação")
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(9, 5)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(78, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Código CGA"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNomeCGA
        '
        Me.txtNomeCGA.AllowDrag = False
        Me.txtNomeCGA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtNomeCGA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeCGA.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeCGA.Location = New System.Drawing.Point(90, 35)
        Me.txtNomeCGA.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNomeCGA.MaxLength = 60
        Me.txtNomeCGA.Name = "txtNomeCGA"
        Me.txtNomeCGA.Size = New System.Drawing.Size(302, 20)
        Me.txtNomeCGA.TabIndex = 0
        '
        'txtNCGA
        '
        Me.txtNCGA.AllowDrag = False
        Me.txtNCGA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtNCGA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNCGA.ForeColor = System.Drawing.Color.DimGray
        Me.txtNCGA.Location = New System.Drawing.Point(90, 8)
        Me.txtNCGA.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNCGA.MaxLength = 6
        Me.txtNCGA.Name = "txtNCGA"
        Me.txtNCGA.Size = New System.Drawing.Size(83, 20)
        Me.txtNCGA.TabIndex = 0
        Me.txtNCGA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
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
        Me.GBFF242.Location = New System.Drawing.Point(14, 150)
        Me.GBFF242.Name = "GBFF242"
        Me.GBFF242.Size = New System.Drawing.Size(377, 148)
        Me.GBFF242.TabIndex = 4
        Me.GBFF242.TabStop = False
        Me.GBFF242.Text = " Fonte de Financiamento a Exportar "
        '
        'rbtFF123
        '
        Me.rbtFF123.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF123.Location = New System.Drawing.Point(14, 54)
        Me.rbtFF123.Name = "rbtFF123"
        Me.rbtFF123.Size = New System.Drawing.Size(355, 21)
        Me.rbtFF123.TabIndex = 0
        Me.rbtFF123.Text = "Só Fonte Financiamento 123_"
        '
        'rbtFFTodas
        '
        Me.rbtFFTodas.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFFTodas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFFTodas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFFTodas.Location = New System.Drawing.Point(14, 109)
        Me.rbtFFTodas.Name = "rbtFFTodas"
        Me.rbtFFTodas.Size = New System.Drawing.Size(355, 21)
        Me.rbtFFTodas.TabIndex = 0
        Me.rbtFFTodas.Text = "Fonte Financiamento 111, 123_ e 242"
        '
        'rbtFF242
        '
        Me.rbtFF242.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.rbtFF242.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFF242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rbtFF242.Location = New System.Drawing.Point(14, 82)
        Me.rbtFF242.Name = "rbtFF242"
        Me.rbtFF242.Size = New System.Drawing.Size(355, 21)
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
        Me.rbtFF111.Size = New System.Drawing.Size(355, 21)
        Me.rbtFF111.TabIndex = 0
        Me.rbtFF111.Text = "Só Fonte Financiamento 111"
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(90, 61)
        Me.txtNIF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNIF.MaxLength = 9
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(83, 20)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumGuia
        '
        Me.txtNumGuia.AllowDrag = False
        Me.txtNumGuia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtNumGuia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumGuia.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumGuia.Location = New System.Drawing.Point(92, 26)
        Me.txtNumGuia.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumGuia.MaxLength = 10
        Me.txtNumGuia.Name = "txtNumGuia"
        Me.txtNumGuia.Size = New System.Drawing.Size(75, 20)
        Me.txtNumGuia.TabIndex = 0
        Me.txtNumGuia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Numero Guia"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(180, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Ref. Transferência"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefTransf
        '
        Me.txtRefTransf.AllowDrag = False
        Me.txtRefTransf.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtRefTransf.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRefTransf.ForeColor = System.Drawing.Color.DimGray
        Me.txtRefTransf.Location = New System.Drawing.Point(301, 26)
        Me.txtRefTransf.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRefTransf.MaxLength = 9
        Me.txtRefTransf.Name = "txtRefTransf"
        Me.txtRefTransf.Size = New System.Drawing.Size(69, 20)
        Me.txtRefTransf.TabIndex = 0
        Me.txtRefTransf.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtRefTransf)
        Me.GroupBox1.Controls.Add(Me.txtNumGuia)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(377, 57)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Impressão da Guia "
        '
        'JFicheiroCGA
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtNIF)
        Me.Controls.Add(Me.GBFF242)
        Me.Controls.Add(Me.txtNCGA)
        Me.Controls.Add(Me.txtNomeCGA)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(lblTermo)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(401, 338)
        Me.Text = "FICHEIRO CAIXA GERAL DE APOSENTAÇÕES"
        Me.GBFF242.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtGravar As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblAno As Label
    Friend WithEvents txtNomeCGA As TextBox
    Friend WithEvents txtNCGA As TextBox
    Friend WithEvents GBFF242 As GroupBox
    Friend WithEvents rbtFF242 As RadioButton
    Friend WithEvents rbtFF111 As RadioButton
    Friend WithEvents rbtFFTodas As RadioButton
    Friend WithEvents txtNIF As TextBox
    Friend WithEvents txtNumGuia As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtRefTransf As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbtFF123 As RadioButton
End Class
