<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JExportaSige3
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblPrefixo As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPND = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFoto = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TxtNumeroProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGListaProfessores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNif = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocumento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtckbExportar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.txtPrefixoSigeD = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtPrefixoSigeND = New Gizmox.WebGUI.Forms.TextBox()
        lblPrefixo = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPrefixo
        '
        lblPrefixo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblPrefixo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPrefixo.Location = New System.Drawing.Point(12, 39)
        lblPrefixo.Name = "lblPrefixo"
        lblPrefixo.Size = New System.Drawing.Size(354, 18)
        lblPrefixo.TabIndex = 0
        lblPrefixo.Text = "Prefixo de Número de Processo Para o SIGE (Doc. / Não Doc.)"
        lblPrefixo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtOk_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(573, 411)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Validar")
        '
        'chkPD
        '
        Me.chkPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPD.Location = New System.Drawing.Point(485, 37)
        Me.chkPD.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPD.Name = "chkPD"
        Me.chkPD.Size = New System.Drawing.Size(32, 24)
        Me.chkPD.TabIndex = 1
        Me.chkPD.Text = "D"
        Me.ToolTip1.SetToolTip(Me.chkPD, "Mostrar apenas Docentes")
        '
        'chkPND
        '
        Me.chkPND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPND.Location = New System.Drawing.Point(517, 37)
        Me.chkPND.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkPND.Name = "chkPND"
        Me.chkPND.Size = New System.Drawing.Size(41, 24)
        Me.chkPND.TabIndex = 1
        Me.chkPND.Text = "ND"
        Me.ToolTip1.SetToolTip(Me.chkPND, "Mostrar apenas Não Docentes")
        '
        'chkTodos
        '
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(564, 37)
        Me.chkTodos.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(20, 24)
        Me.chkTodos.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Marcar/Desmarcar Todos")
        '
        'chkFoto
        '
        Me.chkFoto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFoto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFoto.Location = New System.Drawing.Point(9, 410)
        Me.chkFoto.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkFoto.Name = "chkFoto"
        Me.chkFoto.Size = New System.Drawing.Size(344, 24)
        Me.chkFoto.TabIndex = 1
        Me.chkFoto.Text = "Atualizar Fotos (no SIGE)"
        Me.ToolTip1.SetToolTip(Me.chkFoto, "Atualizar Fotos")
        '
        'TxtNumeroProcesso
        '
        Me.TxtNumeroProcesso.AllowDrag = False
        Me.TxtNumeroProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtNumeroProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtNumeroProcesso.ForeColor = System.Drawing.Color.Gray
        Me.TxtNumeroProcesso.Location = New System.Drawing.Point(71, 12)
        Me.TxtNumeroProcesso.Name = "TxtNumeroProcesso"
        Me.TxtNumeroProcesso.Size = New System.Drawing.Size(272, 20)
        Me.TxtNumeroProcesso.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TxtNumeroProcesso, "Procurar por número de processo, NIF, BI ou nome")
        '
        'DGListaProfessores
        '
        Me.DGListaProfessores.AllowDrag = False
        Me.DGListaProfessores.AllowUserToAddRows = False
        Me.DGListaProfessores.AllowUserToDeleteRows = False
        Me.DGListaProfessores.AllowUserToResizeColumns = False
        Me.DGListaProfessores.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaProfessores.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGListaProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaProfessores.ColumnHeadersHeight = 26
        Me.DGListaProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtNif, Me.dgtDocumento, Me.dgtckbExportar})
        Me.DGListaProfessores.DisableNavigation = True
        Me.DGListaProfessores.Location = New System.Drawing.Point(9, 61)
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
        Me.DGListaProfessores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaProfessores.Size = New System.Drawing.Size(585, 345)
        Me.DGListaProfessores.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 60
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 310
        '
        'dgtNif
        '
        Me.dgtNif.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNif.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNif.HeaderText = "NIF"
        Me.dgtNif.Name = "dgtNif"
        Me.dgtNif.ReadOnly = True
        Me.dgtNif.Width = 105
        '
        'dgtDocumento
        '
        Me.dgtDocumento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocumento.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDocumento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocumento.HeaderText = "Doc."
        Me.dgtDocumento.Name = "dgtDocumento"
        Me.dgtDocumento.ReadOnly = True
        Me.dgtDocumento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDocumento.Width = 70
        '
        'dgtckbExportar
        '
        Me.dgtckbExportar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtckbExportar.HeaderText = "E"
        Me.dgtckbExportar.Name = "dgtckbExportar"
        Me.dgtckbExportar.ToolTipText = "Exportar"
        Me.dgtckbExportar.Width = 20
        '
        'txtPrefixoSigeD
        '
        Me.txtPrefixoSigeD.AllowDrag = False
        Me.txtPrefixoSigeD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtPrefixoSigeD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPrefixoSigeD.ForeColor = System.Drawing.Color.DimGray
        Me.txtPrefixoSigeD.Location = New System.Drawing.Point(362, 39)
        Me.txtPrefixoSigeD.MaxLength = 10
        Me.txtPrefixoSigeD.Name = "txtPrefixoSigeD"
        Me.txtPrefixoSigeD.Size = New System.Drawing.Size(55, 20)
        Me.txtPrefixoSigeD.TabIndex = 0
        Me.txtPrefixoSigeD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPrefixoSigeD, "Prefixo para pessoal docente")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Procurar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPrefixoSigeND
        '
        Me.txtPrefixoSigeND.AllowDrag = False
        Me.txtPrefixoSigeND.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtPrefixoSigeND.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPrefixoSigeND.ForeColor = System.Drawing.Color.DimGray
        Me.txtPrefixoSigeND.Location = New System.Drawing.Point(420, 39)
        Me.txtPrefixoSigeND.MaxLength = 10
        Me.txtPrefixoSigeND.Name = "txtPrefixoSigeND"
        Me.txtPrefixoSigeND.Size = New System.Drawing.Size(55, 20)
        Me.txtPrefixoSigeND.TabIndex = 0
        Me.txtPrefixoSigeND.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPrefixoSigeND, "Prefixo para pessoal não docente")
        '
        'JExportaSige3
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtPrefixoSigeND)
        Me.Controls.Add(Me.TxtNumeroProcesso)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.chkFoto)
        Me.Controls.Add(Me.txtPrefixoSigeD)
        Me.Controls.Add(lblPrefixo)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.chkPND)
        Me.Controls.Add(Me.chkPD)
        Me.Controls.Add(Me.DGListaProfessores)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(605, 446)
        Me.Text = "EXPORTAÇÃO SIGE 3.0"
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGListaProfessores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocumento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkPD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPND As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dgtNif As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtckbExportar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents txtPrefixoSigeD As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkFoto As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TxtNumeroProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPrefixoSigeND As Gizmox.WebGUI.Forms.TextBox
End Class
