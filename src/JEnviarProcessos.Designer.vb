<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEnviarProcessos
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btOk = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkInativo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtCodigoMISI = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscolaMISI = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtPesquisarProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGListaProfessores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocumento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtExpImp = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.chkPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPND = New Gizmox.WebGUI.Forms.CheckBox()
        Me.pnlFuncionarios = New Gizmox.WebGUI.Forms.Panel()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.dgtChkDocumentos = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFuncionarios.SuspendLayout()
        Me.SuspendLayout()
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.CustomTemplate = "BtOkVerde_Style"
        Me.btOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btOk.Location = New System.Drawing.Point(519, 407)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(23, 25)
        Me.btOk.TabIndex = 0
        Me.btOk.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.btOk, "Exportar Registos")
        '
        'chkInativo
        '
        Me.chkInativo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInativo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkInativo.Location = New System.Drawing.Point(424, 7)
        Me.chkInativo.Name = "chkInativo"
        Me.chkInativo.Size = New System.Drawing.Size(81, 24)
        Me.chkInativo.TabIndex = 1
        Me.chkInativo.Text = "Inativos"
        Me.ToolTip1.SetToolTip(Me.chkInativo, "Pessoal Inativo")
        Me.chkInativo.Visible = False
        '
        'txtCodigoMISI
        '
        Me.txtCodigoMISI.AllowDrag = False
        Me.txtCodigoMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.DarkGray, System.Drawing.Color))
        Me.txtCodigoMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoMISI.Location = New System.Drawing.Point(9, 29)
        Me.txtCodigoMISI.MaxLength = 7
        Me.txtCodigoMISI.Name = "txtCodigoMISI"
        Me.txtCodigoMISI.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigoMISI.TabIndex = 1
        Me.txtCodigoMISI.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoMISI, "Click em ""Enter"", depois de escrever, para pesquisar")
        '
        'txtEscolaMISI
        '
        Me.txtEscolaMISI.AllowDrag = False
        Me.txtEscolaMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.DarkGray, System.Drawing.Color))
        Me.txtEscolaMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscolaMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txtEscolaMISI.Location = New System.Drawing.Point(92, 29)
        Me.txtEscolaMISI.MaxLength = 128
        Me.txtEscolaMISI.Name = "txtEscolaMISI"
        Me.txtEscolaMISI.Size = New System.Drawing.Size(458, 20)
        Me.txtEscolaMISI.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtEscolaMISI, "Click em ""Enter"", depois de escrever, para pesquisar")
        '
        'txtPesquisarProcesso
        '
        Me.txtPesquisarProcesso.AllowDrag = False
        Me.txtPesquisarProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.DarkGray, System.Drawing.Color))
        Me.txtPesquisarProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPesquisarProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtPesquisarProcesso.Location = New System.Drawing.Point(6, 7)
        Me.txtPesquisarProcesso.MaxLength = 32767
        Me.txtPesquisarProcesso.Name = "txtPesquisarProcesso"
        Me.txtPesquisarProcesso.Size = New System.Drawing.Size(195, 20)
        Me.txtPesquisarProcesso.TabIndex = 1
        Me.txtPesquisarProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPesquisarProcesso, "Pesquisar processo ou nome (Click em ""Enter"", depois de escrever, para pesquisar)")
        '
        'DGListaProfessores
        '
        Me.DGListaProfessores.AllowDrag = False
        Me.DGListaProfessores.AllowUserToAddRows = False
        Me.DGListaProfessores.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaProfessores.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.MintCream, System.Drawing.Color))
        Me.DGListaProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaProfessores.ColumnHeadersHeight = 26
        Me.DGListaProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocumento, Me.dgtExpImp, Me.dgtChkDocumentos})
        Me.DGListaProfessores.DisableNavigation = True
        Me.DGListaProfessores.ItemsPerPage = 50
        Me.DGListaProfessores.Location = New System.Drawing.Point(6, 31)
        Me.DGListaProfessores.MultiSelect = False
        Me.DGListaProfessores.Name = "DGListaProfessores"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaProfessores.RowHeadersVisible = False
        Me.DGListaProfessores.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGListaProfessores.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaProfessores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaProfessores.Size = New System.Drawing.Size(538, 275)
        Me.DGListaProfessores.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 80
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'dgtDocumento
        '
        Me.dgtDocumento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocumento.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDocumento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocumento.HeaderText = "Doc."
        Me.dgtDocumento.Name = "dgtDocumento"
        Me.dgtDocumento.ReadOnly = True
        Me.dgtDocumento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDocumento.Width = 51
        '
        'dgtExpImp
        '
        Me.dgtExpImp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtExpImp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtExpImp.HeaderText = "Exp."
        Me.dgtExpImp.Name = "dgtExpImp"
        Me.dgtExpImp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtExpImp.Width = 50
        '
        'chkPD
        '
        Me.chkPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPD.Location = New System.Drawing.Point(217, 6)
        Me.chkPD.Name = "chkPD"
        Me.chkPD.Size = New System.Drawing.Size(89, 24)
        Me.chkPD.TabIndex = 1
        Me.chkPD.Text = "Docentes"
        '
        'chkPND
        '
        Me.chkPND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPND.Location = New System.Drawing.Point(310, 7)
        Me.chkPND.Name = "chkPND"
        Me.chkPND.Size = New System.Drawing.Size(108, 24)
        Me.chkPND.TabIndex = 1
        Me.chkPND.Text = "Não Docentes"
        '
        'pnlFuncionarios
        '
        Me.pnlFuncionarios.Controls.Add(Me.txtPesquisarProcesso)
        Me.pnlFuncionarios.Controls.Add(Me.txtObservacoes)
        Me.pnlFuncionarios.Controls.Add(Me.Label1)
        Me.pnlFuncionarios.Controls.Add(Me.chkPD)
        Me.pnlFuncionarios.Controls.Add(Me.btOk)
        Me.pnlFuncionarios.Controls.Add(Me.DGListaProfessores)
        Me.pnlFuncionarios.Controls.Add(Me.chkInativo)
        Me.pnlFuncionarios.Controls.Add(Me.chkPND)
        Me.pnlFuncionarios.Location = New System.Drawing.Point(9, 63)
        Me.pnlFuncionarios.Name = "pnlFuncionarios"
        Me.pnlFuncionarios.Size = New System.Drawing.Size(547, 436)
        Me.pnlFuncionarios.TabIndex = 2
        Me.pnlFuncionarios.Visible = False
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.DarkGray, System.Drawing.Color))
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(8, 329)
        Me.txtObservacoes.MaxLength = 500
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(504, 103)
        Me.txtObservacoes.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 311)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Observações"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Escola de destino (código MISI ou nome da escola/agrupamento) :"
        '
        'dgtChkDocumentos
        '
        Me.dgtChkDocumentos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtChkDocumentos.HeaderText = "Anexos"
        Me.dgtChkDocumentos.Name = "dgtChkDocumentos"
        Me.dgtChkDocumentos.ToolTipText = "Enviar anexos do menu ""Documentos"""
        Me.dgtChkDocumentos.Width = 55
        '
        'JEnviarProcessos
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)), System.Drawing.Color))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtEscolaMISI)
        Me.Controls.Add(Me.txtCodigoMISI)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlFuncionarios)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(562, 504)
        Me.Text = "ENVIO DE PROCESSOS"
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFuncionarios.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGListaProfessores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocumento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtExpImp As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkPD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPND As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btOk As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkInativo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents pnlFuncionarios As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtCodigoMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscolaMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtPesquisarProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtChkDocumentos As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
