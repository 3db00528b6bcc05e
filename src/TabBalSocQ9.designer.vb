Partial Class TabBalSocQ9
    Inherits InovarMais.Core.Web.UserControlBase

    'NOTE: The following procedure is required by the Windows GUI Designer
    'It can be modified using the GUI Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label18 = New Gizmox.WebGUI.Forms.Label()
        Me.Label17 = New Gizmox.WebGUI.Forms.Label()
        Me.Label16 = New Gizmox.WebGUI.Forms.Label()
        Me.Label12 = New Gizmox.WebGUI.Forms.Label()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.lblNumeroRegistos = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCargoGrupoCarreira = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_Morte = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_Morte = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_ReformaAposentaco = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_ReformaAposentacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_LimiteIdade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_LimiteIdade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_ConclusaoSemSucesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_ConclusaoSemSucesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_CessacaoMutuoAcordo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_CessacaoMutuoAcordo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_Exoneracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_Exoneracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_PenaDisciplinarExpulsiva = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_PenaDisciplinarExpulsiva = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_MobilidadeInterna = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_MobilidadeInterna = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_Cedencia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_Cedencia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_ComissaoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_ComissaoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_Outros = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_Outros = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_23 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_24 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_25 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_26 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_27 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_28 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtM_Total = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtF_Total = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtDespedimentoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDespedimentoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMorteM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMorteF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMobilidadeM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMobilidadeF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtCedenciaM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtOutrasM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtCedenciaF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtOutrasF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtExtincaoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtExtincaoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtColetivoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtColetivoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDenunciaF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDenunciaM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtResolucaoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtResolucaoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtRevogacaoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtRevogacaoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtConclusaoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtConclusaoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtIdadeF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtIdadeM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtReformaF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtReformaM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtCaducidadeF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtCaducidadeM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 20
        '
        'Panel1
        '
        Panel1.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        Panel1.Controls.Add(Me.Label18)
        Panel1.Controls.Add(Me.Label17)
        Panel1.Controls.Add(Me.Label16)
        Panel1.Controls.Add(Me.Label12)
        Panel1.Controls.Add(Me.Label11)
        Panel1.Controls.Add(Me.Label6)
        Panel1.Controls.Add(Me.Label7)
        Panel1.Controls.Add(Me.Label10)
        Panel1.Controls.Add(Me.Label9)
        Panel1.Controls.Add(Me.Label8)
        Panel1.Controls.Add(Me.Label5)
        Panel1.Controls.Add(Me.Label4)
        Panel1.Controls.Add(Me.Label2)
        Panel1.Controls.Add(Me.Label1)
        Panel1.Controls.Add(Me.lblNumeroRegistos)
        Panel1.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Panel1.Location = New System.Drawing.Point(5, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(982, 51)
        Panel1.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label18.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(624, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 45)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "DESP. COLETIVO"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label17.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(574, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 45)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "DESPED. P/ INADAPT."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label16.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(224, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 45)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "CADUC."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(874, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 45)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "TOTAL"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(824, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 45)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "OUTRAS SITUAÇ."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(674, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 45)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "DESP. EXT. POSTO"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(474, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 45)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "RESOL. A PEDIDO DO TRABAL."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(774, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 45)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "CEDÊNCIA"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(724, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 45)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "MOBILID. INTERNA"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(524, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 45)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "DENÚNCIA"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(424, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 45)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "REVOG. POR MÚTUO ACORDO"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(374, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 45)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "CONCL. S/SUC. PERÍODO EXP."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(324, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 45)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "LIMITE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "IDADE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(274, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 45)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "REFORMA/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "APOSENT."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumeroRegistos
        '
        Me.lblNumeroRegistos.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblNumeroRegistos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblNumeroRegistos.Font = New System.Drawing.Font("Tahoma", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroRegistos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNumeroRegistos.Location = New System.Drawing.Point(174, 6)
        Me.lblNumeroRegistos.Name = "lblNumeroRegistos"
        Me.lblNumeroRegistos.Size = New System.Drawing.Size(50, 45)
        Me.lblNumeroRegistos.TabIndex = 2
        Me.lblNumeroRegistos.Text = "MORTE"
        Me.lblNumeroRegistos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewTextBoxColumn5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn5.HeaderText = " "
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.ReadOnly = true
        DataGridViewTextBoxColumn5.Width = 20
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(74, 4)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(84, 23)
        Label15.TabIndex = 0
        Label15.Text = "TOTAL"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        Me.TableLayoutPanel2.Controls.Add(Panel1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DGPessoal, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 2)
        Me.TableLayoutPanel2.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 51!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(992, 365)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = false
        Me.DGPessoal.AllowUserToAddRows = false
        Me.DGPessoal.AllowUserToDeleteRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = CType(4, Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGPessoal.ColumnHeadersHeight = 26
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCargoGrupoCarreira, Me.dgtM_Morte, Me.dgtF_Morte, Me.dgtM_ReformaAposentaco, Me.dgtF_ReformaAposentacao, Me.dgtM_LimiteIdade, Me.dgtF_LimiteIdade, Me.dgtM_ConclusaoSemSucesso, Me.dgtF_ConclusaoSemSucesso, Me.dgtM_CessacaoMutuoAcordo, Me.dgtF_CessacaoMutuoAcordo, Me.dgtM_Exoneracao, Me.dgtF_Exoneracao, Me.dgtM_PenaDisciplinarExpulsiva, Me.dgtF_PenaDisciplinarExpulsiva, Me.dgtM_MobilidadeInterna, Me.dgtF_MobilidadeInterna, Me.dgtM_Cedencia, Me.dgtF_Cedencia, Me.dgtM_ComissaoServico, Me.dgtF_ComissaoServico, Me.dgtM_Outros, Me.dgtF_Outros, Me.dgtM_23, Me.dgtF_24, Me.dgtM_25, Me.dgtF_26, Me.dgtM_27, Me.dgtF_28, Me.dgtM_Total, Me.dgtF_Total, Me.dgtTotal, DataGridViewTextBoxColumn5})
        Me.DGPessoal.Location = New System.Drawing.Point(5, 51)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = true
        Me.DGPessoal.RowHeadersVisible = false
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.SelectionMode = CType(2, Gizmox.WebGUI.Forms.DataGridViewSelectionMode)
        Me.DGPessoal.Size = New System.Drawing.Size(982, 284)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = false
        '
        'dgtCargoGrupoCarreira
        '
        Me.dgtCargoGrupoCarreira.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.dgtCargoGrupoCarreira.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtCargoGrupoCarreira.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargoGrupoCarreira.HeaderText = "Grupo/Cargo"
        Me.dgtCargoGrupoCarreira.Name = "dgtCargoGrupoCarreira"
        Me.dgtCargoGrupoCarreira.ReadOnly = true
        Me.dgtCargoGrupoCarreira.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargoGrupoCarreira.Width = 175
        '
        'dgtM_Morte
        '
        Me.dgtM_Morte.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_Morte.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtM_Morte.HeaderText = "M"
        Me.dgtM_Morte.Name = "dgtM_Morte"
        Me.dgtM_Morte.ReadOnly = true
        Me.dgtM_Morte.Width = 25
        '
        'dgtF_Morte
        '
        Me.dgtF_Morte.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_Morte.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtF_Morte.HeaderText = "F"
        Me.dgtF_Morte.Name = "dgtF_Morte"
        Me.dgtF_Morte.ReadOnly = true
        Me.dgtF_Morte.Width = 25
        '
        'dgtM_ReformaAposentaco
        '
        Me.dgtM_ReformaAposentaco.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_ReformaAposentaco.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtM_ReformaAposentaco.HeaderText = "M"
        Me.dgtM_ReformaAposentaco.Name = "dgtM_ReformaAposentaco"
        Me.dgtM_ReformaAposentaco.ReadOnly = true
        Me.dgtM_ReformaAposentaco.Width = 25
        '
        'dgtF_ReformaAposentacao
        '
        Me.dgtF_ReformaAposentacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_ReformaAposentacao.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtF_ReformaAposentacao.HeaderText = "F"
        Me.dgtF_ReformaAposentacao.Name = "dgtF_ReformaAposentacao"
        Me.dgtF_ReformaAposentacao.ReadOnly = true
        Me.dgtF_ReformaAposentacao.Width = 25
        '
        'dgtM_LimiteIdade
        '
        Me.dgtM_LimiteIdade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_LimiteIdade.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtM_LimiteIdade.HeaderText = "M"
        Me.dgtM_LimiteIdade.Name = "dgtM_LimiteIdade"
        Me.dgtM_LimiteIdade.ReadOnly = true
        Me.dgtM_LimiteIdade.Width = 25
        '
        'dgtF_LimiteIdade
        '
        Me.dgtF_LimiteIdade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_LimiteIdade.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtF_LimiteIdade.HeaderText = "F"
        Me.dgtF_LimiteIdade.Name = "dgtF_LimiteIdade"
        Me.dgtF_LimiteIdade.ReadOnly = true
        Me.dgtF_LimiteIdade.Width = 25
        '
        'dgtM_ConclusaoSemSucesso
        '
        Me.dgtM_ConclusaoSemSucesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_ConclusaoSemSucesso.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtM_ConclusaoSemSucesso.HeaderText = "M"
        Me.dgtM_ConclusaoSemSucesso.Name = "dgtM_ConclusaoSemSucesso"
        Me.dgtM_ConclusaoSemSucesso.ReadOnly = true
        Me.dgtM_ConclusaoSemSucesso.Width = 25
        '
        'dgtF_ConclusaoSemSucesso
        '
        Me.dgtF_ConclusaoSemSucesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_ConclusaoSemSucesso.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtF_ConclusaoSemSucesso.HeaderText = "F"
        Me.dgtF_ConclusaoSemSucesso.Name = "dgtF_ConclusaoSemSucesso"
        Me.dgtF_ConclusaoSemSucesso.ReadOnly = true
        Me.dgtF_ConclusaoSemSucesso.Width = 25
        '
        'dgtM_CessacaoMutuoAcordo
        '
        Me.dgtM_CessacaoMutuoAcordo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_CessacaoMutuoAcordo.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtM_CessacaoMutuoAcordo.HeaderText = "M"
        Me.dgtM_CessacaoMutuoAcordo.Name = "dgtM_CessacaoMutuoAcordo"
        Me.dgtM_CessacaoMutuoAcordo.ReadOnly = true
        Me.dgtM_CessacaoMutuoAcordo.Width = 25
        '
        'dgtF_CessacaoMutuoAcordo
        '
        Me.dgtF_CessacaoMutuoAcordo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_CessacaoMutuoAcordo.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtF_CessacaoMutuoAcordo.HeaderText = "F"
        Me.dgtF_CessacaoMutuoAcordo.Name = "dgtF_CessacaoMutuoAcordo"
        Me.dgtF_CessacaoMutuoAcordo.ReadOnly = true
        Me.dgtF_CessacaoMutuoAcordo.Width = 25
        '
        'dgtM_Exoneracao
        '
        Me.dgtM_Exoneracao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_Exoneracao.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtM_Exoneracao.HeaderText = "M"
        Me.dgtM_Exoneracao.Name = "dgtM_Exoneracao"
        Me.dgtM_Exoneracao.ReadOnly = true
        Me.dgtM_Exoneracao.Width = 25
        '
        'dgtF_Exoneracao
        '
        Me.dgtF_Exoneracao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_Exoneracao.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtF_Exoneracao.HeaderText = "F"
        Me.dgtF_Exoneracao.Name = "dgtF_Exoneracao"
        Me.dgtF_Exoneracao.ReadOnly = true
        Me.dgtF_Exoneracao.Width = 25
        '
        'dgtM_PenaDisciplinarExpulsiva
        '
        Me.dgtM_PenaDisciplinarExpulsiva.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_PenaDisciplinarExpulsiva.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtM_PenaDisciplinarExpulsiva.HeaderText = "M"
        Me.dgtM_PenaDisciplinarExpulsiva.Name = "dgtM_PenaDisciplinarExpulsiva"
        Me.dgtM_PenaDisciplinarExpulsiva.ReadOnly = true
        Me.dgtM_PenaDisciplinarExpulsiva.Width = 25
        '
        'dgtF_PenaDisciplinarExpulsiva
        '
        Me.dgtF_PenaDisciplinarExpulsiva.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_PenaDisciplinarExpulsiva.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtF_PenaDisciplinarExpulsiva.HeaderText = "F"
        Me.dgtF_PenaDisciplinarExpulsiva.Name = "dgtF_PenaDisciplinarExpulsiva"
        Me.dgtF_PenaDisciplinarExpulsiva.ReadOnly = true
        Me.dgtF_PenaDisciplinarExpulsiva.Width = 25
        '
        'dgtM_MobilidadeInterna
        '
        Me.dgtM_MobilidadeInterna.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_MobilidadeInterna.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtM_MobilidadeInterna.HeaderText = "M"
        Me.dgtM_MobilidadeInterna.Name = "dgtM_MobilidadeInterna"
        Me.dgtM_MobilidadeInterna.ReadOnly = true
        Me.dgtM_MobilidadeInterna.Width = 25
        '
        'dgtF_MobilidadeInterna
        '
        Me.dgtF_MobilidadeInterna.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_MobilidadeInterna.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtF_MobilidadeInterna.HeaderText = "F"
        Me.dgtF_MobilidadeInterna.Name = "dgtF_MobilidadeInterna"
        Me.dgtF_MobilidadeInterna.ReadOnly = true
        Me.dgtF_MobilidadeInterna.Width = 25
        '
        'dgtM_Cedencia
        '
        Me.dgtM_Cedencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_Cedencia.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtM_Cedencia.HeaderText = "M"
        Me.dgtM_Cedencia.Name = "dgtM_Cedencia"
        Me.dgtM_Cedencia.ReadOnly = true
        Me.dgtM_Cedencia.Width = 25
        '
        'dgtF_Cedencia
        '
        Me.dgtF_Cedencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_Cedencia.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtF_Cedencia.HeaderText = "F"
        Me.dgtF_Cedencia.Name = "dgtF_Cedencia"
        Me.dgtF_Cedencia.ReadOnly = true
        Me.dgtF_Cedencia.Width = 25
        '
        'dgtM_ComissaoServico
        '
        Me.dgtM_ComissaoServico.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_ComissaoServico.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtM_ComissaoServico.HeaderText = "M"
        Me.dgtM_ComissaoServico.Name = "dgtM_ComissaoServico"
        Me.dgtM_ComissaoServico.ReadOnly = true
        Me.dgtM_ComissaoServico.Width = 25
        '
        'dgtF_ComissaoServico
        '
        Me.dgtF_ComissaoServico.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_ComissaoServico.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtF_ComissaoServico.HeaderText = "F"
        Me.dgtF_ComissaoServico.Name = "dgtF_ComissaoServico"
        Me.dgtF_ComissaoServico.ReadOnly = true
        Me.dgtF_ComissaoServico.Width = 25
        '
        'dgtM_Outros
        '
        Me.dgtM_Outros.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_Outros.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtM_Outros.HeaderText = "M"
        Me.dgtM_Outros.Name = "dgtM_Outros"
        Me.dgtM_Outros.ReadOnly = true
        Me.dgtM_Outros.Width = 25
        '
        'dgtF_Outros
        '
        Me.dgtF_Outros.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_Outros.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtF_Outros.HeaderText = "F"
        Me.dgtF_Outros.Name = "dgtF_Outros"
        Me.dgtF_Outros.ReadOnly = true
        Me.dgtF_Outros.Width = 25
        '
        'dgtM_23
        '
        Me.dgtM_23.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_23.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtM_23.HeaderText = "M"
        Me.dgtM_23.Name = "dgtM_23"
        Me.dgtM_23.ReadOnly = true
        Me.dgtM_23.Width = 25
        '
        'dgtF_24
        '
        Me.dgtF_24.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_24.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgtF_24.HeaderText = "F"
        Me.dgtF_24.Name = "dgtF_24"
        Me.dgtF_24.ReadOnly = true
        Me.dgtF_24.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtF_24.Width = 25
        '
        'dgtM_25
        '
        Me.dgtM_25.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_25.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgtM_25.HeaderText = "M"
        Me.dgtM_25.Name = "dgtM_25"
        Me.dgtM_25.ReadOnly = true
        Me.dgtM_25.Width = 25
        '
        'dgtF_26
        '
        Me.dgtF_26.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_26.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtF_26.HeaderText = "F"
        Me.dgtF_26.Name = "dgtF_26"
        Me.dgtF_26.ReadOnly = true
        Me.dgtF_26.Width = 25
        '
        'dgtM_27
        '
        Me.dgtM_27.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_27.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtM_27.HeaderText = "M"
        Me.dgtM_27.Name = "dgtM_27"
        Me.dgtM_27.ReadOnly = true
        Me.dgtM_27.Width = 25
        '
        'dgtF_28
        '
        Me.dgtF_28.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_28.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtF_28.HeaderText = "F"
        Me.dgtF_28.Name = "dgtF_28"
        Me.dgtF_28.ReadOnly = true
        Me.dgtF_28.Width = 25
        '
        'dgtM_Total
        '
        Me.dgtM_Total.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtM_Total.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgtM_Total.HeaderText = "M"
        Me.dgtM_Total.Name = "dgtM_Total"
        Me.dgtM_Total.ReadOnly = true
        Me.dgtM_Total.Width = 32
        '
        'dgtF_Total
        '
        Me.dgtF_Total.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtF_Total.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgtF_Total.HeaderText = "F"
        Me.dgtF_Total.Name = "dgtF_Total"
        Me.dgtF_Total.ReadOnly = true
        Me.dgtF_Total.Width = 32
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = true
        Me.dgtTotal.Width = 40
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btExcel)
        Me.Panel2.Controls.Add(Me.txtDespedimentoM)
        Me.Panel2.Controls.Add(Me.txtDespedimentoF)
        Me.Panel2.Controls.Add(Me.txtMorteM)
        Me.Panel2.Controls.Add(Me.txtMorteF)
        Me.Panel2.Controls.Add(Label15)
        Me.Panel2.Controls.Add(Me.txtMobilidadeM)
        Me.Panel2.Controls.Add(Me.txtMobilidadeF)
        Me.Panel2.Controls.Add(Me.txtCedenciaM)
        Me.Panel2.Controls.Add(Me.txtOutrasM)
        Me.Panel2.Controls.Add(Me.txtCedenciaF)
        Me.Panel2.Controls.Add(Me.txtOutrasF)
        Me.Panel2.Controls.Add(Me.txtTotalM)
        Me.Panel2.Controls.Add(Me.txtTotalF)
        Me.Panel2.Controls.Add(Me.txtTotal)
        Me.Panel2.Controls.Add(Me.txtExtincaoF)
        Me.Panel2.Controls.Add(Me.txtExtincaoM)
        Me.Panel2.Controls.Add(Me.txtColetivoF)
        Me.Panel2.Controls.Add(Me.txtColetivoM)
        Me.Panel2.Controls.Add(Me.txtDenunciaF)
        Me.Panel2.Controls.Add(Me.txtDenunciaM)
        Me.Panel2.Controls.Add(Me.txtResolucaoF)
        Me.Panel2.Controls.Add(Me.txtResolucaoM)
        Me.Panel2.Controls.Add(Me.txtRevogacaoF)
        Me.Panel2.Controls.Add(Me.txtRevogacaoM)
        Me.Panel2.Controls.Add(Me.txtConclusaoF)
        Me.Panel2.Controls.Add(Me.txtConclusaoM)
        Me.Panel2.Controls.Add(Me.txtIdadeF)
        Me.Panel2.Controls.Add(Me.txtIdadeM)
        Me.Panel2.Controls.Add(Me.txtReformaF)
        Me.Panel2.Controls.Add(Me.txtReformaM)
        Me.Panel2.Controls.Add(Me.txtCaducidadeF)
        Me.Panel2.Controls.Add(Me.txtCaducidadeM)
        Me.Panel2.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Me.Panel2.Location = New System.Drawing.Point(5, 335)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 30)
        Me.Panel2.TabIndex = 0
        '
        'txtDespedimentoM
        '
        Me.txtDespedimentoM.AllowDrag = false
        Me.txtDespedimentoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDespedimentoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDespedimentoM.CustomStyle = "Masked"
        Me.txtDespedimentoM.Enabled = false
        Me.txtDespedimentoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtDespedimentoM.Location = New System.Drawing.Point(571, 6)
        Me.txtDespedimentoM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDespedimentoM.Name = "txtDespedimentoM"
        Me.txtDespedimentoM.ReadOnly = true
        Me.txtDespedimentoM.Size = New System.Drawing.Size(25, 20)
        Me.txtDespedimentoM.TabIndex = 1
        Me.txtDespedimentoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDespedimentoF
        '
        Me.txtDespedimentoF.AllowDrag = false
        Me.txtDespedimentoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDespedimentoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDespedimentoF.CustomStyle = "Masked"
        Me.txtDespedimentoF.Enabled = false
        Me.txtDespedimentoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtDespedimentoF.Location = New System.Drawing.Point(596, 6)
        Me.txtDespedimentoF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDespedimentoF.Name = "txtDespedimentoF"
        Me.txtDespedimentoF.ReadOnly = true
        Me.txtDespedimentoF.Size = New System.Drawing.Size(25, 20)
        Me.txtDespedimentoF.TabIndex = 1
        Me.txtDespedimentoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMorteM
        '
        Me.txtMorteM.AllowDrag = false
        Me.txtMorteM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMorteM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMorteM.CustomStyle = "Masked"
        Me.txtMorteM.Enabled = false
        Me.txtMorteM.ForeColor = System.Drawing.Color.DimGray
        Me.txtMorteM.Location = New System.Drawing.Point(175, 6)
        Me.txtMorteM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMorteM.Name = "txtMorteM"
        Me.txtMorteM.ReadOnly = true
        Me.txtMorteM.Size = New System.Drawing.Size(25, 20)
        Me.txtMorteM.TabIndex = 1
        Me.txtMorteM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMorteF
        '
        Me.txtMorteF.AllowDrag = false
        Me.txtMorteF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMorteF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMorteF.CustomStyle = "Masked"
        Me.txtMorteF.Enabled = false
        Me.txtMorteF.ForeColor = System.Drawing.Color.DimGray
        Me.txtMorteF.Location = New System.Drawing.Point(199, 6)
        Me.txtMorteF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMorteF.Name = "txtMorteF"
        Me.txtMorteF.ReadOnly = true
        Me.txtMorteF.Size = New System.Drawing.Size(25, 20)
        Me.txtMorteF.TabIndex = 1
        Me.txtMorteF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMobilidadeM
        '
        Me.txtMobilidadeM.AllowDrag = false
        Me.txtMobilidadeM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMobilidadeM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMobilidadeM.CustomStyle = "Masked"
        Me.txtMobilidadeM.Enabled = false
        Me.txtMobilidadeM.ForeColor = System.Drawing.Color.DimGray
        Me.txtMobilidadeM.Location = New System.Drawing.Point(721, 6)
        Me.txtMobilidadeM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMobilidadeM.Name = "txtMobilidadeM"
        Me.txtMobilidadeM.ReadOnly = true
        Me.txtMobilidadeM.Size = New System.Drawing.Size(25, 20)
        Me.txtMobilidadeM.TabIndex = 1
        Me.txtMobilidadeM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMobilidadeF
        '
        Me.txtMobilidadeF.AllowDrag = false
        Me.txtMobilidadeF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMobilidadeF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMobilidadeF.CustomStyle = "Masked"
        Me.txtMobilidadeF.Enabled = false
        Me.txtMobilidadeF.ForeColor = System.Drawing.Color.DimGray
        Me.txtMobilidadeF.Location = New System.Drawing.Point(746, 6)
        Me.txtMobilidadeF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMobilidadeF.Name = "txtMobilidadeF"
        Me.txtMobilidadeF.ReadOnly = true
        Me.txtMobilidadeF.Size = New System.Drawing.Size(25, 20)
        Me.txtMobilidadeF.TabIndex = 1
        Me.txtMobilidadeF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCedenciaM
        '
        Me.txtCedenciaM.AllowDrag = false
        Me.txtCedenciaM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCedenciaM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCedenciaM.CustomStyle = "Masked"
        Me.txtCedenciaM.Enabled = false
        Me.txtCedenciaM.ForeColor = System.Drawing.Color.DimGray
        Me.txtCedenciaM.Location = New System.Drawing.Point(771, 6)
        Me.txtCedenciaM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCedenciaM.Name = "txtCedenciaM"
        Me.txtCedenciaM.ReadOnly = true
        Me.txtCedenciaM.Size = New System.Drawing.Size(25, 20)
        Me.txtCedenciaM.TabIndex = 1
        Me.txtCedenciaM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtOutrasM
        '
        Me.txtOutrasM.AllowDrag = false
        Me.txtOutrasM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtOutrasM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtOutrasM.CustomStyle = "Masked"
        Me.txtOutrasM.Enabled = false
        Me.txtOutrasM.ForeColor = System.Drawing.Color.DimGray
        Me.txtOutrasM.Location = New System.Drawing.Point(821, 6)
        Me.txtOutrasM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtOutrasM.Name = "txtOutrasM"
        Me.txtOutrasM.ReadOnly = true
        Me.txtOutrasM.Size = New System.Drawing.Size(25, 20)
        Me.txtOutrasM.TabIndex = 1
        Me.txtOutrasM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCedenciaF
        '
        Me.txtCedenciaF.AllowDrag = false
        Me.txtCedenciaF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCedenciaF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCedenciaF.CustomStyle = "Masked"
        Me.txtCedenciaF.Enabled = false
        Me.txtCedenciaF.ForeColor = System.Drawing.Color.DimGray
        Me.txtCedenciaF.Location = New System.Drawing.Point(796, 6)
        Me.txtCedenciaF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCedenciaF.Name = "txtCedenciaF"
        Me.txtCedenciaF.ReadOnly = true
        Me.txtCedenciaF.Size = New System.Drawing.Size(25, 20)
        Me.txtCedenciaF.TabIndex = 1
        Me.txtCedenciaF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtOutrasF
        '
        Me.txtOutrasF.AllowDrag = false
        Me.txtOutrasF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtOutrasF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtOutrasF.CustomStyle = "Masked"
        Me.txtOutrasF.Enabled = false
        Me.txtOutrasF.ForeColor = System.Drawing.Color.DimGray
        Me.txtOutrasF.Location = New System.Drawing.Point(846, 6)
        Me.txtOutrasF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtOutrasF.Name = "txtOutrasF"
        Me.txtOutrasF.ReadOnly = true
        Me.txtOutrasF.Size = New System.Drawing.Size(25, 20)
        Me.txtOutrasF.TabIndex = 1
        Me.txtOutrasF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalM
        '
        Me.txtTotalM.AllowDrag = false
        Me.txtTotalM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalM.CustomStyle = "Masked"
        Me.txtTotalM.Enabled = false
        Me.txtTotalM.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalM.Location = New System.Drawing.Point(871, 6)
        Me.txtTotalM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalM.Name = "txtTotalM"
        Me.txtTotalM.ReadOnly = true
        Me.txtTotalM.Size = New System.Drawing.Size(32, 20)
        Me.txtTotalM.TabIndex = 1
        Me.txtTotalM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalF
        '
        Me.txtTotalF.AllowDrag = false
        Me.txtTotalF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalF.CustomStyle = "Masked"
        Me.txtTotalF.Enabled = false
        Me.txtTotalF.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalF.Location = New System.Drawing.Point(903, 6)
        Me.txtTotalF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalF.Name = "txtTotalF"
        Me.txtTotalF.ReadOnly = true
        Me.txtTotalF.Size = New System.Drawing.Size(32, 20)
        Me.txtTotalF.TabIndex = 1
        Me.txtTotalF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotal
        '
        Me.txtTotal.AllowDrag = false
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CustomStyle = "Masked"
        Me.txtTotal.Enabled = false
        Me.txtTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal.Location = New System.Drawing.Point(935, 6)
        Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = true
        Me.txtTotal.Size = New System.Drawing.Size(40, 20)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtExtincaoF
        '
        Me.txtExtincaoF.AllowDrag = false
        Me.txtExtincaoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtExtincaoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtExtincaoF.CustomStyle = "Masked"
        Me.txtExtincaoF.Enabled = false
        Me.txtExtincaoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtExtincaoF.Location = New System.Drawing.Point(696, 6)
        Me.txtExtincaoF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtExtincaoF.Name = "txtExtincaoF"
        Me.txtExtincaoF.ReadOnly = true
        Me.txtExtincaoF.Size = New System.Drawing.Size(25, 20)
        Me.txtExtincaoF.TabIndex = 1
        Me.txtExtincaoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtExtincaoM
        '
        Me.txtExtincaoM.AllowDrag = false
        Me.txtExtincaoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtExtincaoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtExtincaoM.CustomStyle = "Masked"
        Me.txtExtincaoM.Enabled = false
        Me.txtExtincaoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtExtincaoM.Location = New System.Drawing.Point(671, 6)
        Me.txtExtincaoM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtExtincaoM.Name = "txtExtincaoM"
        Me.txtExtincaoM.ReadOnly = true
        Me.txtExtincaoM.Size = New System.Drawing.Size(25, 20)
        Me.txtExtincaoM.TabIndex = 1
        Me.txtExtincaoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtColetivoF
        '
        Me.txtColetivoF.AllowDrag = false
        Me.txtColetivoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtColetivoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtColetivoF.CustomStyle = "Masked"
        Me.txtColetivoF.Enabled = false
        Me.txtColetivoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtColetivoF.Location = New System.Drawing.Point(646, 6)
        Me.txtColetivoF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtColetivoF.Name = "txtColetivoF"
        Me.txtColetivoF.ReadOnly = true
        Me.txtColetivoF.Size = New System.Drawing.Size(25, 20)
        Me.txtColetivoF.TabIndex = 1
        Me.txtColetivoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtColetivoM
        '
        Me.txtColetivoM.AllowDrag = false
        Me.txtColetivoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtColetivoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtColetivoM.CustomStyle = "Masked"
        Me.txtColetivoM.Enabled = false
        Me.txtColetivoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtColetivoM.Location = New System.Drawing.Point(621, 6)
        Me.txtColetivoM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtColetivoM.Name = "txtColetivoM"
        Me.txtColetivoM.ReadOnly = true
        Me.txtColetivoM.Size = New System.Drawing.Size(25, 20)
        Me.txtColetivoM.TabIndex = 1
        Me.txtColetivoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDenunciaF
        '
        Me.txtDenunciaF.AllowDrag = false
        Me.txtDenunciaF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDenunciaF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDenunciaF.CustomStyle = "Masked"
        Me.txtDenunciaF.Enabled = false
        Me.txtDenunciaF.ForeColor = System.Drawing.Color.DimGray
        Me.txtDenunciaF.Location = New System.Drawing.Point(546, 6)
        Me.txtDenunciaF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDenunciaF.Name = "txtDenunciaF"
        Me.txtDenunciaF.ReadOnly = true
        Me.txtDenunciaF.Size = New System.Drawing.Size(25, 20)
        Me.txtDenunciaF.TabIndex = 1
        Me.txtDenunciaF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDenunciaM
        '
        Me.txtDenunciaM.AllowDrag = false
        Me.txtDenunciaM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDenunciaM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDenunciaM.CustomStyle = "Masked"
        Me.txtDenunciaM.Enabled = false
        Me.txtDenunciaM.ForeColor = System.Drawing.Color.DimGray
        Me.txtDenunciaM.Location = New System.Drawing.Point(521, 6)
        Me.txtDenunciaM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDenunciaM.Name = "txtDenunciaM"
        Me.txtDenunciaM.ReadOnly = true
        Me.txtDenunciaM.Size = New System.Drawing.Size(25, 20)
        Me.txtDenunciaM.TabIndex = 1
        Me.txtDenunciaM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtResolucaoF
        '
        Me.txtResolucaoF.AllowDrag = false
        Me.txtResolucaoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtResolucaoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtResolucaoF.CustomStyle = "Masked"
        Me.txtResolucaoF.Enabled = false
        Me.txtResolucaoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtResolucaoF.Location = New System.Drawing.Point(496, 6)
        Me.txtResolucaoF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtResolucaoF.Name = "txtResolucaoF"
        Me.txtResolucaoF.ReadOnly = true
        Me.txtResolucaoF.Size = New System.Drawing.Size(25, 20)
        Me.txtResolucaoF.TabIndex = 1
        Me.txtResolucaoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtResolucaoM
        '
        Me.txtResolucaoM.AllowDrag = false
        Me.txtResolucaoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtResolucaoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtResolucaoM.CustomStyle = "Masked"
        Me.txtResolucaoM.Enabled = false
        Me.txtResolucaoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtResolucaoM.Location = New System.Drawing.Point(471, 6)
        Me.txtResolucaoM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtResolucaoM.Name = "txtResolucaoM"
        Me.txtResolucaoM.ReadOnly = true
        Me.txtResolucaoM.Size = New System.Drawing.Size(25, 20)
        Me.txtResolucaoM.TabIndex = 1
        Me.txtResolucaoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtRevogacaoF
        '
        Me.txtRevogacaoF.AllowDrag = false
        Me.txtRevogacaoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRevogacaoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRevogacaoF.CustomStyle = "Masked"
        Me.txtRevogacaoF.Enabled = false
        Me.txtRevogacaoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtRevogacaoF.Location = New System.Drawing.Point(446, 6)
        Me.txtRevogacaoF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRevogacaoF.Name = "txtRevogacaoF"
        Me.txtRevogacaoF.ReadOnly = true
        Me.txtRevogacaoF.Size = New System.Drawing.Size(25, 20)
        Me.txtRevogacaoF.TabIndex = 1
        Me.txtRevogacaoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtRevogacaoM
        '
        Me.txtRevogacaoM.AllowDrag = false
        Me.txtRevogacaoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRevogacaoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRevogacaoM.CustomStyle = "Masked"
        Me.txtRevogacaoM.Enabled = false
        Me.txtRevogacaoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtRevogacaoM.Location = New System.Drawing.Point(421, 6)
        Me.txtRevogacaoM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRevogacaoM.Name = "txtRevogacaoM"
        Me.txtRevogacaoM.ReadOnly = true
        Me.txtRevogacaoM.Size = New System.Drawing.Size(25, 20)
        Me.txtRevogacaoM.TabIndex = 1
        Me.txtRevogacaoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtConclusaoF
        '
        Me.txtConclusaoF.AllowDrag = false
        Me.txtConclusaoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtConclusaoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtConclusaoF.CustomStyle = "Masked"
        Me.txtConclusaoF.Enabled = false
        Me.txtConclusaoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtConclusaoF.Location = New System.Drawing.Point(396, 6)
        Me.txtConclusaoF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtConclusaoF.Name = "txtConclusaoF"
        Me.txtConclusaoF.ReadOnly = true
        Me.txtConclusaoF.Size = New System.Drawing.Size(25, 20)
        Me.txtConclusaoF.TabIndex = 1
        Me.txtConclusaoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtConclusaoM
        '
        Me.txtConclusaoM.AllowDrag = false
        Me.txtConclusaoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtConclusaoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtConclusaoM.CustomStyle = "Masked"
        Me.txtConclusaoM.Enabled = false
        Me.txtConclusaoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtConclusaoM.Location = New System.Drawing.Point(371, 6)
        Me.txtConclusaoM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtConclusaoM.Name = "txtConclusaoM"
        Me.txtConclusaoM.ReadOnly = true
        Me.txtConclusaoM.Size = New System.Drawing.Size(25, 20)
        Me.txtConclusaoM.TabIndex = 1
        Me.txtConclusaoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtIdadeF
        '
        Me.txtIdadeF.AllowDrag = false
        Me.txtIdadeF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIdadeF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIdadeF.CustomStyle = "Masked"
        Me.txtIdadeF.Enabled = false
        Me.txtIdadeF.ForeColor = System.Drawing.Color.DimGray
        Me.txtIdadeF.Location = New System.Drawing.Point(346, 6)
        Me.txtIdadeF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIdadeF.Name = "txtIdadeF"
        Me.txtIdadeF.ReadOnly = true
        Me.txtIdadeF.Size = New System.Drawing.Size(25, 20)
        Me.txtIdadeF.TabIndex = 1
        Me.txtIdadeF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtIdadeM
        '
        Me.txtIdadeM.AllowDrag = false
        Me.txtIdadeM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIdadeM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIdadeM.CustomStyle = "Masked"
        Me.txtIdadeM.Enabled = false
        Me.txtIdadeM.ForeColor = System.Drawing.Color.DimGray
        Me.txtIdadeM.Location = New System.Drawing.Point(321, 6)
        Me.txtIdadeM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIdadeM.Name = "txtIdadeM"
        Me.txtIdadeM.ReadOnly = true
        Me.txtIdadeM.Size = New System.Drawing.Size(25, 20)
        Me.txtIdadeM.TabIndex = 1
        Me.txtIdadeM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtReformaF
        '
        Me.txtReformaF.AllowDrag = false
        Me.txtReformaF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReformaF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReformaF.CustomStyle = "Masked"
        Me.txtReformaF.Enabled = false
        Me.txtReformaF.ForeColor = System.Drawing.Color.DimGray
        Me.txtReformaF.Location = New System.Drawing.Point(296, 6)
        Me.txtReformaF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtReformaF.Name = "txtReformaF"
        Me.txtReformaF.ReadOnly = true
        Me.txtReformaF.Size = New System.Drawing.Size(25, 20)
        Me.txtReformaF.TabIndex = 1
        Me.txtReformaF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtReformaM
        '
        Me.txtReformaM.AllowDrag = false
        Me.txtReformaM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReformaM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReformaM.CustomStyle = "Masked"
        Me.txtReformaM.Enabled = false
        Me.txtReformaM.ForeColor = System.Drawing.Color.DimGray
        Me.txtReformaM.Location = New System.Drawing.Point(272, 6)
        Me.txtReformaM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtReformaM.Name = "txtReformaM"
        Me.txtReformaM.ReadOnly = true
        Me.txtReformaM.Size = New System.Drawing.Size(25, 20)
        Me.txtReformaM.TabIndex = 1
        Me.txtReformaM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCaducidadeF
        '
        Me.txtCaducidadeF.AllowDrag = false
        Me.txtCaducidadeF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCaducidadeF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCaducidadeF.CustomStyle = "Masked"
        Me.txtCaducidadeF.Enabled = false
        Me.txtCaducidadeF.ForeColor = System.Drawing.Color.DimGray
        Me.txtCaducidadeF.Location = New System.Drawing.Point(248, 6)
        Me.txtCaducidadeF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCaducidadeF.Name = "txtCaducidadeF"
        Me.txtCaducidadeF.ReadOnly = true
        Me.txtCaducidadeF.Size = New System.Drawing.Size(25, 20)
        Me.txtCaducidadeF.TabIndex = 1
        Me.txtCaducidadeF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCaducidadeM
        '
        Me.txtCaducidadeM.AllowDrag = false
        Me.txtCaducidadeM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCaducidadeM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCaducidadeM.CustomStyle = "Masked"
        Me.txtCaducidadeM.Enabled = false
        Me.txtCaducidadeM.ForeColor = System.Drawing.Color.DimGray
        Me.txtCaducidadeM.Location = New System.Drawing.Point(224, 6)
        Me.txtCaducidadeM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCaducidadeM.Name = "txtCaducidadeM"
        Me.txtCaducidadeM.ReadOnly = true
        Me.txtCaducidadeM.Size = New System.Drawing.Size(25, 20)
        Me.txtCaducidadeM.TabIndex = 1
        Me.txtCaducidadeM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(454, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 40)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CONCLUSÃO S/SUCESSO DO PERÍODO EXPERIMENTAL"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btExcel
        '
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(1, 2)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'TabBalSocQ9
        '
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Size = New System.Drawing.Size(992, 365)
        Panel1.ResumeLayout(false)
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel2.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

End Class
