<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JINSS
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

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Dim Label3 As Gizmox.WebGUI.Forms.Label
Dim lblInicio As Gizmox.WebGUI.Forms.Label
Dim lblTermo As Gizmox.WebGUI.Forms.Label
Dim Label12 As Gizmox.WebGUI.Forms.Label
Dim Label1 As Gizmox.WebGUI.Forms.Label
Dim Label2 As Gizmox.WebGUI.Forms.Label
Dim Label5 As Gizmox.WebGUI.Forms.Label
Dim Label6 As Gizmox.WebGUI.Forms.Label
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtRemuneracao = New Pessoal.TextBoxComVirgula()
        Me.cmbEvento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDias = New Pessoal.TextBoxComVirgula()
        Me.txtINSS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtComissao = New Pessoal.TextBoxComVirgula()
        Me.txtSubFerias = New Pessoal.TextBoxComVirgula()
        Me.txtDataEvento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        lblInicio = New Gizmox.WebGUI.Forms.Label()
        lblTermo = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(10, 67)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(32, 18)
        Label3.TabIndex = 0
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(10, 39)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(49, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Nome"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTermo
        '
        lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTermo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTermo.Location = New System.Drawing.Point(9, 131)
        lblTermo.Name = "lblTermo"
        lblTermo.Size = New System.Drawing.Size(62, 18)
        lblTermo.TabIndex = 0
        lblTermo.Text = "Evento"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(9, 100)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(88, 18)
        Label12.TabIndex = 0
        Label12.Text = "Remuneração"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(183, 100)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(103, 18)
        Label1.TabIndex = 0
        Label1.Text = "Comissão/Bónus"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(370, 100)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(69, 18)
        Label2.TabIndex = 0
        Label2.Text = "Sub. Férias"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(373, 130)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(69, 18)
        Label5.TabIndex = 0
        Label5.Text = "Data"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(8, 164)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(87, 18)
        Label6.TabIndex = 0
        Label6.Text = "Observações"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(493, 280)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtRemuneracao
        '
        Me.txtRemuneracao.AllowDrag = False
        Me.txtRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao.Location = New System.Drawing.Point(101, 98)
        Me.txtRemuneracao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao.MaxLength = 9
        Me.txtRemuneracao.Name = "txtRemuneracao"
        Me.txtRemuneracao.Size = New System.Drawing.Size(77, 20)
        Me.txtRemuneracao.TabIndex = 0
        Me.txtRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'cmbEvento
        '
        Me.cmbEvento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbEvento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbEvento.Location = New System.Drawing.Point(101, 131)
        Me.cmbEvento.MaxDropDownItems = 11
        Me.cmbEvento.Name = "cmbEvento"
        Me.cmbEvento.Size = New System.Drawing.Size(264, 21)
        Me.cmbEvento.TabIndex = 1
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(101, 10)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcesso.MaxLength = 7
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(63, 20)
        Me.txtProcesso.TabIndex = 0
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Processo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDias
        '
        Me.txtDias.AllowDrag = False
        Me.txtDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtDias.Location = New System.Drawing.Point(101, 68)
        Me.txtDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDias.MaxLength = 5
        Me.txtDias.Name = "txtDias"
        Me.txtDias.Size = New System.Drawing.Size(35, 20)
        Me.txtDias.TabIndex = 0
        Me.txtDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtINSS
        '
        Me.txtINSS.AllowDrag = False
        Me.txtINSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtINSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtINSS.ForeColor = System.Drawing.Color.DimGray
        Me.txtINSS.Location = New System.Drawing.Point(411, 10)
        Me.txtINSS.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtINSS.MaxLength = 15
        Me.txtINSS.Name = "txtINSS"
        Me.txtINSS.Size = New System.Drawing.Size(105, 20)
        Me.txtINSS.TabIndex = 0
        Me.txtINSS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.Enabled = False
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(101, 39)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(415, 20)
        Me.txtNome.TabIndex = 0
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(370, 7)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(37, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "INSS"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComissao
        '
        Me.txtComissao.AllowDrag = False
        Me.txtComissao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtComissao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtComissao.ForeColor = System.Drawing.Color.DimGray
        Me.txtComissao.Location = New System.Drawing.Point(288, 98)
        Me.txtComissao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtComissao.MaxLength = 9
        Me.txtComissao.Name = "txtComissao"
        Me.txtComissao.Size = New System.Drawing.Size(77, 20)
        Me.txtComissao.TabIndex = 0
        Me.txtComissao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubFerias
        '
        Me.txtSubFerias.AllowDrag = False
        Me.txtSubFerias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubFerias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubFerias.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubFerias.Location = New System.Drawing.Point(439, 98)
        Me.txtSubFerias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSubFerias.MaxLength = 9
        Me.txtSubFerias.Name = "txtSubFerias"
        Me.txtSubFerias.Size = New System.Drawing.Size(77, 20)
        Me.txtSubFerias.TabIndex = 0
        Me.txtSubFerias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDataEvento
        '
        Me.txtDataEvento.AllowDrag = False
        Me.txtDataEvento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataEvento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataEvento.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataEvento.CustomStyle = "Masked"
        Me.txtDataEvento.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataEvento.Location = New System.Drawing.Point(439, 131)
        Me.txtDataEvento.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataEvento.Mask = "##-##-####"
        Me.txtDataEvento.Name = "txtDataEvento"
        Me.txtDataEvento.Size = New System.Drawing.Size(77, 20)
        Me.txtDataEvento.TabIndex = 3
        Me.txtDataEvento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(101, 167)
        Me.txtObservacoes.MaxLength = 4000
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(415, 100)
        Me.txtObservacoes.TabIndex = 0
        '
        'JINSS
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.txtObservacoes)
        Me.Controls.Add(Me.txtDataEvento)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtSubFerias)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.txtComissao)
        Me.Controls.Add(Me.txtDias)
        Me.Controls.Add(Me.txtRemuneracao)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(lblTermo)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtINSS)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbEvento)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(532, 311)
        Me.Text = "FICHEIRO INSS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cmbEvento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDias As Pessoal.TextBoxComVirgula
    Friend WithEvents txtINSS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtRemuneracao As Pessoal.TextBoxComVirgula
    Friend WithEvents txtComissao As Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubFerias As Pessoal.TextBoxComVirgula
    Friend WithEvents txtDataEvento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
End Class
