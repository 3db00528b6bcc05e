<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAdicionarFicheiros
    Inherits InovarMais.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.msktxtData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtEntidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAssunto = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFicheiro = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.FilePickerForNewDocument = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btCategorias = New Gizmox.WebGUI.Forms.Button()
        Me.chkRGPD = New Gizmox.WebGUI.Forms.CheckBox()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label1.Location = New System.Drawing.Point(9, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(61, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label2.Location = New System.Drawing.Point(173, 10)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(36, 23)
        Label2.TabIndex = 0
        Label2.Text = "Tipo"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label3.Location = New System.Drawing.Point(9, 37)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(61, 23)
        Label3.TabIndex = 0
        Label3.Text = "Entidade"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label5.Location = New System.Drawing.Point(9, 65)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(61, 23)
        Label5.TabIndex = 0
        Label5.Text = "Assunto"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label6.Location = New System.Drawing.Point(9, 93)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(61, 23)
        Label6.TabIndex = 0
        Label6.Text = "Ficheiro"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(419, 131)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'msktxtData
        '
        Me.msktxtData.AllowDrag = false
        Me.msktxtData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.msktxtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtData.CustomStyle = "Masked"
        Me.msktxtData.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtData.Location = New System.Drawing.Point(73, 12)
        Me.msktxtData.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.msktxtData.Mask = "00-00-0000"
        Me.msktxtData.Name = "msktxtData"
        Me.msktxtData.Size = New System.Drawing.Size(85, 20)
        Me.msktxtData.TabIndex = 0
        Me.msktxtData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEntidade
        '
        Me.txtEntidade.AllowDrag = false
        Me.txtEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidade.Location = New System.Drawing.Point(73, 40)
        Me.txtEntidade.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEntidade.Name = "txtEntidade"
        Me.txtEntidade.Size = New System.Drawing.Size(372, 20)
        Me.txtEntidade.TabIndex = 0
        '
        'txtAssunto
        '
        Me.txtAssunto.AllowDrag = false
        Me.txtAssunto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAssunto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAssunto.ForeColor = System.Drawing.Color.DimGray
        Me.txtAssunto.Location = New System.Drawing.Point(73, 68)
        Me.txtAssunto.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtAssunto.Name = "txtAssunto"
        Me.txtAssunto.Size = New System.Drawing.Size(372, 20)
        Me.txtAssunto.TabIndex = 0
        '
        'txtFicheiro
        '
        Me.txtFicheiro.AllowDrag = false
        Me.txtFicheiro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtFicheiro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFicheiro.ForeColor = System.Drawing.Color.DimGray
        Me.txtFicheiro.Location = New System.Drawing.Point(73, 96)
        Me.txtFicheiro.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtFicheiro.Name = "txtFicheiro"
        Me.txtFicheiro.ReadOnly = true
        Me.txtFicheiro.Size = New System.Drawing.Size(372, 20)
        Me.txtFicheiro.TabIndex = 0
        '
        'cmbTipo
        '
        Me.cmbTipo.BackColor = System.Drawing.Color.White
        Me.cmbTipo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTipo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.DropDownWidth = 290
        Me.cmbTipo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipo.Location = New System.Drawing.Point(209, 12)
        Me.cmbTipo.MaxDropDownItems = 15
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(210, 21)
        Me.cmbTipo.TabIndex = 0
        '
        'btCategorias
        '
        Me.btCategorias.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btCategorias.BackColor = System.Drawing.Color.White
        Me.btCategorias.CustomTemplate = "BtEdit_Style"
        Me.btCategorias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btCategorias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btCategorias.Location = New System.Drawing.Point(422, 9)
        Me.btCategorias.Name = "btCategorias"
        Me.btCategorias.Size = New System.Drawing.Size(23, 25)
        Me.btCategorias.TabIndex = 0
        Me.btCategorias.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btCategorias, "Editar tipos de categorias")
        '
        'chkRGPD
        '
        Me.chkRGPD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRGPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkRGPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkRGPD.Location = New System.Drawing.Point(7, 126)
        Me.chkRGPD.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkRGPD.Name = "chkRGPD"
        Me.chkRGPD.Size = New System.Drawing.Size(78, 24)
        Me.chkRGPD.TabIndex = 1
        Me.chkRGPD.Text = "RGPD"
        Me.ToolTip1.SetToolTip(Me.chkRGPD, "Registo ao abrigo do RGPD")
        '
        'JAdicionarFicheiros
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(246,Byte),Integer), CType(CType(221,Byte),Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(4,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkRGPD)
        Me.Controls.Add(Me.btCategorias)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.cmbTipo)
        Me.Controls.Add(Me.txtFicheiro)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtAssunto)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtEntidade)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.msktxtData)
        Me.Controls.Add(Me.CmdGravar)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Size = New System.Drawing.Size(457, 162)
        Me.Text = "INSERIR/EDITAR DOCUMENTO"
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents msktxtData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbTipo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtEntidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAssunto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFicheiro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FilePickerForNewDocument As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btCategorias As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkRGPD As Gizmox.WebGUI.Forms.CheckBox
End Class
