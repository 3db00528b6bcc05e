<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRelFuncFolhasEntidade
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.cmbTaxa = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAtividade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.DGFuncionarios = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTributavel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblDescricaoRubrica = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalTributavel = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalEntidade = New Gizmox.WebGUI.Forms.MaskedTextBox()
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.BackColor = Global.System.Drawing.Color.White
        Me.btExcel.Font = New Global.System.Drawing.Font("Arial", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.btExcel.Location = New Global.System.Drawing.Point(589, 383)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New Global.System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 0
        Me.btExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar para Excel")
        '
        'cmbTaxa
        '
        Me.cmbTaxa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.cmbTaxa.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxa.Location = New Global.System.Drawing.Point(341, 42)
        Me.cmbTaxa.Name = "cmbTaxa"
        Me.cmbTaxa.Size = New Global.System.Drawing.Size(75, 21)
        Me.cmbTaxa.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbTaxa, "Taxa Segurança Social")
        '
        'cmbAtividade
        '
        Me.cmbAtividade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.cmbAtividade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAtividade.Location = New Global.System.Drawing.Point(101, 42)
        Me.cmbAtividade.Name = "cmbAtividade"
        Me.cmbAtividade.Size = New Global.System.Drawing.Size(75, 21)
        Me.cmbAtividade.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbAtividade, "Atividades")
        '
        'DGFuncionarios
        '
        Me.DGFuncionarios.AllowDrag = false
        Me.DGFuncionarios.AllowUserToAddRows = false
        Me.DGFuncionarios.AllowUserToDeleteRows = false
        DataGridViewCellStyle16.BackColor = Global.System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle16.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.DGFuncionarios.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGFuncionarios.BackgroundColor = Global.System.Drawing.Color.White
        Me.DGFuncionarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.MintCream)
        Me.DGFuncionarios.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGFuncionarios.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = Global.System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle17.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.SelectionBackColor = Global.System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = Global.System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGFuncionarios.ColumnHeadersHeight = 26
        Me.DGFuncionarios.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtTributavel, Me.dgtValor, Me.DataGridViewTextBoxColumn1})
        Me.DGFuncionarios.DisableNavigation = true
        Me.DGFuncionarios.ItemsPerPage = 17
        Me.DGFuncionarios.Location = New Global.System.Drawing.Point(18, 39)
        Me.DGFuncionarios.MultiSelect = false
        Me.DGFuncionarios.Name = "DGFuncionarios"
        Me.DGFuncionarios.ReadOnly = true
        DataGridViewCellStyle18.BackColor = Global.System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New Global.System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle18.ForeColor = Global.System.Drawing.Color.DimGray
        DataGridViewCellStyle18.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.SelectionBackColor = Global.System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle18.SelectionForeColor = Global.System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFuncionarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGFuncionarios.RowHeadersVisible = false
        Me.DGFuncionarios.RowHeadersWidth = 50
        DataGridViewCellStyle19.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = Global.System.Drawing.Color.Gray
        DataGridViewCellStyle19.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.SelectionBackColor = Global.System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle19.SelectionForeColor = Global.System.Drawing.Color.Gray
        Me.DGFuncionarios.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.DGFuncionarios.RowTemplate.DefaultCellStyle.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        Me.DGFuncionarios.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFuncionarios.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGFuncionarios.Size = New Global.System.Drawing.Size(584, 342)
        Me.DGFuncionarios.TabIndex = 0
        Me.DGFuncionarios.UseInternalPaging = false
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.ForeColor = Global.System.Drawing.Color.Gray
        DataGridViewCellStyle26.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.SelectionBackColor = Global.System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = true
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 80
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.ForeColor = Global.System.Drawing.Color.Gray
        DataGridViewCellStyle27.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.SelectionBackColor = Global.System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = true
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 325
        '
        'dgtTributavel
        '
        Me.dgtTributavel.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.ForeColor = Global.System.Drawing.Color.Gray
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.NullValue = Nothing
        DataGridViewCellStyle28.SelectionBackColor = Global.System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtTributavel.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgtTributavel.HeaderText = "Vencimento"
        Me.dgtTributavel.Name = "dgtTributavel"
        Me.dgtTributavel.ReadOnly = true
        Me.dgtTributavel.Width = 80
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.ForeColor = Global.System.Drawing.Color.Gray
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.FormatProvider = New Global.System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle29.NullValue = Nothing
        DataGridViewCellStyle29.SelectionBackColor = Global.System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Entidade"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = true
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValor.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 20
        '
        'lblDescricaoRubrica
        '
        Me.lblDescricaoRubrica.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoRubrica.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lblDescricaoRubrica.Location = New Global.System.Drawing.Point(15, 6)
        Me.lblDescricaoRubrica.Name = "lblDescricaoRubrica"
        Me.lblDescricaoRubrica.Size = New Global.System.Drawing.Size(601, 29)
        Me.lblDescricaoRubrica.TabIndex = 3
        Me.lblDescricaoRubrica.Text = "Label1"
        Me.lblDescricaoRubrica.TextAlign = Global.System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalTributavel
        '
        Me.txtTotalTributavel.AllowDrag = false
        Me.txtTotalTributavel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtTotalTributavel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalTributavel.CustomStyle = "Masked"
        Me.txtTotalTributavel.Enabled = false
        Me.txtTotalTributavel.ForeColor = Global.System.Drawing.Color.DimGray
        Me.txtTotalTributavel.Location = New Global.System.Drawing.Point(438, 383)
        Me.txtTotalTributavel.Margin = New Gizmox.WebGUI.Forms.Padding(0,0,1,0)
        Me.txtTotalTributavel.Name = "txtTotalTributavel"
        Me.txtTotalTributavel.ReadOnly = true
        Me.txtTotalTributavel.Size = New Global.System.Drawing.Size(70, 20)
        Me.txtTotalTributavel.TabIndex = 1
        Me.txtTotalTributavel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalEntidade
        '
        Me.txtTotalEntidade.AllowDrag = false
        Me.txtTotalEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.DarkGray)
        Me.txtTotalEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalEntidade.CustomStyle = "Masked"
        Me.txtTotalEntidade.Enabled = false
        Me.txtTotalEntidade.ForeColor = Global.System.Drawing.Color.DimGray
        Me.txtTotalEntidade.Location = New Global.System.Drawing.Point(510, 383)
        Me.txtTotalEntidade.Margin = New Gizmox.WebGUI.Forms.Padding(0,0,1,0)
        Me.txtTotalEntidade.Name = "txtTotalEntidade"
        Me.txtTotalEntidade.ReadOnly = true
        Me.txtTotalEntidade.Size = New Global.System.Drawing.Size(75, 20)
        Me.txtTotalEntidade.TabIndex = 1
        Me.txtTotalEntidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JRelFuncFolhasEntidade
        '
        Me.BackColor = Global.System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(246,Byte),Integer), CType(CType(221,Byte),Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.Color.FromArgb(CType(CType(63,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(4,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.cmbAtividade)
        Me.Controls.Add(Me.txtTotalEntidade)
        Me.Controls.Add(Me.txtTotalTributavel)
        Me.Controls.Add(Me.cmbTaxa)
        Me.Controls.Add(Me.lblDescricaoRubrica)
        Me.Controls.Add(Me.DGFuncionarios)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Size = New Global.System.Drawing.Size(625, 413)
        Me.Text = "Rubrica"
        CType(Me.DGFuncionarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGFuncionarios As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDescricaoRubrica As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtTributavel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbTaxa As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtTotalTributavel As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalEntidade As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbAtividade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
End Class
