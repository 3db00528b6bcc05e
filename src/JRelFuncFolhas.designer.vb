<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRelFuncFolhas
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox Form Designer
    'It can be modified using the Gizmox Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.btExcel = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.cmbAtividade = New Gizmox.WebGUI.Forms.ComboBox
        Me.btNovoRegisto = New Gizmox.WebGUI.Forms.Button
        Me.btApagarRubrica = New Gizmox.WebGUI.Forms.Button
        Me.btGravar = New Gizmox.WebGUI.Forms.Button
        Me.DGFuncionarios = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAtividade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.lblDescricaoRubrica = New Gizmox.WebGUI.Forms.Label
        Me.txtTotal = New Gizmox.WebGUI.Forms.MaskedTextBox
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(523, 352)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 0
        Me.btExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar para Excel")
        '
        'cmbAtividade
        '
        Me.cmbAtividade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAtividade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAtividade.Location = New System.Drawing.Point(391, 41)
        Me.cmbAtividade.Name = "cmbAtividade"
        Me.cmbAtividade.Size = New System.Drawing.Size(47, 21)
        Me.cmbAtividade.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAtividade, "Taxa Segurança Social")
        '
        'btNovoRegisto
        '
        Me.btNovoRegisto.BackColor = System.Drawing.Color.White
        Me.btNovoRegisto.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoRegisto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoRegisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoRegisto.Location = New System.Drawing.Point(99, 68)
        Me.btNovoRegisto.Name = "btNovoRegisto"
        Me.btNovoRegisto.Size = New System.Drawing.Size(23, 25)
        Me.btNovoRegisto.TabIndex = 1
        Me.btNovoRegisto.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoRegisto, "Novo registo")
        Me.btNovoRegisto.Visible = False
        '
        'btApagarRubrica
        '
        Me.btApagarRubrica.BackColor = System.Drawing.Color.White
        Me.btApagarRubrica.CustomTemplate = "BtApagar_Style"
        Me.btApagarRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarRubrica.Location = New System.Drawing.Point(121, 68)
        Me.btApagarRubrica.Name = "btApagarRubrica"
        Me.btApagarRubrica.Size = New System.Drawing.Size(23, 25)
        Me.btApagarRubrica.TabIndex = 2
        Me.btApagarRubrica.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarRubrica, "Apagar registo")
        Me.btApagarRubrica.Visible = False
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(143, 68)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 2
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        Me.btGravar.Visible = False
        '
        'DGFuncionarios
        '
        Me.DGFuncionarios.AllowDrag = False
        Me.DGFuncionarios.AllowUserToAddRows = False
        Me.DGFuncionarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFuncionarios.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.DGFuncionarios.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGFuncionarios.BackgroundColor = System.Drawing.Color.White
        Me.DGFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGFuncionarios.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGFuncionarios.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFuncionarios.ColumnHeadersHeight = 26
        Me.DGFuncionarios.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtAtividade, Me.dgtValor, Me.DataGridViewTextBoxColumn1})
        Me.DGFuncionarios.DisableNavigation = True
        Me.DGFuncionarios.ItemsPerPage = 17
        Me.DGFuncionarios.Location = New System.Drawing.Point(12, 67)
        Me.DGFuncionarios.MultiSelect = False
        Me.DGFuncionarios.Name = "DGFuncionarios"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFuncionarios.RowHeadersVisible = False
        Me.DGFuncionarios.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGFuncionarios.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFuncionarios.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFuncionarios.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGFuncionarios.Size = New System.Drawing.Size(531, 282)
        Me.DGFuncionarios.TabIndex = 0
        Me.DGFuncionarios.UseInternalPaging = False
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
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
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
        Me.dgtNome.Width = 300
        '
        'dgtAtividade
        '
        Me.dgtAtividade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAtividade.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtAtividade.HeaderText = "Ativ."
        Me.dgtAtividade.Name = "dgtAtividade"
        Me.dgtAtividade.ReadOnly = True
        Me.dgtAtividade.Width = 45
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValor.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 20
        '
        'lblDescricaoRubrica
        '
        Me.lblDescricaoRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescricaoRubrica.Location = New System.Drawing.Point(15, 7)
        Me.lblDescricaoRubrica.Name = "lblDescricaoRubrica"
        Me.lblDescricaoRubrica.Size = New System.Drawing.Size(528, 29)
        Me.lblDescricaoRubrica.TabIndex = 3
        Me.lblDescricaoRubrica.Text = "Label1"
        Me.lblDescricaoRubrica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotal
        '
        Me.txtTotal.AllowDrag = False
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CustomStyle = "Masked"
        Me.txtTotal.Enabled = False
        Me.txtTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal.Location = New System.Drawing.Point(446, 350)
        Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(70, 20)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JRelFuncFolhas
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.btApagarRubrica)
        Me.Controls.Add(Me.btNovoRegisto)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.cmbAtividade)
        Me.Controls.Add(Me.lblDescricaoRubrica)
        Me.Controls.Add(Me.DGFuncionarios)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(555, 384)
        Me.Text = "Rubrica"
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGFuncionarios As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDescricaoRubrica As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbAtividade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtAtividade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarRubrica As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
End Class
