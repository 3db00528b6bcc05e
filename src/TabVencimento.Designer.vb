Partial Class TabVencimento
    Inherits UserControlWithAnoLectivo

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TabVencimento))
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btNotasMensais = New Gizmox.WebGUI.Forms.Button()
        Me.txtVencimentoBase = New Gizmox.WebGUI.Forms.TextBox()
        Me.pictAlerta = New Gizmox.WebGUI.Forms.PictureBox()
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btnApagar = New Gizmox.WebGUI.Forms.Button()
        Me.lbGravacao = New Gizmox.WebGUI.Forms.Label()
        Me.txtHorarioCompleto = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbActividade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtVencimento = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtHorario = New TextBoxComVirgula()
        Me.txtIndice = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblIndice = New Gizmox.WebGUI.Forms.Label()
        Me.txtVinculo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalReceber = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.btRecalcularDescontos = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarDesconto = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoDesconto = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoAbono = New Gizmox.WebGUI.Forms.Button()
        Me.lbTaxaAplicada = New Gizmox.WebGUI.Forms.Label()
        Me.DGDescontos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTipoDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesignacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorInicialAbono = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorAbono = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.btAplicarTaxa = New Gizmox.WebGUI.Forms.Button()
        Me.txtValorTotal_Abonos = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtValorTotal_Descontos = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btSetembro = New Gizmox.WebGUI.Forms.Button()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        GroupBox1.SuspendLayout()
        CType(Me.pictAlerta, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox3.SuspendLayout()
        GroupBox2.SuspendLayout()
        CType(Me.DGDescontos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.btNotasMensais)
        GroupBox1.Controls.Add(Me.txtVencimentoBase)
        GroupBox1.Controls.Add(Me.pictAlerta)
        GroupBox1.Controls.Add(Me.cmbFF)
        GroupBox1.Controls.Add(Me.btnGravar)
        GroupBox1.Controls.Add(Me.btnApagar)
        GroupBox1.Controls.Add(Me.lbGravacao)
        GroupBox1.Controls.Add(Me.txtHorarioCompleto)
        GroupBox1.Controls.Add(Me.cmbActividade)
        GroupBox1.Controls.Add(Me.txtVencimento)
        GroupBox1.Controls.Add(Me.cmbMes)
        GroupBox1.Controls.Add(Label7)
        GroupBox1.Controls.Add(Me.cmbAno)
        GroupBox1.Controls.Add(Label6)
        GroupBox1.Controls.Add(Label9)
        GroupBox1.Controls.Add(Label5)
        GroupBox1.Controls.Add(Me.txtHorario)
        GroupBox1.Controls.Add(Label4)
        GroupBox1.Controls.Add(Me.txtIndice)
        GroupBox1.Controls.Add(Me.lblIndice)
        GroupBox1.Controls.Add(Label2)
        GroupBox1.Controls.Add(Me.txtVinculo)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Location = New System.Drawing.Point(4, 1)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(620, 107)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        '
        'btNotasMensais
        '
        Me.btNotasMensais.BackColor = System.Drawing.Color.White
        Me.btNotasMensais.CustomTemplate = "BtNotas_Style"
        Me.btNotasMensais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNotasMensais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNotasMensais.Location = New System.Drawing.Point(256, 13)
        Me.btNotasMensais.Name = "btNotasMensais"
        Me.btNotasMensais.Size = New System.Drawing.Size(23, 25)
        Me.btNotasMensais.TabIndex = 2
        Me.btNotasMensais.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNotasMensais, "Notas")
        '
        'txtVencimentoBase
        '
        Me.txtVencimentoBase.AllowDrag = False
        Me.txtVencimentoBase.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencimentoBase.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencimentoBase.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencimentoBase.Location = New System.Drawing.Point(200, 76)
        Me.txtVencimentoBase.Name = "txtVencimentoBase"
        Me.txtVencimentoBase.ReadOnly = True
        Me.txtVencimentoBase.Size = New System.Drawing.Size(74, 20)
        Me.txtVencimentoBase.TabIndex = 6
        Me.txtVencimentoBase.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'pictAlerta
        '
        Me.pictAlerta.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.pictAlerta.Image = New Gizmox.WebGUI.Common.Resources.IconResourceHandle(resources.GetString("pictAlerta.Image"))
        Me.pictAlerta.Location = New System.Drawing.Point(275, 74)
        Me.pictAlerta.Margin = New Gizmox.WebGUI.Forms.Padding(5, 3, 0, 0)
        Me.pictAlerta.Name = "pictAlerta"
        Me.pictAlerta.Size = New System.Drawing.Size(24, 21)
        Me.pictAlerta.TabIndex = 0
        Me.pictAlerta.TabStop = False
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(193, 16)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(59, 25)
        Me.cmbFF.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbFF, "Fonte de Financiamento do Vencimento")
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(593, 72)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'btnApagar
        '
        Me.btnApagar.BackColor = System.Drawing.Color.White
        Me.btnApagar.CustomTemplate = "BtApagar_Style"
        Me.btnApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnApagar.Location = New System.Drawing.Point(593, 43)
        Me.btnApagar.Name = "btnApagar"
        Me.btnApagar.Size = New System.Drawing.Size(23, 25)
        Me.btnApagar.TabIndex = 2
        Me.btnApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnApagar, "Apagar Vencimento")
        Me.btnApagar.Visible = False
        '
        'lbGravacao
        '
        Me.lbGravacao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lbGravacao.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGravacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbGravacao.Location = New System.Drawing.Point(291, 13)
        Me.lbGravacao.Name = "lbGravacao"
        Me.lbGravacao.Size = New System.Drawing.Size(324, 23)
        Me.lbGravacao.TabIndex = 0
        Me.lbGravacao.Text = "(Gravado em ....)"
        Me.lbGravacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbGravacao, "Duplo click para ver os detalhes")
        '
        'txtHorarioCompleto
        '
        Me.txtHorarioCompleto.AllowDrag = False
        Me.txtHorarioCompleto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorarioCompleto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorarioCompleto.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorarioCompleto.Location = New System.Drawing.Point(404, 76)
        Me.txtHorarioCompleto.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHorarioCompleto.Name = "txtHorarioCompleto"
        Me.txtHorarioCompleto.ReadOnly = True
        Me.txtHorarioCompleto.Size = New System.Drawing.Size(36, 20)
        Me.txtHorarioCompleto.TabIndex = 6
        Me.txtHorarioCompleto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHorarioCompleto, "Horário Completo")
        '
        'cmbActividade
        '
        Me.cmbActividade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbActividade.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbActividade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbActividade.Location = New System.Drawing.Point(527, 45)
        Me.cmbActividade.Name = "cmbActividade"
        Me.cmbActividade.Size = New System.Drawing.Size(61, 25)
        Me.cmbActividade.TabIndex = 1
        '
        'txtVencimento
        '
        Me.txtVencimento.AllowDrag = False
        Me.txtVencimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVencimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVencimento.ForeColor = System.Drawing.Color.DimGray
        Me.txtVencimento.Location = New System.Drawing.Point(527, 76)
        Me.txtVencimento.Name = "txtVencimento"
        Me.txtVencimento.ReadOnly = True
        Me.txtVencimento.Size = New System.Drawing.Size(61, 20)
        Me.txtVencimento.TabIndex = 6
        Me.txtVencimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(113, 16)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(77, 25)
        Me.cmbMes.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbMes, "Mês do Vencimento")
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(450, 75)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(80, 23)
        Label7.TabIndex = 0
        Label7.Text = "Vencimento"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(59, 16)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(51, 25)
        Me.cmbAno.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAno, "Ano do Vencimento")
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(390, 75)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(14, 23)
        Label6.TabIndex = 0
        Label6.Text = "/"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label9.Location = New System.Drawing.Point(4, 13)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(55, 23)
        Label9.TabIndex = 0
        Label9.Text = "A/M/F.F."
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(304, 75)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(49, 23)
        Label5.TabIndex = 0
        Label5.Text = "Horário"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHorario
        '
        Me.txtHorario.AllowDrag = False
        Me.txtHorario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorario.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorario.Location = New System.Drawing.Point(354, 76)
        Me.txtHorario.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHorario.MaxLength = 5
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.Size = New System.Drawing.Size(36, 20)
        Me.txtHorario.TabIndex = 6
        Me.txtHorario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHorario, "Horário Semanal")
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(94, 75)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(104, 23)
        Label4.TabIndex = 0
        Label4.Text = "Vencimento Base"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIndice
        '
        Me.txtIndice.AllowDrag = False
        Me.txtIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIndice.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIndice.ForeColor = System.Drawing.Color.DimGray
        Me.txtIndice.Location = New System.Drawing.Point(58, 76)
        Me.txtIndice.Name = "txtIndice"
        Me.txtIndice.ReadOnly = True
        Me.txtIndice.Size = New System.Drawing.Size(31, 20)
        Me.txtIndice.TabIndex = 6
        Me.txtIndice.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblIndice
        '
        Me.lblIndice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblIndice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblIndice.Location = New System.Drawing.Point(5, 75)
        Me.lblIndice.Name = "lblIndice"
        Me.lblIndice.Size = New System.Drawing.Size(49, 23)
        Me.lblIndice.TabIndex = 0
        Me.lblIndice.Text = "Índice"
        Me.lblIndice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(451, 45)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(71, 23)
        Label2.TabIndex = 0
        Label2.Text = "Atividade"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVinculo
        '
        Me.txtVinculo.AllowDrag = False
        Me.txtVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtVinculo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtVinculo.ForeColor = System.Drawing.Color.DimGray
        Me.txtVinculo.Location = New System.Drawing.Point(58, 44)
        Me.txtVinculo.Name = "txtVinculo"
        Me.txtVinculo.ReadOnly = True
        Me.txtVinculo.Size = New System.Drawing.Size(383, 20)
        Me.txtVinculo.TabIndex = 6
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(5, 43)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(55, 23)
        Label1.TabIndex = 0
        Label1.Text = "Vínculo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.White
        Label10.Location = New System.Drawing.Point(4, 113)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(386, 22)
        Label10.TabIndex = 3
        Label10.Text = "Abonos"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.White
        Label11.Location = New System.Drawing.Point(400, 113)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(222, 22)
        Label11.TabIndex = 3
        Label11.Text = "Descontos"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(445, -2)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(71, 23)
        Label13.TabIndex = 0
        Label13.Text = "TOTAL"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(253, -2)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(43, 23)
        Label12.TabIndex = 0
        Label12.Text = "TOTAL"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Label14)
        GroupBox3.Controls.Add(Me.txtTotalReceber)
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Location = New System.Drawing.Point(3, 309)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(620, 37)
        GroupBox3.TabIndex = 5
        GroupBox3.TabStop = False
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label14.Location = New System.Drawing.Point(387, 10)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(113, 23)
        Label14.TabIndex = 0
        Label14.Text = "TOTAL A RECEBER"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalReceber
        '
        Me.txtTotalReceber.AllowDrag = False
        Me.txtTotalReceber.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReceber.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceber.CustomStyle = "Masked"
        Me.txtTotalReceber.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReceber.Location = New System.Drawing.Point(501, 12)
        Me.txtTotalReceber.Name = "txtTotalReceber"
        Me.txtTotalReceber.ReadOnly = True
        Me.txtTotalReceber.Size = New System.Drawing.Size(108, 20)
        Me.txtTotalReceber.TabIndex = 1
        Me.txtTotalReceber.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.txtObservacoes)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(4, 347)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(618, 61)
        GroupBox2.TabIndex = 4
        GroupBox2.TabStop = False
        GroupBox2.Text = "Observações"
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(8, 17)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(601, 40)
        Me.txtObservacoes.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 22
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle11
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn2.Width = 22
        '
        'btRecalcularDescontos
        '
        Me.btRecalcularDescontos.BackColor = System.Drawing.Color.White
        Me.btRecalcularDescontos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecalcularDescontos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRecalcularDescontos.Location = New System.Drawing.Point(399, 112)
        Me.btRecalcularDescontos.Name = "btRecalcularDescontos"
        Me.btRecalcularDescontos.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcularDescontos.TabIndex = 2
        Me.btRecalcularDescontos.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcularDescontos, "Recalcular Valores dos Descontos")
        '
        'btApagarDesconto
        '
        Me.btApagarDesconto.BackColor = System.Drawing.Color.White
        Me.btApagarDesconto.CustomTemplate = "BtApagar_Style"
        Me.btApagarDesconto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarDesconto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarDesconto.Location = New System.Drawing.Point(599, 112)
        Me.btApagarDesconto.Name = "btApagarDesconto"
        Me.btApagarDesconto.Size = New System.Drawing.Size(23, 25)
        Me.btApagarDesconto.TabIndex = 2
        Me.btApagarDesconto.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarDesconto, "Apagar Desconto")
        '
        'btNovoDesconto
        '
        Me.btNovoDesconto.BackColor = System.Drawing.Color.White
        Me.btNovoDesconto.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoDesconto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoDesconto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoDesconto.Location = New System.Drawing.Point(576, 112)
        Me.btNovoDesconto.Name = "btNovoDesconto"
        Me.btNovoDesconto.Size = New System.Drawing.Size(23, 25)
        Me.btNovoDesconto.TabIndex = 2
        Me.btNovoDesconto.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoDesconto, "Inserir Desconto")
        '
        'btNovoAbono
        '
        Me.btNovoAbono.BackColor = System.Drawing.Color.White
        Me.btNovoAbono.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoAbono.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoAbono.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoAbono.Location = New System.Drawing.Point(368, 112)
        Me.btNovoAbono.Name = "btNovoAbono"
        Me.btNovoAbono.Size = New System.Drawing.Size(23, 25)
        Me.btNovoAbono.TabIndex = 2
        Me.btNovoAbono.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoAbono, "Inserir Abono")
        '
        'lbTaxaAplicada
        '
        Me.lbTaxaAplicada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTaxaAplicada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbTaxaAplicada.Location = New System.Drawing.Point(3, -4)
        Me.lbTaxaAplicada.Name = "lbTaxaAplicada"
        Me.lbTaxaAplicada.Size = New System.Drawing.Size(250, 23)
        Me.lbTaxaAplicada.TabIndex = 0
        Me.lbTaxaAplicada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTaxaAplicada.Visible = False
        '
        'DGDescontos
        '
        Me.DGDescontos.AllowDrag = False
        Me.DGDescontos.AllowUserToAddRows = False
        Me.DGDescontos.AllowUserToDeleteRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescontos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DGDescontos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGDescontos.BackgroundColor = System.Drawing.Color.White
        Me.DGDescontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGDescontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGDescontos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescontos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DGDescontos.ColumnHeadersHeight = 26
        Me.DGDescontos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTipoDesconto, Me.dgtValorDesconto, DataGridViewTextBoxColumn2})
        Me.DGDescontos.ItemsPerPage = 30
        Me.DGDescontos.Location = New System.Drawing.Point(399, 137)
        Me.DGDescontos.Name = "DGDescontos"
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescontos.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DGDescontos.RowHeadersVisible = False
        Me.DGDescontos.RowHeadersWidth = 50
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDescontos.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.DGDescontos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescontos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDescontos.Size = New System.Drawing.Size(225, 144)
        Me.DGDescontos.TabIndex = 0
        Me.DGDescontos.UseInternalPaging = False
        '
        'dgtTipoDesconto
        '
        Me.dgtTipoDesconto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtTipoDesconto.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtTipoDesconto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoDesconto.HeaderText = "Tipo"
        Me.dgtTipoDesconto.MinimumWidth = 110
        Me.dgtTipoDesconto.Name = "dgtTipoDesconto"
        Me.dgtTipoDesconto.ReadOnly = True
        Me.dgtTipoDesconto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTipoDesconto.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTipoDesconto.Width = 139
        '
        'dgtValorDesconto
        '
        Me.dgtValorDesconto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.NullValue = Nothing
        DataGridViewCellStyle32.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtValorDesconto.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtValorDesconto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorDesconto.HeaderText = "Valor"
        Me.dgtValorDesconto.Name = "dgtValorDesconto"
        Me.dgtValorDesconto.ReadOnly = True
        Me.dgtValorDesconto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorDesconto.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtValorDesconto.Width = 70
        '
        'DGAbonos
        '
        Me.DGAbonos.AllowDrag = False
        Me.DGAbonos.AllowUserToAddRows = False
        Me.DGAbonos.AllowUserToDeleteRows = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.DGAbonos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAbonos.BackgroundColor = System.Drawing.Color.White
        Me.DGAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAbonos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle39.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.DGAbonos.ColumnHeadersHeight = 26
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubrica, Me.dgtDesignacao, Me.dgtValorInicialAbono, Me.dgtValorAbono, DataGridViewTextBoxColumn1})
        Me.DGAbonos.ItemsPerPage = 30
        Me.DGAbonos.Location = New System.Drawing.Point(4, 137)
        Me.DGAbonos.Name = "DGAbonos"
        Me.DGAbonos.ReadOnly = True
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.Size = New System.Drawing.Size(387, 144)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle45.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle45.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle45.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgtRubrica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica.HeaderText = "Rubrica"
        Me.dgtRubrica.MinimumWidth = 10
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        Me.dgtRubrica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtRubrica.Width = 80
        '
        'dgtDesignacao
        '
        Me.dgtDesignacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle49.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle49.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle49.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDesignacao.DefaultCellStyle = DataGridViewCellStyle49
        Me.dgtDesignacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesignacao.HeaderText = "Designação"
        Me.dgtDesignacao.Name = "dgtDesignacao"
        Me.dgtDesignacao.ReadOnly = True
        Me.dgtDesignacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesignacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDesignacao.Width = 180
        '
        'dgtValorInicialAbono
        '
        Me.dgtValorInicialAbono.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle50.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        DataGridViewCellStyle50.Format = "N2"
        DataGridViewCellStyle50.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle50.NullValue = Nothing
        Me.dgtValorInicialAbono.DefaultCellStyle = DataGridViewCellStyle50
        Me.dgtValorInicialAbono.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorInicialAbono.HeaderText = "Inicial"
        Me.dgtValorInicialAbono.Name = "dgtValorInicialAbono"
        Me.dgtValorInicialAbono.ReadOnly = True
        Me.dgtValorInicialAbono.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorInicialAbono.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtValorInicialAbono.Width = 55
        '
        'dgtValorAbono
        '
        Me.dgtValorAbono.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtValorAbono.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtValorAbono.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorAbono.HeaderText = "Valor"
        Me.dgtValorAbono.MinimumWidth = 50
        Me.dgtValorAbono.Name = "dgtValorAbono"
        Me.dgtValorAbono.ReadOnly = True
        Me.dgtValorAbono.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValorAbono.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtValorAbono.Width = 60
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.Panel4.Controls.Add(Me.btAplicarTaxa)
        Me.Panel4.Controls.Add(Me.lbTaxaAplicada)
        Me.Panel4.Controls.Add(Label12)
        Me.Panel4.Controls.Add(Me.txtValorTotal_Abonos)
        Me.Panel4.Controls.Add(Me.txtValorTotal_Descontos)
        Me.Panel4.Controls.Add(Label13)
        Me.Panel4.Location = New System.Drawing.Point(4, 286)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(620, 23)
        Me.Panel4.TabIndex = 0
        '
        'btAplicarTaxa
        '
        Me.btAplicarTaxa.BackColor = System.Drawing.Color.White
        Me.btAplicarTaxa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAplicarTaxa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAplicarTaxa.Location = New System.Drawing.Point(2, 1)
        Me.btAplicarTaxa.Name = "btAplicarTaxa"
        Me.btAplicarTaxa.Size = New System.Drawing.Size(217, 22)
        Me.btAplicarTaxa.TabIndex = 2
        Me.btAplicarTaxa.Text = "%"
        Me.ToolTip1.SetToolTip(Me.btAplicarTaxa, "Aplicar taxa de Redução Salarial")
        Me.btAplicarTaxa.Visible = False
        '
        'txtValorTotal_Abonos
        '
        Me.txtValorTotal_Abonos.AllowDrag = False
        Me.txtValorTotal_Abonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtValorTotal_Abonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_Abonos.CustomStyle = "Masked"
        Me.txtValorTotal_Abonos.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_Abonos.Location = New System.Drawing.Point(300, 0)
        Me.txtValorTotal_Abonos.Name = "txtValorTotal_Abonos"
        Me.txtValorTotal_Abonos.ReadOnly = True
        Me.txtValorTotal_Abonos.Size = New System.Drawing.Size(71, 20)
        Me.txtValorTotal_Abonos.TabIndex = 1
        Me.txtValorTotal_Abonos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal_Descontos
        '
        Me.txtValorTotal_Descontos.AllowDrag = False
        Me.txtValorTotal_Descontos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtValorTotal_Descontos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal_Descontos.CustomStyle = "Masked"
        Me.txtValorTotal_Descontos.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal_Descontos.Location = New System.Drawing.Point(537, 0)
        Me.txtValorTotal_Descontos.Name = "txtValorTotal_Descontos"
        Me.txtValorTotal_Descontos.ReadOnly = True
        Me.txtValorTotal_Descontos.Size = New System.Drawing.Size(71, 20)
        Me.txtValorTotal_Descontos.TabIndex = 1
        Me.txtValorTotal_Descontos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'btSetembro
        '
        Me.btSetembro.BackColor = System.Drawing.Color.Orange
        Me.btSetembro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSetembro.ForeColor = System.Drawing.Color.White
        Me.btSetembro.Location = New System.Drawing.Point(4, 113)
        Me.btSetembro.Name = "btSetembro"
        Me.btSetembro.Size = New System.Drawing.Size(82, 25)
        Me.btSetembro.TabIndex = 2
        Me.btSetembro.Text = "Deslocação"
        Me.ToolTip1.SetToolTip(Me.btSetembro, "Vencimentos com abono de Deslocação")
        Me.btSetembro.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btSetembro)
        Me.Panel6.Controls.Add(GroupBox2)
        Me.Panel6.Controls.Add(Me.btNovoAbono)
        Me.Panel6.Controls.Add(Me.DGDescontos)
        Me.Panel6.Controls.Add(Me.btRecalcularDescontos)
        Me.Panel6.Controls.Add(GroupBox3)
        Me.Panel6.Controls.Add(Me.DGAbonos)
        Me.Panel6.Controls.Add(Me.Panel4)
        Me.Panel6.Controls.Add(GroupBox1)
        Me.Panel6.Controls.Add(Me.btApagarDesconto)
        Me.Panel6.Controls.Add(Label10)
        Me.Panel6.Controls.Add(Me.btNovoDesconto)
        Me.Panel6.Controls.Add(Label11)
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(628, 414)
        Me.Panel6.TabIndex = 1
        '
        'TabVencimento
        '
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(632, 418)
        GroupBox1.ResumeLayout(False)
        CType(Me.pictAlerta, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox3.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        CType(Me.DGDescontos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
