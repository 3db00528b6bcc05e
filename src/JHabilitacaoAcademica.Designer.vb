<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JHabilitacaoAcademica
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
        Dim lblConclusao As Gizmox.WebGUI.Forms.Label
        Dim lblHabilitacao As Gizmox.WebGUI.Forms.Label
        Dim lblTipoEnsino As Gizmox.WebGUI.Forms.Label
        Dim lblInstituicao As Gizmox.WebGUI.Forms.Label
        Dim lblCurso As Gizmox.WebGUI.Forms.Label
        Dim lblClassificacao As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.CmbTipoEnsino = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbHabilitacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbInstituicao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtDataConclusao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.TxtClassificacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbCurso = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtInstituicaoOutra = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCursoOutro = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btVerAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnexo = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkHabilitConcurso = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkRequisitoProgressao = New Gizmox.WebGUI.Forms.CheckBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.mskDataEfetivacao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblDataEfetivacao = New Gizmox.WebGUI.Forms.Label()
        Me.txtAtoDR = New Gizmox.WebGUI.Forms.TextBox()
        lblConclusao = New Gizmox.WebGUI.Forms.Label()
        lblHabilitacao = New Gizmox.WebGUI.Forms.Label()
        lblTipoEnsino = New Gizmox.WebGUI.Forms.Label()
        lblInstituicao = New Gizmox.WebGUI.Forms.Label()
        lblCurso = New Gizmox.WebGUI.Forms.Label()
        lblClassificacao = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        lblTipoEnsino.SuspendLayout
        Me.SuspendLayout
        '
        'lblConclusao
        '
        lblConclusao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblConclusao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblConclusao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblConclusao.Location = New System.Drawing.Point(9, 234)
        lblConclusao.Name = "lblConclusao"
        lblConclusao.Size = New System.Drawing.Size(100, 23)
        lblConclusao.TabIndex = 0
        lblConclusao.Text = "Conclusão"
        lblConclusao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHabilitacao
        '
        lblHabilitacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblHabilitacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblHabilitacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblHabilitacao.Location = New System.Drawing.Point(9, 9)
        lblHabilitacao.Name = "lblHabilitacao"
        lblHabilitacao.Size = New System.Drawing.Size(100, 23)
        lblHabilitacao.TabIndex = 0
        lblHabilitacao.Text = "Habilitação"
        lblHabilitacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTipoEnsino
        '
        lblTipoEnsino.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblTipoEnsino.Controls.Add(Me.Label3)
        lblTipoEnsino.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblTipoEnsino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblTipoEnsino.Location = New System.Drawing.Point(9, 66)
        lblTipoEnsino.Name = "lblTipoEnsino"
        lblTipoEnsino.Size = New System.Drawing.Size(100, 23)
        lblTipoEnsino.TabIndex = 0
        lblTipoEnsino.Text = "Tipo de Ensino"
        lblTipoEnsino.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(0, -28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Instituição:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInstituicao
        '
        lblInstituicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblInstituicao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblInstituicao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblInstituicao.Location = New System.Drawing.Point(9, 94)
        lblInstituicao.Name = "lblInstituicao"
        lblInstituicao.Size = New System.Drawing.Size(100, 23)
        lblInstituicao.TabIndex = 0
        lblInstituicao.Text = "Instituição"
        lblInstituicao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurso
        '
        lblCurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblCurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblCurso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblCurso.Location = New System.Drawing.Point(9, 149)
        lblCurso.Name = "lblCurso"
        lblCurso.Size = New System.Drawing.Size(100, 23)
        lblCurso.TabIndex = 0
        lblCurso.Text = "Curso"
        lblCurso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClassificacao
        '
        lblClassificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblClassificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblClassificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblClassificacao.Location = New System.Drawing.Point(9, 206)
        lblClassificacao.Name = "lblClassificacao"
        lblClassificacao.Size = New System.Drawing.Size(100, 23)
        lblClassificacao.TabIndex = 0
        lblClassificacao.Text = "Classificação"
        lblClassificacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label1.Location = New System.Drawing.Point(23, 304)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(83, 23)
        Label1.TabIndex = 0
        Label1.Text = "Anexo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(477, 350)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'CmbTipoEnsino
        '
        Me.CmbTipoEnsino.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbTipoEnsino.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoEnsino.DropDownWidth = 410
        Me.CmbTipoEnsino.ForeColor = System.Drawing.Color.DimGray
        Me.CmbTipoEnsino.Location = New System.Drawing.Point(132, 66)
        Me.CmbTipoEnsino.Name = "CmbTipoEnsino"
        Me.CmbTipoEnsino.Size = New System.Drawing.Size(364, 25)
        Me.CmbTipoEnsino.TabIndex = 0
        '
        'CmbHabilitacao
        '
        Me.CmbHabilitacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbHabilitacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbHabilitacao.DropDownWidth = 500
        Me.CmbHabilitacao.ForeColor = System.Drawing.Color.DimGray
        Me.CmbHabilitacao.Location = New System.Drawing.Point(132, 9)
        Me.CmbHabilitacao.MaxDropDownItems = 20
        Me.CmbHabilitacao.Name = "CmbHabilitacao"
        Me.CmbHabilitacao.Size = New System.Drawing.Size(364, 25)
        Me.CmbHabilitacao.TabIndex = 0
        '
        'CmbInstituicao
        '
        Me.CmbInstituicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbInstituicao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbInstituicao.DropDownWidth = 500
        Me.CmbInstituicao.ForeColor = System.Drawing.Color.DimGray
        Me.CmbInstituicao.Location = New System.Drawing.Point(132, 94)
        Me.CmbInstituicao.MaxDropDownItems = 16
        Me.CmbInstituicao.Name = "CmbInstituicao"
        Me.CmbInstituicao.Size = New System.Drawing.Size(364, 25)
        Me.CmbInstituicao.TabIndex = 0
        '
        'txtDataConclusao
        '
        Me.txtDataConclusao.AllowDrag = false
        Me.txtDataConclusao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataConclusao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataConclusao.CustomStyle = "Masked"
        Me.txtDataConclusao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataConclusao.Location = New System.Drawing.Point(133, 237)
        Me.txtDataConclusao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataConclusao.Mask = "##-##-####"
        Me.txtDataConclusao.Name = "txtDataConclusao"
        Me.txtDataConclusao.Size = New System.Drawing.Size(69, 20)
        Me.txtDataConclusao.TabIndex = 1
        Me.txtDataConclusao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtClassificacao
        '
        Me.TxtClassificacao.AllowDrag = false
        Me.TxtClassificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtClassificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtClassificacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtClassificacao.Location = New System.Drawing.Point(133, 209)
        Me.TxtClassificacao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtClassificacao.Name = "TxtClassificacao"
        Me.TxtClassificacao.Size = New System.Drawing.Size(107, 20)
        Me.TxtClassificacao.TabIndex = 0
        Me.TxtClassificacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbCurso
        '
        Me.CmbCurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbCurso.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurso.DropDownWidth = 500
        Me.CmbCurso.ForeColor = System.Drawing.Color.DimGray
        Me.CmbCurso.Location = New System.Drawing.Point(132, 150)
        Me.CmbCurso.MaxDropDownItems = 16
        Me.CmbCurso.Name = "CmbCurso"
        Me.CmbCurso.Size = New System.Drawing.Size(364, 25)
        Me.CmbCurso.TabIndex = 0
        '
        'txtInstituicaoOutra
        '
        Me.txtInstituicaoOutra.AllowDrag = false
        Me.txtInstituicaoOutra.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtInstituicaoOutra.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtInstituicaoOutra.ForeColor = System.Drawing.Color.DimGray
        Me.txtInstituicaoOutra.Location = New System.Drawing.Point(132, 123)
        Me.txtInstituicaoOutra.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtInstituicaoOutra.MaxLength = 255
        Me.txtInstituicaoOutra.Name = "txtInstituicaoOutra"
        Me.txtInstituicaoOutra.Size = New System.Drawing.Size(364, 20)
        Me.txtInstituicaoOutra.TabIndex = 1
        Me.txtInstituicaoOutra.Visible = false
        '
        'txtCursoOutro
        '
        Me.txtCursoOutro.AllowDrag = false
        Me.txtCursoOutro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCursoOutro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCursoOutro.ForeColor = System.Drawing.Color.DimGray
        Me.txtCursoOutro.Location = New System.Drawing.Point(132, 181)
        Me.txtCursoOutro.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCursoOutro.MaxLength = 255
        Me.txtCursoOutro.Name = "txtCursoOutro"
        Me.txtCursoOutro.Size = New System.Drawing.Size(364, 20)
        Me.txtCursoOutro.TabIndex = 1
        Me.txtCursoOutro.Visible = false
        '
        'btVerAnexo
        '
        Me.btVerAnexo.BackColor = System.Drawing.Color.White
        Me.btVerAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btVerAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btVerAnexo.Location = New System.Drawing.Point(453, 307)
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
        Me.btApagarAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btApagarAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btApagarAnexo.Location = New System.Drawing.Point(477, 307)
        Me.btApagarAnexo.Name = "btApagarAnexo"
        Me.btApagarAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo.TabIndex = 0
        Me.btApagarAnexo.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo, "Apagar Anexo")
        '
        'txtAnexo
        '
        Me.txtAnexo.AllowDrag = false
        Me.txtAnexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnexo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo.Location = New System.Drawing.Point(132, 307)
        Me.txtAnexo.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexo.MaxLength = 255
        Me.txtAnexo.Name = "txtAnexo"
        Me.txtAnexo.ReadOnly = true
        Me.txtAnexo.Size = New System.Drawing.Size(313, 20)
        Me.txtAnexo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAnexo, "Duplo Click para Inserir/Alterar Anexo")
        '
        'chkHabilitConcurso
        '
        Me.chkHabilitConcurso.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkHabilitConcurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkHabilitConcurso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkHabilitConcurso.Location = New System.Drawing.Point(133, 38)
        Me.chkHabilitConcurso.Name = "chkHabilitConcurso"
        Me.chkHabilitConcurso.Size = New System.Drawing.Size(161, 21)
        Me.chkHabilitConcurso.TabIndex = 8
        Me.chkHabilitConcurso.Text = "Habilitação p/ concurso"
        Me.ToolTip1.SetToolTip(Me.chkHabilitConcurso, "Habilitação para concurso")
        '
        'chkRequisitoProgressao
        '
        Me.chkRequisitoProgressao.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRequisitoProgressao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkRequisitoProgressao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkRequisitoProgressao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.chkRequisitoProgressao.Location = New System.Drawing.Point(293, 239)
        Me.chkRequisitoProgressao.Name = "chkRequisitoProgressao"
        Me.chkRequisitoProgressao.Size = New System.Drawing.Size(200, 20)
        Me.chkRequisitoProgressao.TabIndex = 8
        Me.chkRequisitoProgressao.Text = "Cumpre requisito progressão"
        Me.chkRequisitoProgressao.Visible = false
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'mskDataEfetivacao
        '
        Me.mskDataEfetivacao.AllowDrag = false
        Me.mskDataEfetivacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.mskDataEfetivacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.mskDataEfetivacao.CustomStyle = "Masked"
        Me.mskDataEfetivacao.ForeColor = System.Drawing.Color.DimGray
        Me.mskDataEfetivacao.Location = New System.Drawing.Point(425, 38)
        Me.mskDataEfetivacao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.mskDataEfetivacao.Mask = "##-##-####"
        Me.mskDataEfetivacao.Name = "mskDataEfetivacao"
        Me.mskDataEfetivacao.Size = New System.Drawing.Size(69, 20)
        Me.mskDataEfetivacao.TabIndex = 1
        Me.mskDataEfetivacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.mskDataEfetivacao.Visible = false
        '
        'lblDataEfetivacao
        '
        Me.lblDataEfetivacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblDataEfetivacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblDataEfetivacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblDataEfetivacao.Location = New System.Drawing.Point(304, 36)
        Me.lblDataEfetivacao.Name = "lblDataEfetivacao"
        Me.lblDataEfetivacao.Size = New System.Drawing.Size(116, 23)
        Me.lblDataEfetivacao.TabIndex = 0
        Me.lblDataEfetivacao.Text = "Data efetivação"
        Me.lblDataEfetivacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataEfetivacao.Visible = false
        '
        'Label2
        '
        Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label2.Location = New System.Drawing.Point(-4, 272)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(236, 23)
        Label2.TabIndex = 0
        Label2.Text = "Ato de publicação em II Série do D.R."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAtoDR
        '
        Me.txtAtoDR.AllowDrag = false
        Me.txtAtoDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAtoDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAtoDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtAtoDR.Location = New System.Drawing.Point(236, 272)
        Me.txtAtoDR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtAtoDR.MaxLength = 255
        Me.txtAtoDR.Name = "txtAtoDR"
        Me.txtAtoDR.Size = New System.Drawing.Size(260, 20)
        Me.txtAtoDR.TabIndex = 1
        '
        'JHabilitacaoAcademica
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(246,Byte),Integer), CType(CType(221,Byte),Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(4,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtAtoDR)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.lblDataEfetivacao)
        Me.Controls.Add(Me.mskDataEfetivacao)
        Me.Controls.Add(Me.chkHabilitConcurso)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.txtAnexo)
        Me.Controls.Add(Me.btApagarAnexo)
        Me.Controls.Add(Me.btVerAnexo)
        Me.Controls.Add(Me.chkRequisitoProgressao)
        Me.Controls.Add(Me.CmbTipoEnsino)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(lblHabilitacao)
        Me.Controls.Add(lblTipoEnsino)
        Me.Controls.Add(Me.txtDataConclusao)
        Me.Controls.Add(lblInstituicao)
        Me.Controls.Add(Me.txtCursoOutro)
        Me.Controls.Add(Me.CmbHabilitacao)
        Me.Controls.Add(Me.txtInstituicaoOutra)
        Me.Controls.Add(Me.CmbInstituicao)
        Me.Controls.Add(Me.CmbCurso)
        Me.Controls.Add(lblConclusao)
        Me.Controls.Add(lblCurso)
        Me.Controls.Add(Me.TxtClassificacao)
        Me.Controls.Add(lblClassificacao)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Size = New System.Drawing.Size(513, 386)
        Me.Text = "INSERIR HABILITAÇÃO ACADÉMICA"
        lblTipoEnsino.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmbHabilitacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TxtClassificacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmbTipoEnsino As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbInstituicao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbCurso As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDataConclusao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtInstituicaoOutra As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCursoOutro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkRequisitoProgressao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btVerAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAnexo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents chkHabilitConcurso As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents mskDataEfetivacao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lblDataEfetivacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtAtoDR As Gizmox.WebGUI.Forms.TextBox
End Class
