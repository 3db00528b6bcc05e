<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EscolherGuiasDescontos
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
        Dim lblCodigoServico As Gizmox.WebGUI.Forms.Label
        Dim DataDescontoLabel As Gizmox.WebGUI.Forms.Label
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
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkJuntarADSE = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkListagemFolhasSeparadas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGDescricaoGuias = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroGuia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescricao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtImp = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtEmail = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtAnexosEmail = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEmailEnviado = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.dgt = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtCodigoServico = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkCGATransferencia = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkWord = New Gizmox.WebGUI.Forms.CheckBox()
        Me.dtpDataEntrega = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.btCPFAE = New Gizmox.WebGUI.Forms.Button()
        lblCodigoServico = New Gizmox.WebGUI.Forms.Label()
        DataDescontoLabel = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGDescricaoGuias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodigoServico
        '
        lblCodigoServico.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCodigoServico.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblCodigoServico.Location = New Global.System.Drawing.Point(8, 362)
        lblCodigoServico.Name = "lblCodigoServico"
        lblCodigoServico.Size = New Global.System.Drawing.Size(242, 18)
        lblCodigoServico.TabIndex = 0
        lblCodigoServico.Text = "Código do Serviço (para efeitos da CPME)"
        lblCodigoServico.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataDescontoLabel
        '
        DataDescontoLabel.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataDescontoLabel.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataDescontoLabel.Location = New Global.System.Drawing.Point(8, 481)
        DataDescontoLabel.Name = "Label1"
        DataDescontoLabel.Size = New Global.System.Drawing.Size(150, 18)
        DataDescontoLabel.TabIndex = 0
        DataDescontoLabel.Text = "Data da Guia de Entrega"
        DataDescontoLabel.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        '
        'btImprimir
        '
        Me.btImprimir.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btImprimir.BackColor = Global.System.Drawing.Color.White
        Me.btImprimir.CustomTemplate = "BtImprime_Style"
        Me.btImprimir.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImprimir.Location = New Global.System.Drawing.Point(552, 477)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New Global.System.Drawing.Size(23, 25)
        Me.btImprimir.TabIndex = 0
        Me.btImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImprimir, "Imprimir")
        '
        'chkJuntarADSE
        '
        Me.chkJuntarADSE.CheckAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        Me.chkJuntarADSE.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJuntarADSE.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkJuntarADSE.Location = New Global.System.Drawing.Point(6, 389)
        Me.chkJuntarADSE.Name = "chkJuntarADSE"
        Me.chkJuntarADSE.Size = New Global.System.Drawing.Size(260, 18)
        Me.chkJuntarADSE.TabIndex = 3
        Me.chkJuntarADSE.Text = "Juntar Listagem Pessoal ADSE e ADSE(F)"
        Me.ToolTip1.SetToolTip(Me.chkJuntarADSE, "Juntar na mesma listagem de funcionários/docentes os descontos ADSE e ADSE(F)")
        '
        'chkListagemFolhasSeparadas
        '
        Me.chkListagemFolhasSeparadas.CheckAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        Me.chkListagemFolhasSeparadas.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListagemFolhasSeparadas.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkListagemFolhasSeparadas.Location = New Global.System.Drawing.Point(6, 457)
        Me.chkListagemFolhasSeparadas.Name = "chkListagemFolhasSeparadas"
        Me.chkListagemFolhasSeparadas.Size = New Global.System.Drawing.Size(259, 18)
        Me.chkListagemFolhasSeparadas.TabIndex = 3
        Me.chkListagemFolhasSeparadas.Text = "Listagens Funcionários Folhas Separadas"
        Me.ToolTip1.SetToolTip(Me.chkListagemFolhasSeparadas, "Imprimir a Listagem dos Funcionários em Folhas Individuais")
        '
        'DGDescricaoGuias
        '
        Me.DGDescricaoGuias.AllowDrag = False
        Me.DGDescricaoGuias.AllowUserToAddRows = False
        Me.DGDescricaoGuias.AllowUserToResizeColumns = False
        Me.DGDescricaoGuias.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = Global.System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle16.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoGuias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.DGDescricaoGuias.BackgroundColor = Global.System.Drawing.Color.White
        Me.DGDescricaoGuias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.DGDescricaoGuias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGDescricaoGuias.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = Global.System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle17.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.SelectionBackColor = Global.System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = Global.System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescricaoGuias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGDescricaoGuias.ColumnHeadersHeight = 26
        Me.DGDescricaoGuias.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroGuia, Me.dgtDescricao, Me.dgtValor, Me.dgtImp, Me.dgtEmail, Me.dgtAnexosEmail, Me.dgtEmailEnviado, Me.dgt})
        Me.DGDescricaoGuias.Location = New Global.System.Drawing.Point(11, 9)
        Me.DGDescricaoGuias.Name = "DGDescricaoGuias"
        Me.DGDescricaoGuias.RowHeadersVisible = False
        Me.DGDescricaoGuias.RowHeadersWidth = 50
        DataGridViewCellStyle18.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = Global.System.Drawing.Color.DimGray
        DataGridViewCellStyle18.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.SelectionBackColor = Global.System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = Global.System.Drawing.Color.DimGray
        Me.DGDescricaoGuias.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DGDescricaoGuias.RowTemplate.DefaultCellStyle.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoGuias.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDescricaoGuias.Size = New Global.System.Drawing.Size(564, 345)
        Me.DGDescricaoGuias.TabIndex = 0
        Me.DGDescricaoGuias.UseInternalPaging = False
        '
        'dgtNumeroGuia
        '
        Me.dgtNumeroGuia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroGuia.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtNumeroGuia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroGuia.HeaderText = "N.º Guia"
        Me.dgtNumeroGuia.Name = "dgtNumeroGuia"
        Me.dgtNumeroGuia.ReadOnly = True
        Me.dgtNumeroGuia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroGuia.Width = 57
        '
        'dgtDescricao
        '
        Me.dgtDescricao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescricao.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtDescricao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescricao.HeaderText = "Descrição"
        Me.dgtDescricao.Name = "dgtDescricao"
        Me.dgtDescricao.ReadOnly = True
        Me.dgtDescricao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescricao.Width = 256
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor.Width = 70
        '
        'dgtImp
        '
        Me.dgtImp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.NullValue = CType(False, Object)
        Me.dgtImp.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtImp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtImp.HeaderText = "I"
        Me.dgtImp.Name = "dgtImp"
        Me.dgtImp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtImp.ToolTipText = "Imprimir"
        Me.dgtImp.Width = 40
        '
        'dgtEmail
        '
        Me.dgtEmail.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.NullValue = CType(False, Object)
        Me.dgtEmail.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtEmail.HeaderText = "E"
        Me.dgtEmail.Name = "dgtEmail"
        Me.dgtEmail.ToolTipText = "Enviar por Email"
        Me.dgtEmail.Width = 40
        '
        'dgtAnexosEmail
        '
        Me.dgtAnexosEmail.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnexosEmail.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtAnexosEmail.HeaderText = "A. E."
        Me.dgtAnexosEmail.Name = "dgtAnexosEmail"
        Me.dgtAnexosEmail.ReadOnly = True
        Me.dgtAnexosEmail.ToolTipText = "Anexos do email"
        Me.dgtAnexosEmail.Width = 50
        '
        'dgtEmailEnviado
        '
        Me.dgtEmailEnviado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.NullValue = Nothing
        Me.dgtEmailEnviado.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtEmailEnviado.HeaderText = " "
        Me.dgtEmailEnviado.Name = "dgtEmailEnviado"
        Me.dgtEmailEnviado.ReadOnly = True
        Me.dgtEmailEnviado.ToolTipText = "Emails enviados"
        Me.dgtEmailEnviado.Width = 30
        '
        'dgt
        '
        Me.dgt.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgt.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgt.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt.HeaderText = " "
        Me.dgt.Name = "dgt"
        Me.dgt.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt.Width = 10
        '
        'txtCodigoServico
        '
        Me.txtCodigoServico.AllowDrag = False
        Me.txtCodigoServico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtCodigoServico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoServico.ForeColor = Global.System.Drawing.Color.DimGray
        Me.txtCodigoServico.Location = New Global.System.Drawing.Point(252, 363)
        Me.txtCodigoServico.MaxLength = 50
        Me.txtCodigoServico.Name = "txtCodigoServico"
        Me.txtCodigoServico.Size = New Global.System.Drawing.Size(116, 20)
        Me.txtCodigoServico.TabIndex = 0
        Me.txtCodigoServico.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'chkCGATransferencia
        '
        Me.chkCGATransferencia.CheckAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        Me.chkCGATransferencia.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCGATransferencia.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkCGATransferencia.Location = New Global.System.Drawing.Point(5, 413)
        Me.chkCGATransferencia.Name = "chkCGATransferencia"
        Me.chkCGATransferencia.Size = New Global.System.Drawing.Size(260, 18)
        Me.chkCGATransferencia.TabIndex = 3
        Me.chkCGATransferencia.Text = "Guia CGA por Transferência Bancária"
        '
        'chkWord
        '
        Me.chkWord.CheckAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        Me.chkWord.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWord.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkWord.Location = New Global.System.Drawing.Point(5, 435)
        Me.chkWord.Name = "chkWord"
        Me.chkWord.Size = New Global.System.Drawing.Size(260, 18)
        Me.chkWord.TabIndex = 3
        Me.chkWord.Text = "Gerar as Guias em Word"
        '
        'dtpDataEntrega
        '
        Me.dtpDataEntrega.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.dtpDataEntrega.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataEntrega.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataEntrega.ForeColor = Global.System.Drawing.Color.DimGray
        Me.dtpDataEntrega.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpDataEntrega.Location = New Global.System.Drawing.Point(175, 481)
        Me.dtpDataEntrega.Name = "dtpDataEntrega"
        Me.dtpDataEntrega.Size = New Global.System.Drawing.Size(90, 20)
        Me.dtpDataEntrega.TabIndex = 7
        '
        'btCPFAE
        '
        Me.btCPFAE.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btCPFAE.BackColor = Global.System.Drawing.Color.White
        Me.btCPFAE.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCPFAE.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btCPFAE.Location = New Global.System.Drawing.Point(451, 361)
        Me.btCPFAE.Name = "btCPFAE"
        Me.btCPFAE.Size = New Global.System.Drawing.Size(124, 25)
        Me.btCPFAE.TabIndex = 0
        Me.btCPFAE.Text = "Ficheiro CPFAE"
        Me.ToolTip1.SetToolTip(Me.btCPFAE, "Gerar ficheiro excel para o Cofre de Previdência dos Funcionários e Agentes do Es" & _
        "tado ")
        Me.btCPFAE.Visible = False
        '
        'EscolherGuiasDescontos
        '
        Me.BackColor = Global.System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btCPFAE)
        Me.Controls.Add(Me.btImprimir)
        Me.Controls.Add(Me.dtpDataEntrega)
        Me.Controls.Add(DataDescontoLabel)
        Me.Controls.Add(Me.chkListagemFolhasSeparadas)
        Me.Controls.Add(Me.chkJuntarADSE)
        Me.Controls.Add(Me.chkWord)
        Me.Controls.Add(Me.chkCGATransferencia)
        Me.Controls.Add(Me.txtCodigoServico)
        Me.Controls.Add(lblCodigoServico)
        Me.Controls.Add(Me.DGDescricaoGuias)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New Global.System.Drawing.Size(587, 508)
        Me.Text = "SELECIONAR DADOS PARA A IMPRESSÃO"
        CType(Me.DGDescricaoGuias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGDescricaoGuias As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroGuia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescricao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtImp As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents txtCodigoServico As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkCGATransferencia As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkWord As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkJuntarADSE As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkListagemFolhasSeparadas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dtpDataEntrega As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents dgtEmail As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtEmailEnviado As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents dgtAnexosEmail As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btCPFAE As Gizmox.WebGUI.Forms.Button
End Class
