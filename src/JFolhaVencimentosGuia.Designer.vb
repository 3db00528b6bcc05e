<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFolhaVencimentosGuia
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
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.DG = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtFonteFinanciamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorAtual111 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorPagar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiferenca = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbRubricaAtividade = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.dgtValorAtual123 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorAtual242 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(825, 86)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(21, 21)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'DG
        '
        Me.DG.AllowDrag = False
        Me.DG.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DG.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DG.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DG.BackgroundColor = System.Drawing.Color.White
        Me.DG.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer)))
        Me.DG.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DG.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DG.ColumnHeadersHeight = 30
        Me.DG.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtFonteFinanciamento, Me.dgtValorAtual111, Me.dgtValorAtual123, Me.dgtValorAtual242, Me.dgtValorPagar, Me.dgtDiferenca, Me.dgtCmbRubricaAtividade})
        Me.DG.ItemsPerPage = 100
        Me.DG.Location = New System.Drawing.Point(6, 7)
        Me.DG.Name = "DG"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DG.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DG.RowHeadersVisible = False
        Me.DG.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DG.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DG.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DG.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DG.Size = New System.Drawing.Size(840, 70)
        Me.DG.TabIndex = 0
        '
        'dgtFonteFinanciamento
        '
        Me.dgtFonteFinanciamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFonteFinanciamento.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtFonteFinanciamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFonteFinanciamento.HeaderText = " "
        Me.dgtFonteFinanciamento.MinimumWidth = 100
        Me.dgtFonteFinanciamento.Name = "dgtFonteFinanciamento"
        Me.dgtFonteFinanciamento.ReadOnly = True
        Me.dgtFonteFinanciamento.Width = 120
        '
        'dgtValorAtual111
        '
        Me.dgtValorAtual111.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorAtual111.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtValorAtual111.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorAtual111.HeaderText = "Valor atual 111"
        Me.dgtValorAtual111.MinimumWidth = 100
        Me.dgtValorAtual111.Name = "dgtValorAtual111"
        Me.dgtValorAtual111.ReadOnly = True
        Me.dgtValorAtual111.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'dgtValorPagar
        '
        Me.dgtValorPagar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorPagar.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtValorPagar.HeaderText = "Valor a pagar"
        Me.dgtValorPagar.MaxInputLength = 50
        Me.dgtValorPagar.MinimumWidth = 120
        Me.dgtValorPagar.Name = "dgtValorPagar"
        Me.dgtValorPagar.Width = 150
        '
        'dgtDiferenca
        '
        Me.dgtDiferenca.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiferenca.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDiferenca.HeaderText = "Diferença"
        Me.dgtDiferenca.MinimumWidth = 100
        Me.dgtDiferenca.Name = "dgtDiferenca"
        Me.dgtDiferenca.ReadOnly = True
        Me.dgtDiferenca.Width = 120
        '
        'dgtCmbRubricaAtividade
        '
        Me.dgtCmbRubricaAtividade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCmbRubricaAtividade.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtCmbRubricaAtividade.DisplayStyleForCurrentCellOnly = True
        Me.dgtCmbRubricaAtividade.HeaderText = "Rubrica / atividade"
        Me.dgtCmbRubricaAtividade.MinimumWidth = 130
        Me.dgtCmbRubricaAtividade.Name = "dgtCmbRubricaAtividade"
        Me.dgtCmbRubricaAtividade.Width = 150
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.DropDownWidth = 350
        Me.cmbFF.Location = New System.Drawing.Point(700, 86)
        Me.cmbFF.MaxDropDownItems = 20
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(125, 21)
        Me.cmbFF.TabIndex = 1
        '
        'dgtValorAtual123
        '
        Me.dgtValorAtual123.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorAtual123.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtValorAtual123.HeaderText = "Valor atual 123"
        Me.dgtValorAtual123.MinimumWidth = 100
        Me.dgtValorAtual123.Name = "dgtValorAtual123"
        Me.dgtValorAtual123.ReadOnly = True
        '
        'dgtValorAtual242
        '
        Me.dgtValorAtual242.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorAtual242.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtValorAtual242.HeaderText = "Valor atual 242"
        Me.dgtValorAtual242.MinimumWidth = 100
        Me.dgtValorAtual242.Name = "dgtValorAtual242"
        Me.dgtValorAtual242.ReadOnly = True
        '
        'JFolhaVencimentosGuia
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.cmbFF)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.DG)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(849, 120)
        Me.Text = "FOLHA DE VENCIMENTOS E GUIA"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DG As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtValorAtual111 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFonteFinanciamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtValorPagar As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiferenca As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCmbRubricaAtividade As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtValorAtual123 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorAtual242 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
