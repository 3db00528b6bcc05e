<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarNotasMensais
    Inherits InovarMais.Core.Web.FormBase

    'O componente de objetos do designer sobrecarrega o método Dispose.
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button
        Me.btnPesquisa = New Gizmox.WebGUI.Forms.Button
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox
        Me.txtDataConclusao = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtDescricao = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox
        Me.txtMontante = New Pessoal.TextBoxComVirgula
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox
        Me.cmbTipo = New Gizmox.WebGUI.Forms.ComboBox
        Me.pnlProcesso = New Gizmox.WebGUI.Forms.Panel
        Me.cmbLocal = New Gizmox.WebGUI.Forms.ComboBox
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim lblProcesso As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.pnlProcesso.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(9, 172)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(75, 23)
        Label10.TabIndex = 0
        Label10.Text = "Mês"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(9, 103)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(75, 23)
        Label1.TabIndex = 0
        Label1.Text = "Local"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(9, 205)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(75, 23)
        Label2.TabIndex = 0
        Label2.Text = "Conclusão"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(9, 126)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(75, 23)
        Label3.TabIndex = 0
        Label3.Text = "Descrição"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(9, 80)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(75, 23)
        Label4.TabIndex = 0
        Label4.Text = "Nome"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(9, 149)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(75, 23)
        Label5.TabIndex = 0
        Label5.Text = "Montante"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProcesso
        '
        lblProcesso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblProcesso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblProcesso.Location = New System.Drawing.Point(8, 10)
        lblProcesso.Name = "lblProcesso"
        lblProcesso.Size = New System.Drawing.Size(75, 23)
        lblProcesso.TabIndex = 0
        lblProcesso.Text = "Processo"
        lblProcesso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(9, 9)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(75, 23)
        Label7.TabIndex = 0
        Label7.Text = "Tipo"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(375, 249)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 0
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'btnPesquisa
        '
        Me.btnPesquisa.CustomTemplate = "BtPesquisar Size21"
        Me.btnPesquisa.Location = New System.Drawing.Point(186, 10)
        Me.btnPesquisa.Name = "btnPesquisa"
        Me.btnPesquisa.Size = New System.Drawing.Size(22, 22)
        Me.btnPesquisa.TabIndex = 1
        Me.btnPesquisa.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btnPesquisa, "Pesquisar")
        Me.btnPesquisa.Visible = False
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.DropDownWidth = 100
        Me.cmbMes.ForeColor = System.Drawing.Color.Gray
        Me.cmbMes.Location = New System.Drawing.Point(109, 174)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(90, 21)
        Me.cmbMes.TabIndex = 0
        '
        'txtDataConclusao
        '
        Me.txtDataConclusao.AllowDrag = False
        Me.txtDataConclusao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtDataConclusao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataConclusao.CustomStyle = "Masked"
        Me.txtDataConclusao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataConclusao.Location = New System.Drawing.Point(109, 205)
        Me.txtDataConclusao.Mask = "##-##-####"
        Me.txtDataConclusao.Name = "txtDataConclusao"
        Me.txtDataConclusao.Size = New System.Drawing.Size(69, 21)
        Me.txtDataConclusao.TabIndex = 0
        '
        'txtDescricao
        '
        Me.txtDescricao.AllowDrag = False
        Me.txtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricao.Location = New System.Drawing.Point(109, 126)
        Me.txtDescricao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(289, 20)
        Me.txtDescricao.TabIndex = 0
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(109, 80)
        Me.txtNome.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNome.MaxLength = 255
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(289, 20)
        Me.txtNome.TabIndex = 0
        '
        'txtMontante
        '
        Me.txtMontante.AllowDrag = False
        Me.txtMontante.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtMontante.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMontante.ForeColor = System.Drawing.Color.DimGray
        Me.txtMontante.Location = New System.Drawing.Point(109, 149)
        Me.txtMontante.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMontante.MaxLength = 20
        Me.txtMontante.Name = "txtMontante"
        Me.txtMontante.Size = New System.Drawing.Size(90, 20)
        Me.txtMontante.TabIndex = 0
        Me.txtMontante.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(108, 10)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcesso.MaxLength = 6
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(69, 20)
        Me.txtProcesso.TabIndex = 0
        '
        'cmbTipo
        '
        Me.cmbTipo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.DropDownWidth = 100
        Me.cmbTipo.ForeColor = System.Drawing.Color.Gray
        Me.cmbTipo.Location = New System.Drawing.Point(109, 11)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(90, 21)
        Me.cmbTipo.TabIndex = 0
        '
        'pnlProcesso
        '
        Me.pnlProcesso.Controls.Add(Me.btnPesquisa)
        Me.pnlProcesso.Controls.Add(lblProcesso)
        Me.pnlProcesso.Controls.Add(Me.txtProcesso)
        Me.pnlProcesso.Location = New System.Drawing.Point(1, 37)
        Me.pnlProcesso.Name = "pnlProcesso"
        Me.pnlProcesso.Size = New System.Drawing.Size(409, 38)
        Me.pnlProcesso.TabIndex = 1
        '
        'cmbLocal
        '
        Me.cmbLocal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbLocal.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocal.DropDownWidth = 100
        Me.cmbLocal.ForeColor = System.Drawing.Color.Gray
        Me.cmbLocal.Location = New System.Drawing.Point(109, 103)
        Me.cmbLocal.Name = "cmbLocal"
        Me.cmbLocal.Size = New System.Drawing.Size(90, 21)
        Me.cmbLocal.TabIndex = 0
        '
        'Me
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.cmbLocal)
        Me.Controls.Add(Me.pnlProcesso)
        Me.Controls.Add(Me.cmbTipo)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.txtMontante)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtDataConclusao)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Me.cmbMes)
        Me.Controls.Add(Me.btnGravar)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(411, 286)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Text = "NOTA"
        Me.pnlProcesso.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDataConclusao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMontante As Pessoal.TextBoxComVirgula
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents pnlProcesso As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnPesquisa As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbLocal As Gizmox.WebGUI.Forms.ComboBox
End Class
