Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAulasObservadas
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
        Dim lblDia As Gizmox.WebGUI.Forms.Label
        Dim lblObservacoes As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim lblTipo As Gizmox.WebGUI.Forms.Label
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.lblIndice = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btVerAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnexo = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkDispensado = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtDataDispensado = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.dtpData = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.cmbIndice = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbMobiliza = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.lbDataDispensado = New Gizmox.WebGUI.Forms.Label()
        lblDia = New Gizmox.WebGUI.Forms.Label()
        lblObservacoes = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        lblTipo = New Gizmox.WebGUI.Forms.Label()
        lblObservacoes.SuspendLayout()
        Me.lblIndice.SuspendLayout()
        lblTipo.SuspendLayout()
        Me.lbDataDispensado.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDia
        '
        lblDia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblDia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDia.Location = New System.Drawing.Point(-30, 12)
        lblDia.Name = "lblDia"
        lblDia.Size = New System.Drawing.Size(103, 23)
        lblDia.TabIndex = 0
        lblDia.Text = "Data"
        lblDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblObservacoes
        '
        lblObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblObservacoes.Controls.Add(Me.Label3)
        lblObservacoes.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblObservacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblObservacoes.Location = New System.Drawing.Point(-24, 141)
        lblObservacoes.Name = "lblObservacoes"
        lblObservacoes.Size = New System.Drawing.Size(103, 23)
        lblObservacoes.TabIndex = 0
        lblObservacoes.Text = "Observações"
        lblObservacoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(0, -28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Instituição:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIndice
        '
        Me.lblIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblIndice.Controls.Add(Me.Label1)
        Me.lblIndice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblIndice.Location = New System.Drawing.Point(-31, 46)
        Me.lblIndice.Name = "lblIndice"
        Me.lblIndice.Size = New System.Drawing.Size(103, 23)
        Me.lblIndice.TabIndex = 0
        Me.lblIndice.Text = "Índice"
        Me.lblIndice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(0, -28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Instituição:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(-24, 239)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(96, 23)
        Label4.TabIndex = 0
        Label4.Text = "Anexo"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTipo
        '
        lblTipo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblTipo.Controls.Add(Me.Label5)
        lblTipo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTipo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTipo.Location = New System.Drawing.Point(-30, 109)
        lblTipo.Name = "Label6"
        lblTipo.Size = New System.Drawing.Size(103, 23)
        lblTipo.TabIndex = 0
        lblTipo.Text = "Mobiliza"
        lblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(0, -28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Instituição:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(395, 282)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 5
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'btVerAnexo
        '
        Me.btVerAnexo.BackColor = System.Drawing.Color.White
        Me.btVerAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVerAnexo.Location = New System.Drawing.Point(367, 242)
        Me.btVerAnexo.Name = "btVerAnexo"
        Me.btVerAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btVerAnexo.TabIndex = 0
        Me.btVerAnexo.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btVerAnexo, "Ver anexo")
        '
        'btApagarAnexo
        '
        Me.btApagarAnexo.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo.Location = New System.Drawing.Point(391, 242)
        Me.btApagarAnexo.Name = "btApagarAnexo"
        Me.btApagarAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo.TabIndex = 0
        Me.btApagarAnexo.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo, "Apagar Anexo")
        '
        'txtAnexo
        '
        Me.txtAnexo.AllowDrag = False
        Me.txtAnexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnexo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo.Location = New System.Drawing.Point(78, 242)
        Me.txtAnexo.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexo.MaxLength = 255
        Me.txtAnexo.Name = "txtAnexo"
        Me.txtAnexo.ReadOnly = True
        Me.txtAnexo.Size = New System.Drawing.Size(285, 20)
        Me.txtAnexo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAnexo, "Duplo Click para Inserir/Alterar Anexo")
        '
        'chkDispensado
        '
        Me.chkDispensado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDispensado.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkDispensado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkDispensado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkDispensado.Location = New System.Drawing.Point(3, 80)
        Me.chkDispensado.Name = "chkDispensado"
        Me.chkDispensado.Size = New System.Drawing.Size(275, 20)
        Me.chkDispensado.TabIndex = 8
        Me.chkDispensado.Text = "Em cumprimento da Circular n.º B25012794H"
        '
        'txtDataDispensado
        '
        Me.txtDataDispensado.AllowDrag = False
        Me.txtDataDispensado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataDispensado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataDispensado.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataDispensado.CustomStyle = "Masked"
        Me.txtDataDispensado.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataDispensado.Location = New System.Drawing.Point(335, 80)
        Me.txtDataDispensado.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataDispensado.Mask = "##-##-####"
        Me.txtDataDispensado.Name = "txtDataDispensado"
        Me.txtDataDispensado.Size = New System.Drawing.Size(74, 20)
        Me.txtDataDispensado.TabIndex = 2
        Me.txtDataDispensado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtDataDispensado.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'dtpData
        '
        Me.dtpData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpData.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.dtpData.CustomFormat = "dd-MM-yyyy"
        Me.dtpData.ForeColor = System.Drawing.Color.DimGray
        Me.dtpData.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpData.Location = New System.Drawing.Point(78, 14)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(90, 20)
        Me.dtpData.TabIndex = 1
        '
        'cmbIndice
        '
        Me.cmbIndice.BackColor = System.Drawing.Color.White
        Me.cmbIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbIndice.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndice.ForeColor = System.Drawing.Color.DimGray
        Me.cmbIndice.Location = New System.Drawing.Point(78, 48)
        Me.cmbIndice.MaxDropDownItems = 15
        Me.cmbIndice.Name = "cmbIndice"
        Me.cmbIndice.Size = New System.Drawing.Size(69, 25)
        Me.cmbIndice.TabIndex = 2
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(79, 144)
        Me.txtObservacoes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtObservacoes.MaxLength = 8000
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(332, 86)
        Me.txtObservacoes.TabIndex = 6
        '
        'cmbMobiliza
        '
        Me.cmbMobiliza.BackColor = System.Drawing.Color.White
        Me.cmbMobiliza.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbMobiliza.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMobiliza.ForeColor = System.Drawing.Color.DimGray
        Me.cmbMobiliza.Location = New System.Drawing.Point(79, 111)
        Me.cmbMobiliza.MaxDropDownItems = 15
        Me.cmbMobiliza.Name = "cmbMobiliza"
        Me.cmbMobiliza.Size = New System.Drawing.Size(69, 25)
        Me.cmbMobiliza.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGray
        Me.Label7.Location = New System.Drawing.Point(0, -28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Instituição:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDataDispensado
        '
        Me.lbDataDispensado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbDataDispensado.Controls.Add(Me.Label7)
        Me.lbDataDispensado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDataDispensado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbDataDispensado.Location = New System.Drawing.Point(290, 77)
        Me.lbDataDispensado.Name = "lbDataDispensado"
        Me.lbDataDispensado.Size = New System.Drawing.Size(42, 23)
        Me.lbDataDispensado.TabIndex = 0
        Me.lbDataDispensado.Text = "Data"
        Me.lbDataDispensado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbDataDispensado.Visible = False
        '
        'JAulasObservadas
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lbDataDispensado)
        Me.Controls.Add(Me.txtDataDispensado)
        Me.Controls.Add(Me.chkDispensado)
        Me.Controls.Add(lblTipo)
        Me.Controls.Add(Me.cmbMobiliza)
        Me.Controls.Add(Me.txtObservacoes)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.txtAnexo)
        Me.Controls.Add(Me.btApagarAnexo)
        Me.Controls.Add(Me.btVerAnexo)
        Me.Controls.Add(Me.cmbIndice)
        Me.Controls.Add(Me.lblIndice)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(lblDia)
        Me.Controls.Add(lblObservacoes)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(423, 316)
        Me.Text = "INSERIR/EDITAR AULAS OBSERVADAS"
        lblObservacoes.ResumeLayout(False)
        Me.lblIndice.ResumeLayout(False)
        lblTipo.ResumeLayout(False)
        Me.lbDataDispensado.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents dtpData As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbIndice As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btVerAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAnexo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbMobiliza As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkDispensado As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtDataDispensado As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbDataDispensado As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIndice As Gizmox.WebGUI.Forms.Label
End Class
