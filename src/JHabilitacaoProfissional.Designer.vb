<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JHabilitacaoProfissional
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI form designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI form designger
    'It can be modified using the Gizmox WebGUI form designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblEntidade As Gizmox.WebGUI.Forms.Label
        Dim lblDataDR As Gizmox.WebGUI.Forms.Label
        Dim lblConclusao As Gizmox.WebGUI.Forms.Label
        Dim lblClassificacao As Gizmox.WebGUI.Forms.Label
        Dim lblTipoEstagio As Gizmox.WebGUI.Forms.Label
        Dim lblDesignacao As Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.txtEntidade = New Gizmox.WebGUI.Forms.TextBox
        Me.txtDataDR = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtDataConclusao = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtEstagio = New Gizmox.WebGUI.Forms.TextBox
        Me.TxtClassificacao = New Gizmox.WebGUI.Forms.TextBox
        Me.CmbTipoEstagio = New Gizmox.WebGUI.Forms.ComboBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        lblEntidade = New Gizmox.WebGUI.Forms.Label
        lblDataDR = New Gizmox.WebGUI.Forms.Label
        lblConclusao = New Gizmox.WebGUI.Forms.Label
        lblClassificacao = New Gizmox.WebGUI.Forms.Label
        lblTipoEstagio = New Gizmox.WebGUI.Forms.Label
        lblDesignacao = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'lblEntidade
        '
        lblEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblEntidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblEntidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEntidade.Location = New System.Drawing.Point(9, 150)
        lblEntidade.Name = "lblEntidade"
        lblEntidade.Size = New System.Drawing.Size(100, 23)
        lblEntidade.TabIndex = 0
        lblEntidade.Text = "Entidade"
        lblEntidade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataDR
        '
        lblDataDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblDataDR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDataDR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDataDR.Location = New System.Drawing.Point(9, 122)
        lblDataDR.Name = "lblDataDR"
        lblDataDR.Size = New System.Drawing.Size(100, 23)
        lblDataDR.TabIndex = 0
        lblDataDR.Text = "Data DR / JO"
        lblDataDR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblConclusao
        '
        lblConclusao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblConclusao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblConclusao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblConclusao.Location = New System.Drawing.Point(9, 93)
        lblConclusao.Name = "lblConclusao"
        lblConclusao.Size = New System.Drawing.Size(100, 23)
        lblConclusao.TabIndex = 0
        lblConclusao.Text = "Conclusão"
        lblConclusao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClassificacao
        '
        lblClassificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblClassificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblClassificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblClassificacao.Location = New System.Drawing.Point(9, 65)
        lblClassificacao.Name = "lblClassificacao"
        lblClassificacao.Size = New System.Drawing.Size(100, 23)
        lblClassificacao.TabIndex = 0
        lblClassificacao.Text = "Classificação"
        lblClassificacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTipoEstagio
        '
        lblTipoEstagio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblTipoEstagio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTipoEstagio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTipoEstagio.Location = New System.Drawing.Point(9, 9)
        lblTipoEstagio.Name = "lblTipoEstagio"
        lblTipoEstagio.Size = New System.Drawing.Size(100, 23)
        lblTipoEstagio.TabIndex = 0
        lblTipoEstagio.Text = "Tipo de Estágio"
        lblTipoEstagio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDesignacao
        '
        lblDesignacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblDesignacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDesignacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDesignacao.Location = New System.Drawing.Point(9, 37)
        lblDesignacao.Name = "lblDesignacao"
        lblDesignacao.Size = New System.Drawing.Size(100, 23)
        lblDesignacao.TabIndex = 0
        lblDesignacao.Text = "Designação"
        lblDesignacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(516, 186)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'txtEntidade
        '
        Me.txtEntidade.AllowDrag = False
        Me.txtEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidade.Location = New System.Drawing.Point(135, 153)
        Me.txtEntidade.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEntidade.MaxLength = 255
        Me.txtEntidade.Name = "txtEntidade"
        Me.txtEntidade.Size = New System.Drawing.Size(394, 20)
        Me.txtEntidade.TabIndex = 1
        '
        'txtDataDR
        '
        Me.txtDataDR.AllowDrag = False
        Me.txtDataDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataDR.CustomStyle = "Masked"
        Me.txtDataDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataDR.Location = New System.Drawing.Point(135, 125)
        Me.txtDataDR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataDR.Mask = "##-##-####"
        Me.txtDataDR.Name = "txtDataDR"
        Me.txtDataDR.Size = New System.Drawing.Size(69, 20)
        Me.txtDataDR.TabIndex = 1
        Me.txtDataDR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataConclusao
        '
        Me.txtDataConclusao.AllowDrag = False
        Me.txtDataConclusao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataConclusao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataConclusao.CustomStyle = "Masked"
        Me.txtDataConclusao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataConclusao.Location = New System.Drawing.Point(135, 96)
        Me.txtDataConclusao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataConclusao.Mask = "##-##-####"
        Me.txtDataConclusao.Name = "txtDataConclusao"
        Me.txtDataConclusao.Size = New System.Drawing.Size(69, 20)
        Me.txtDataConclusao.TabIndex = 1
        Me.txtDataConclusao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEstagio
        '
        Me.txtEstagio.AllowDrag = False
        Me.txtEstagio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtEstagio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEstagio.ForeColor = System.Drawing.Color.DimGray
        Me.txtEstagio.Location = New System.Drawing.Point(135, 40)
        Me.txtEstagio.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEstagio.MaxLength = 255
        Me.txtEstagio.Name = "txtEstagio"
        Me.txtEstagio.Size = New System.Drawing.Size(399, 20)
        Me.txtEstagio.TabIndex = 1
        '
        'TxtClassificacao
        '
        Me.TxtClassificacao.AllowDrag = False
        Me.TxtClassificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtClassificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtClassificacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtClassificacao.Location = New System.Drawing.Point(135, 68)
        Me.TxtClassificacao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtClassificacao.Name = "TxtClassificacao"
        Me.TxtClassificacao.Size = New System.Drawing.Size(107, 20)
        Me.TxtClassificacao.TabIndex = 0
        Me.TxtClassificacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbTipoEstagio
        '
        Me.CmbTipoEstagio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbTipoEstagio.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoEstagio.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTipoEstagio.Location = New System.Drawing.Point(132, 9)
        Me.CmbTipoEstagio.MaxDropDownItems = 20
        Me.CmbTipoEstagio.Name = "CmbTipoEstagio"
        Me.CmbTipoEstagio.Size = New System.Drawing.Size(399, 25)
        Me.CmbTipoEstagio.TabIndex = 0
        '
        'JHabilitacaoProfissional
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtEntidade)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtDataDR)
        Me.Controls.Add(Me.txtDataConclusao)
        Me.Controls.Add(lblTipoEstagio)
        Me.Controls.Add(Me.txtEstagio)
        Me.Controls.Add(lblDesignacao)
        Me.Controls.Add(Me.TxtClassificacao)
        Me.Controls.Add(lblClassificacao)
        Me.Controls.Add(Me.CmbTipoEstagio)
        Me.Controls.Add(lblConclusao)
        Me.Controls.Add(lblEntidade)
        Me.Controls.Add(lblDataDR)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(544, 224)
        Me.Text = "INSERIR HABILITAÇÃO PROFISSIONAL"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmbTipoEstagio As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TxtClassificacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEstagio As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDataConclusao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataDR As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtEntidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
