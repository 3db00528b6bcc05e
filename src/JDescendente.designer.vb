<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDescendente
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblDataNascimento As Gizmox.WebGUI.Forms.Label
        Dim lblSexo As Gizmox.WebGUI.Forms.Label
        Dim lblNome As Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.CmbSexoDescendente = New Gizmox.WebGUI.Forms.ComboBox
        Me.chkAbonoFamilia = New Gizmox.WebGUI.Forms.CheckBox
        Me.txtDataNascDesc = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.TxtNomeDescendente = New Gizmox.WebGUI.Forms.TextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.chkDeficiente = New Gizmox.WebGUI.Forms.CheckBox
        Me.Label2 = New Gizmox.WebGUI.Forms.Label
        Me.lblAno = New Gizmox.WebGUI.Forms.Label
        lblDataNascimento = New Gizmox.WebGUI.Forms.Label
        lblSexo = New Gizmox.WebGUI.Forms.Label
        lblNome = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(334, 111)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'lblDataNascimento
        '
        lblDataNascimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblDataNascimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDataNascimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDataNascimento.Location = New System.Drawing.Point(10, 7)
        lblDataNascimento.Name = "lblDataNascimento"
        lblDataNascimento.Size = New System.Drawing.Size(124, 23)
        lblDataNascimento.TabIndex = 0
        lblDataNascimento.Text = "Data de Nascimento"
        lblDataNascimento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSexo
        '
        lblSexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblSexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblSexo.Location = New System.Drawing.Point(248, 7)
        lblSexo.Name = "lblSexo"
        lblSexo.Size = New System.Drawing.Size(38, 23)
        lblSexo.TabIndex = 0
        lblSexo.Text = "Sexo"
        lblSexo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNome
        '
        lblNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblNome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblNome.Location = New System.Drawing.Point(12, 36)
        lblNome.Name = "lblNome"
        lblNome.Size = New System.Drawing.Size(40, 23)
        lblNome.TabIndex = 0
        lblNome.Text = "Nome"
        lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSexoDescendente
        '
        Me.CmbSexoDescendente.BackColor = System.Drawing.Color.White
        Me.CmbSexoDescendente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbSexoDescendente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbSexoDescendente.ForeColor = System.Drawing.Color.DimGray
        Me.CmbSexoDescendente.Location = New System.Drawing.Point(292, 9)
        Me.CmbSexoDescendente.Name = "CmbSexoDescendente"
        Me.CmbSexoDescendente.Size = New System.Drawing.Size(65, 21)
        Me.CmbSexoDescendente.TabIndex = 0
        '
        'chkAbonoFamilia
        '
        Me.chkAbonoFamilia.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.chkAbonoFamilia.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAbonoFamilia.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkAbonoFamilia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAbonoFamilia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAbonoFamilia.Location = New System.Drawing.Point(140, 78)
        Me.chkAbonoFamilia.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.chkAbonoFamilia.Name = "chkAbonoFamilia"
        Me.chkAbonoFamilia.Size = New System.Drawing.Size(28, 19)
        Me.chkAbonoFamilia.TabIndex = 0
        '
        'txtDataNascDesc
        '
        Me.txtDataNascDesc.AllowDrag = False
        Me.txtDataNascDesc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataNascDesc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataNascDesc.CustomStyle = "Masked"
        Me.txtDataNascDesc.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataNascDesc.Location = New System.Drawing.Point(153, 10)
        Me.txtDataNascDesc.Mask = "##-##-####"
        Me.txtDataNascDesc.Name = "txtDataNascDesc"
        Me.txtDataNascDesc.Size = New System.Drawing.Size(65, 20)
        Me.txtDataNascDesc.TabIndex = 1
        Me.txtDataNascDesc.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtNomeDescendente
        '
        Me.TxtNomeDescendente.AllowDrag = False
        Me.TxtNomeDescendente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtNomeDescendente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtNomeDescendente.ForeColor = System.Drawing.Color.DimGray
        Me.TxtNomeDescendente.Location = New System.Drawing.Point(58, 39)
        Me.TxtNomeDescendente.Name = "TxtNomeDescendente"
        Me.TxtNomeDescendente.Size = New System.Drawing.Size(299, 20)
        Me.TxtNomeDescendente.TabIndex = 0
        '
        'chkDeficiente
        '
        Me.chkDeficiente.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.chkDeficiente.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkDeficiente.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkDeficiente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkDeficiente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkDeficiente.Location = New System.Drawing.Point(330, 78)
        Me.chkDeficiente.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.chkDeficiente.Name = "chkDeficiente"
        Me.chkDeficiente.Size = New System.Drawing.Size(27, 19)
        Me.chkDeficiente.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(86, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Abonar"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(254, 74)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(71, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Deficiente"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JDescendente
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkDeficiente)
        Me.Controls.Add(Me.chkAbonoFamilia)
        Me.Controls.Add(Me.CmbSexoDescendente)
        Me.Controls.Add(lblSexo)
        Me.Controls.Add(Me.txtDataNascDesc)
        Me.Controls.Add(lblDataNascimento)
        Me.Controls.Add(lblNome)
        Me.Controls.Add(Me.TxtNomeDescendente)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(377, 143)
        Me.Text = "INSERIR/EDITAR DESCENDENTE"
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmbSexoDescendente As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TxtNomeDescendente As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDataNascDesc As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkAbonoFamilia As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkDeficiente As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
End Class
