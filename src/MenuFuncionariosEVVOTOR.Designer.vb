<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuFuncionariosEVVOTOR
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtDataFim = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btListagemFaltas = New Gizmox.WebGUI.Forms.Button()
        Me.txtDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.chkNaoAtivos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAtualizaFaltasNormal = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.lblTotalFuncionarios = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalFuncionariosAte = New Gizmox.WebGUI.Forms.Label()
        Me.btListagemFunc = New Gizmox.WebGUI.Forms.Button()
        Me.DGFuncionarios = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumMunicipio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtExpImp = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label()
        Me.btLigacaoFaltasLORRIRIA = New Gizmox.WebGUI.Forms.Button()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'txtDataFim
        '
        Me.txtDataFim.AllowDrag = False
        Me.txtDataFim.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataFim.CustomStyle = "Masked"
        Me.txtDataFim.Location = New System.Drawing.Point(146, 29)
        Me.txtDataFim.Mask = "##-##-####"
        Me.txtDataFim.Name = "txtDataFim"
        Me.txtDataFim.Size = New System.Drawing.Size(69, 20)
        Me.txtDataFim.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataFim, "Data Limite para listagem de Faltas")
        '
        'btListagemFaltas
        '
        Me.btListagemFaltas.BackColor = System.Drawing.Color.White
        Me.btListagemFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemFaltas.Location = New System.Drawing.Point(220, 26)
        Me.btListagemFaltas.Name = "btListagemFaltas"
        Me.btListagemFaltas.Size = New System.Drawing.Size(52, 25)
        Me.btListagemFaltas.TabIndex = 0
        Me.btListagemFaltas.Text = "Gerar"
        Me.ToolTip1.SetToolTip(Me.btListagemFaltas, "Listagem de Faltas até á data")
        '
        'txtDataInicio
        '
        Me.txtDataInicio.AllowDrag = False
        Me.txtDataInicio.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataInicio.CustomStyle = "Masked"
        Me.txtDataInicio.Location = New System.Drawing.Point(32, 29)
        Me.txtDataInicio.Mask = "##-##-####"
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.Size = New System.Drawing.Size(69, 20)
        Me.txtDataInicio.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataInicio, "Data Limite para listagem de Faltas")
        '
        'chkNaoAtivos
        '
        Me.chkNaoAtivos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoAtivos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkNaoAtivos.Location = New System.Drawing.Point(11, 8)
        Me.chkNaoAtivos.Name = "chkNaoAtivos"
        Me.chkNaoAtivos.Size = New System.Drawing.Size(307, 20)
        Me.chkNaoAtivos.TabIndex = 1
        Me.chkNaoAtivos.Text = "Incluir funcionários inativos"
        Me.ToolTip1.SetToolTip(Me.chkNaoAtivos, "Incluir funcionários inativos")
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(494, 52)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(20, 15)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar Todos")
        '
        'chkAtualizaFaltasNormal
        '
        Me.chkAtualizaFaltasNormal.Checked = True
        Me.chkAtualizaFaltasNormal.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkAtualizaFaltasNormal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtualizaFaltasNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAtualizaFaltasNormal.Location = New System.Drawing.Point(6, 54)
        Me.chkAtualizaFaltasNormal.Name = "chkAtualizaFaltasNormal"
        Me.chkAtualizaFaltasNormal.Size = New System.Drawing.Size(191, 17)
        Me.chkAtualizaFaltasNormal.TabIndex = 1
        Me.chkAtualizaFaltasNormal.Text = "Assinalar faltas como exportadas"
        Me.ToolTip1.SetToolTip(Me.chkAtualizaFaltasNormal, "Assinalar as faltas como tendo sido exportadas para o municipio")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btListagemFunc)
        Me.Panel1.Controls.Add(Me.chkTodos)
        Me.Panel1.Controls.Add(Me.DGFuncionarios)
        Me.Panel1.Controls.Add(Me.chkNaoAtivos)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(826, 465)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btLigacaoFaltasLORRIRIA)
        Me.GroupBox1.Controls.Add(Me.chkAtualizaFaltasNormal)
        Me.GroupBox1.Controls.Add(Me.txtDataInicio)
        Me.GroupBox1.Controls.Add(Me.txtDataFim)
        Me.GroupBox1.Controls.Add(Me.lblTotalFuncionarios)
        Me.GroupBox1.Controls.Add(Me.lblTotalFuncionariosAte)
        Me.GroupBox1.Controls.Add(Me.btListagemFaltas)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(541, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(277, 125)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Listagem de faltas : "
        '
        'lblTotalFuncionarios
        '
        Me.lblTotalFuncionarios.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblTotalFuncionarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFuncionarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalFuncionarios.Location = New System.Drawing.Point(3, 22)
        Me.lblTotalFuncionarios.Name = "lblTotalFuncionarios"
        Me.lblTotalFuncionarios.Size = New System.Drawing.Size(26, 32)
        Me.lblTotalFuncionarios.TabIndex = 0
        Me.lblTotalFuncionarios.Text = "De"
        Me.lblTotalFuncionarios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalFuncionariosAte
        '
        Me.lblTotalFuncionariosAte.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblTotalFuncionariosAte.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFuncionariosAte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalFuncionariosAte.Location = New System.Drawing.Point(104, 22)
        Me.lblTotalFuncionariosAte.Name = "lblTotalFuncionariosAte"
        Me.lblTotalFuncionariosAte.Size = New System.Drawing.Size(39, 32)
        Me.lblTotalFuncionariosAte.TabIndex = 0
        Me.lblTotalFuncionariosAte.Text = "Até"
        Me.lblTotalFuncionariosAte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btListagemFunc
        '
        Me.btListagemFunc.BackColor = System.Drawing.Color.White
        Me.btListagemFunc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemFunc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemFunc.Location = New System.Drawing.Point(547, 42)
        Me.btListagemFunc.Name = "btListagemFunc"
        Me.btListagemFunc.Size = New System.Drawing.Size(271, 25)
        Me.btListagemFunc.TabIndex = 0
        Me.btListagemFunc.Text = "Gerar ficheiros de funcionários"
        '
        'DGFuncionarios
        '
        Me.DGFuncionarios.AllowDrag = False
        Me.DGFuncionarios.AllowUserToAddRows = False
        Me.DGFuncionarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFuncionarios.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGFuncionarios.BackgroundColor = System.Drawing.Color.White
        Me.DGFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGFuncionarios.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGFuncionarios.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGFuncionarios.ColumnHeadersHeight = 26
        Me.DGFuncionarios.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNumMunicipio, Me.dgtNome, Me.dgtExpImp})
        Me.DGFuncionarios.DisableNavigation = True
        Me.DGFuncionarios.ItemsPerPage = 17
        Me.DGFuncionarios.Location = New System.Drawing.Point(6, 43)
        Me.DGFuncionarios.MultiSelect = False
        Me.DGFuncionarios.Name = "DGFuncionarios"
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGFuncionarios.RowHeadersVisible = False
        Me.DGFuncionarios.RowHeadersWidth = 50
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGFuncionarios.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGFuncionarios.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFuncionarios.Size = New System.Drawing.Size(531, 378)
        Me.DGFuncionarios.TabIndex = 0
        Me.DGFuncionarios.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Width = 70
        '
        'dgtNumMunicipio
        '
        Me.dgtNumMunicipio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumMunicipio.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtNumMunicipio.HeaderText = "Nº Municip."
        Me.dgtNumMunicipio.Name = "dgtNumMunicipio"
        Me.dgtNumMunicipio.ReadOnly = True
        Me.dgtNumMunicipio.ToolTipText = "Número de funcionário no municipio"
        Me.dgtNumMunicipio.Width = 80
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Funcionário"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.Width = 280
        '
        'dgtExpImp
        '
        Me.dgtExpImp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtExpImp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtExpImp.HeaderText = "Exportar"
        Me.dgtExpImp.Name = "dgtExpImp"
        Me.dgtExpImp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtExpImp.Width = 80
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(5, 430)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(419, 23)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btLigacaoFaltasLORRIRIA
        '
        Me.btLigacaoFaltasLORRIRIA.BackColor = System.Drawing.Color.White
        Me.btLigacaoFaltasLORRIRIA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLigacaoFaltasLORRIRIA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btLigacaoFaltasLORRIRIA.Location = New System.Drawing.Point(146, 94)
        Me.btLigacaoFaltasLORRIRIA.Name = "btLigacaoFaltasLORRIRIA"
        Me.btLigacaoFaltasLORRIRIA.Size = New System.Drawing.Size(126, 26)
        Me.btLigacaoFaltasLORRIRIA.TabIndex = 0
        Me.btLigacaoFaltasLORRIRIA.Text = "Códigos de faltas"
        Me.ToolTip1.SetToolTip(Me.btLigacaoFaltasLORRIRIA, "Tabela de equivalência de faltas com LORRIRIA")
        '
        'MenuFuncionariosEVVOTOR
        '
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(0, -30)
        Me.Size = New System.Drawing.Size(826, 465)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btListagemFaltas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtDataFim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataInicio As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lblTotalFuncionariosAte As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalFuncionarios As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DGFuncionarios As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtExpImp As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkNaoAtivos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btListagemFunc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtNumMunicipio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkAtualizaFaltasNormal As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btLigacaoFaltasLORRIRIA As Gizmox.WebGUI.Forms.Button

End Class
