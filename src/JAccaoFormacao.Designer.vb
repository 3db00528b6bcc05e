<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAccaoFormacao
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
        Dim lblCreditos As Gizmox.WebGUI.Forms.Label
        Dim lblHoras As Gizmox.WebGUI.Forms.Label
        Dim lblDesignacao As Gizmox.WebGUI.Forms.Label
        Dim lblAnoLectivo As Gizmox.WebGUI.Forms.Label
        Dim lblObservacoes As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JAccaoFormacao))
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtFormacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtCreditos = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtHoras = New TextBoxComVirgula()
        Me.CmbAnoLectivo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtAnexo = New Gizmox.WebGUI.Forms.TextBox()
        Me.btApagarAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.btVerAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoEscalao = New Gizmox.WebGUI.Forms.Button()
        Me.pictAlerta = New Gizmox.WebGUI.Forms.PictureBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.txtInstituicao = New Gizmox.WebGUI.Forms.TextBox()
        Me.msktxtDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.msktxtDataTermo = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtClassificacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkArtigo8 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkArtigo9 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtHorasPorUtilizar = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGEscaloes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtApagar = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.lblInfoValidar = New Gizmox.WebGUI.Forms.Label()
        lblCreditos = New Gizmox.WebGUI.Forms.Label()
        lblHoras = New Gizmox.WebGUI.Forms.Label()
        lblDesignacao = New Gizmox.WebGUI.Forms.Label()
        lblAnoLectivo = New Gizmox.WebGUI.Forms.Label()
        lblObservacoes = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        lblDesignacao.SuspendLayout()
        Label4.SuspendLayout()
        Label7.SuspendLayout()
        CType(Me.pictAlerta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGEscaloes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lblInfoValidar.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCreditos
        '
        lblCreditos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblCreditos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCreditos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblCreditos.Location = New System.Drawing.Point(2, 321)
        lblCreditos.Name = "lblCreditos"
        lblCreditos.Size = New System.Drawing.Size(105, 23)
        lblCreditos.TabIndex = 0
        lblCreditos.Text = "Créditos"
        lblCreditos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHoras
        '
        lblHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblHoras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblHoras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblHoras.Location = New System.Drawing.Point(2, 148)
        lblHoras.Name = "lblHoras"
        lblHoras.Size = New System.Drawing.Size(105, 23)
        lblHoras.TabIndex = 0
        lblHoras.Text = "Horas"
        lblHoras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDesignacao
        '
        lblDesignacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblDesignacao.Controls.Add(Me.Label3)
        lblDesignacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDesignacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDesignacao.Location = New System.Drawing.Point(2, 69)
        lblDesignacao.Name = "lblDesignacao"
        lblDesignacao.Size = New System.Drawing.Size(105, 23)
        lblDesignacao.TabIndex = 0
        lblDesignacao.Text = "Designação"
        lblDesignacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblAnoLectivo
        '
        lblAnoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblAnoLectivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAnoLectivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblAnoLectivo.Location = New System.Drawing.Point(2, 9)
        lblAnoLectivo.Name = "lblAnoLectivo"
        lblAnoLectivo.Size = New System.Drawing.Size(105, 23)
        lblAnoLectivo.TabIndex = 0
        lblAnoLectivo.Text = "Ano"
        lblAnoLectivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblObservacoes
        '
        lblObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblObservacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblObservacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblObservacoes.Location = New System.Drawing.Point(-1, 374)
        lblObservacoes.Name = "lblObservacoes"
        lblObservacoes.Size = New System.Drawing.Size(109, 23)
        lblObservacoes.TabIndex = 0
        lblObservacoes.Text = "Observações"
        lblObservacoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(3, 496)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(104, 23)
        Label1.TabIndex = 0
        Label1.Text = "Anexo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label4.Controls.Add(Me.Label2)
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(1, 39)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(105, 23)
        Label4.TabIndex = 0
        Label4.Text = "Instituição"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(0, -28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Instituição:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(61, 97)
        Label15.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(50, 23)
        Label15.TabIndex = 0
        Label15.Text = "Início"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(356, 97)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(50, 23)
        Label5.TabIndex = 0
        Label5.Text = "Termo"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label7.Controls.Add(Me.Label6)
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(13, 122)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(84, 23)
        Label7.TabIndex = 0
        Label7.Text = "Classificação"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkGray
        Me.Label6.Location = New System.Drawing.Point(0, -28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Instituição:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(-33, 290)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(441, 23)
        Label8.TabIndex = 0
        Label8.Text = "Horas por utilizar (""Nº Horas Transitam"" na plataforma SIGEFE/GesEdu)"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 12
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(459, 546)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'txtFormacao
        '
        Me.txtFormacao.AllowDrag = False
        Me.txtFormacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtFormacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFormacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtFormacao.Location = New System.Drawing.Point(114, 69)
        Me.txtFormacao.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtFormacao.MaxLength = 255
        Me.txtFormacao.Name = "txtFormacao"
        Me.txtFormacao.Size = New System.Drawing.Size(364, 20)
        Me.txtFormacao.TabIndex = 1
        '
        'TxtCreditos
        '
        Me.TxtCreditos.AllowDrag = False
        Me.TxtCreditos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtCreditos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCreditos.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCreditos.Location = New System.Drawing.Point(112, 321)
        Me.TxtCreditos.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtCreditos.Name = "TxtCreditos"
        Me.TxtCreditos.Size = New System.Drawing.Size(35, 20)
        Me.TxtCreditos.TabIndex = 0
        Me.TxtCreditos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtHoras
        '
        Me.TxtHoras.AllowDrag = False
        Me.TxtHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtHoras.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHoras.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHoras.Location = New System.Drawing.Point(112, 148)
        Me.TxtHoras.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtHoras.Name = "TxtHoras"
        Me.TxtHoras.Size = New System.Drawing.Size(35, 20)
        Me.TxtHoras.TabIndex = 0
        Me.TxtHoras.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbAnoLectivo
        '
        Me.CmbAnoLectivo.BackColor = System.Drawing.Color.White
        Me.CmbAnoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbAnoLectivo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnoLectivo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbAnoLectivo.Location = New System.Drawing.Point(112, 9)
        Me.CmbAnoLectivo.Name = "CmbAnoLectivo"
        Me.CmbAnoLectivo.Size = New System.Drawing.Size(107, 25)
        Me.CmbAnoLectivo.TabIndex = 0
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(112, 377)
        Me.txtObservacoes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtObservacoes.MaxLength = 255
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.Size = New System.Drawing.Size(364, 111)
        Me.txtObservacoes.TabIndex = 3
        '
        'txtAnexo
        '
        Me.txtAnexo.AllowDrag = False
        Me.txtAnexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAnexo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo.Location = New System.Drawing.Point(112, 499)
        Me.txtAnexo.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexo.MaxLength = 255
        Me.txtAnexo.Name = "txtAnexo"
        Me.txtAnexo.ReadOnly = True
        Me.txtAnexo.Size = New System.Drawing.Size(313, 20)
        Me.txtAnexo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAnexo, "Duplo Click para Inserir/Alterar Anexo")
        '
        'btApagarAnexo
        '
        Me.btApagarAnexo.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo.Location = New System.Drawing.Point(455, 499)
        Me.btApagarAnexo.Name = "btApagarAnexo"
        Me.btApagarAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btApagarAnexo.TabIndex = 0
        Me.btApagarAnexo.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo, "Apagar Anexo")
        '
        'btVerAnexo
        '
        Me.btVerAnexo.BackColor = System.Drawing.Color.White
        Me.btVerAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVerAnexo.Location = New System.Drawing.Point(431, 499)
        Me.btVerAnexo.Name = "btVerAnexo"
        Me.btVerAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btVerAnexo.TabIndex = 0
        Me.btVerAnexo.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btVerAnexo, "Ver anexo")
        '
        'btNovoEscalao
        '
        Me.btNovoEscalao.BackColor = System.Drawing.Color.White
        Me.btNovoEscalao.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoEscalao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoEscalao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoEscalao.Location = New System.Drawing.Point(454, 172)
        Me.btNovoEscalao.Name = "btNovoEscalao"
        Me.btNovoEscalao.Size = New System.Drawing.Size(23, 25)
        Me.btNovoEscalao.TabIndex = 1
        Me.btNovoEscalao.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoEscalao, "Novo registo")
        '
        'pictAlerta
        '
        Me.pictAlerta.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.pictAlerta.Image = New Gizmox.WebGUI.Common.Resources.IconResourceHandle(resources.GetString("pictAlerta.Image"))
        Me.pictAlerta.Location = New System.Drawing.Point(451, 290)
        Me.pictAlerta.Margin = New Gizmox.WebGUI.Forms.Padding(5, 3, 0, 0)
        Me.pictAlerta.Name = "pictAlerta"
        Me.pictAlerta.Size = New System.Drawing.Size(23, 20)
        Me.pictAlerta.TabIndex = 0
        Me.pictAlerta.TabStop = False
        Me.pictAlerta.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'txtInstituicao
        '
        Me.txtInstituicao.AllowDrag = False
        Me.txtInstituicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtInstituicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtInstituicao.ForeColor = System.Drawing.Color.DimGray
        Me.txtInstituicao.Location = New System.Drawing.Point(113, 39)
        Me.txtInstituicao.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtInstituicao.MaxLength = 200
        Me.txtInstituicao.Name = "txtInstituicao"
        Me.txtInstituicao.Size = New System.Drawing.Size(364, 20)
        Me.txtInstituicao.TabIndex = 1
        '
        'msktxtDataInicio
        '
        Me.msktxtDataInicio.AllowDrag = False
        Me.msktxtDataInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataInicio.CustomStyle = "Masked"
        Me.msktxtDataInicio.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataInicio.Location = New System.Drawing.Point(114, 97)
        Me.msktxtDataInicio.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.msktxtDataInicio.Mask = "##-##-####"
        Me.msktxtDataInicio.Name = "msktxtDataInicio"
        Me.msktxtDataInicio.Size = New System.Drawing.Size(69, 20)
        Me.msktxtDataInicio.TabIndex = 0
        Me.msktxtDataInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'msktxtDataTermo
        '
        Me.msktxtDataTermo.AllowDrag = False
        Me.msktxtDataTermo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataTermo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataTermo.CustomStyle = "Masked"
        Me.msktxtDataTermo.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataTermo.Location = New System.Drawing.Point(409, 97)
        Me.msktxtDataTermo.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.msktxtDataTermo.Mask = "##-##-####"
        Me.msktxtDataTermo.Name = "msktxtDataTermo"
        Me.msktxtDataTermo.Size = New System.Drawing.Size(69, 20)
        Me.msktxtDataTermo.TabIndex = 0
        Me.msktxtDataTermo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtClassificacao
        '
        Me.txtClassificacao.AllowDrag = False
        Me.txtClassificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtClassificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtClassificacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtClassificacao.Location = New System.Drawing.Point(111, 122)
        Me.txtClassificacao.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtClassificacao.MaxLength = 200
        Me.txtClassificacao.Name = "txtClassificacao"
        Me.txtClassificacao.Size = New System.Drawing.Size(365, 20)
        Me.txtClassificacao.TabIndex = 1
        '
        'chkArtigo8
        '
        Me.chkArtigo8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkArtigo8.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkArtigo8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkArtigo8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkArtigo8.Location = New System.Drawing.Point(253, 321)
        Me.chkArtigo8.Name = "chkArtigo8"
        Me.chkArtigo8.Size = New System.Drawing.Size(224, 20)
        Me.chkArtigo8.TabIndex = 8
        Me.chkArtigo8.Text = "Formação cumpre com o artigo 8º"
        '
        'chkArtigo9
        '
        Me.chkArtigo9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkArtigo9.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkArtigo9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkArtigo9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkArtigo9.Location = New System.Drawing.Point(254, 347)
        Me.chkArtigo9.Name = "chkArtigo9"
        Me.chkArtigo9.Size = New System.Drawing.Size(224, 20)
        Me.chkArtigo9.TabIndex = 8
        Me.chkArtigo9.Text = "Formação cumpre com o artigo 9º"
        '
        'txtHorasPorUtilizar
        '
        Me.txtHorasPorUtilizar.AllowDrag = False
        Me.txtHorasPorUtilizar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtHorasPorUtilizar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasPorUtilizar.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasPorUtilizar.Location = New System.Drawing.Point(414, 290)
        Me.txtHorasPorUtilizar.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHorasPorUtilizar.Name = "txtHorasPorUtilizar"
        Me.txtHorasPorUtilizar.Size = New System.Drawing.Size(35, 20)
        Me.txtHorasPorUtilizar.TabIndex = 0
        Me.txtHorasPorUtilizar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'DGEscaloes
        '
        Me.DGEscaloes.AllowDrag = False
        Me.DGEscaloes.AllowUserToAddRows = False
        Me.DGEscaloes.AllowUserToDeleteRows = False
        Me.DGEscaloes.AllowUserToOrderColumns = True
        Me.DGEscaloes.AllowUserToResizeColumns = False
        Me.DGEscaloes.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEscaloes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGEscaloes.BackgroundColor = System.Drawing.Color.White
        Me.DGEscaloes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGEscaloes.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEscaloes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGEscaloes.ColumnHeadersHeight = 36
        Me.DGEscaloes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtEscalao, Me.dgtNumHoras, Me.dgtApagar, DataGridViewTextBoxColumn1})
        Me.DGEscaloes.Location = New System.Drawing.Point(112, 173)
        Me.DGEscaloes.Name = "DGEscaloes"
        Me.DGEscaloes.ReadOnly = True
        Me.DGEscaloes.RowHeadersVisible = False
        Me.DGEscaloes.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGEscaloes.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGEscaloes.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEscaloes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGEscaloes.Size = New System.Drawing.Size(340, 109)
        Me.DGEscaloes.TabIndex = 0
        Me.DGEscaloes.UseInternalPaging = False
        '
        'dgtEscalao
        '
        Me.dgtEscalao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEscalao.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtEscalao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscalao.HeaderText = "Escalão (onde as horas são utilizadas)"
        Me.dgtEscalao.Name = "dgtEscalao"
        Me.dgtEscalao.ReadOnly = True
        Me.dgtEscalao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEscalao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtEscalao.Width = 140
        '
        'dgtNumHoras
        '
        Me.dgtNumHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumHoras.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNumHoras.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumHoras.HeaderText = "Nº Horas no escalão (Nº Horas a utilizar)"
        Me.dgtNumHoras.Name = "dgtNumHoras"
        Me.dgtNumHoras.ReadOnly = True
        Me.dgtNumHoras.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumHoras.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtNumHoras.Width = 170
        '
        'dgtApagar
        '
        Me.dgtApagar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.dgtApagar.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtApagar.HeaderText = " "
        Me.dgtApagar.Name = "dgtApagar"
        Me.dgtApagar.ReadOnly = True
        Me.dgtApagar.ToolTipText = "Apagar registo"
        Me.dgtApagar.Width = 23
        '
        'Label9
        '
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(0, -28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 23)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Instituição:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfoValidar
        '
        Me.lblInfoValidar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblInfoValidar.Controls.Add(Me.Label9)
        Me.lblInfoValidar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoValidar.ForeColor = System.Drawing.Color.Red
        Me.lblInfoValidar.Location = New System.Drawing.Point(71, 548)
        Me.lblInfoValidar.Name = "lblInfoValidar"
        Me.lblInfoValidar.Size = New System.Drawing.Size(386, 23)
        Me.lblInfoValidar.TabIndex = 0
        Me.lblInfoValidar.Text = "(Foram efetuadas alterações, por favor clique no botão de validar)"
        Me.lblInfoValidar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInfoValidar.Visible = False
        '
        'JAccaoFormacao
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pictAlerta)
        Me.Controls.Add(Me.lblInfoValidar)
        Me.Controls.Add(Me.btNovoEscalao)
        Me.Controls.Add(Me.DGEscaloes)
        Me.Controls.Add(Me.txtHorasPorUtilizar)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.chkArtigo9)
        Me.Controls.Add(Me.chkArtigo8)
        Me.Controls.Add(Me.txtClassificacao)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.msktxtDataTermo)
        Me.Controls.Add(Me.msktxtDataInicio)
        Me.Controls.Add(Label15)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.txtInstituicao)
        Me.Controls.Add(Me.txtFormacao)
        Me.Controls.Add(Me.btVerAnexo)
        Me.Controls.Add(Me.TxtCreditos)
        Me.Controls.Add(lblCreditos)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(lblHoras)
        Me.Controls.Add(Me.btApagarAnexo)
        Me.Controls.Add(Me.TxtHoras)
        Me.Controls.Add(Me.txtAnexo)
        Me.Controls.Add(lblDesignacao)
        Me.Controls.Add(Label1)
        Me.Controls.Add(lblAnoLectivo)
        Me.Controls.Add(Me.txtObservacoes)
        Me.Controls.Add(Me.CmbAnoLectivo)
        Me.Controls.Add(lblObservacoes)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(499, 577)
        Me.Text = "INSERIR/EDITAR AÇÃO DE FORMAÇÃO"
        lblDesignacao.ResumeLayout(False)
        Label4.ResumeLayout(False)
        Label7.ResumeLayout(False)
        CType(Me.pictAlerta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGEscaloes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lblInfoValidar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TxtHoras As New TextBoxComVirgula
    Friend WithEvents CmbAnoLectivo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TxtCreditos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFormacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtAnexo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btApagarAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents btVerAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtInstituicao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents msktxtDataInicio As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents msktxtDataTermo As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtClassificacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkArtigo8 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkArtigo9 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtHorasPorUtilizar As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGEscaloes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumHoras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btNovoEscalao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtApagar As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInfoValidar As Gizmox.WebGUI.Forms.Label
    Friend WithEvents pictAlerta As Gizmox.WebGUI.Forms.PictureBox
End Class
