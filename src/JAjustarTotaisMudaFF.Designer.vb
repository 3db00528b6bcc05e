<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAjustarTotaisMudaFF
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
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim dgtRubricaDeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor190DeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor191DeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor192DeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor197DeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor198DeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor199DeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtTotalDeDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtRubricaParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor190ParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor191ParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor192ParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor197ParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor198ParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValor199ParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtTotalParaDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValorAjustarDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtValorRemoverDefaultCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.DGRubricasPorFolhaDe = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtRubricaDe = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor190De = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor191De = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor192De = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor197De = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor198De = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor199De = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalDe = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbAtivRemover = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtValorRemover = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GBFFDe = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtTotalRemover = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.DGRubricasPorFolhaPara = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtRubricaPara = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor190Para = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor191Para = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor192Para = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor197Para = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor198Para = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor199Para = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalPara = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbAtivAjustar = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtValorAjustar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GBFFPara = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtTotalAjustar = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalRequisitar = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalRequisitar = New Pessoal.TextBoxComVirgula()
        Me.txtValorAtual = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblValorAtual = New Gizmox.WebGUI.Forms.Label()
        Me.txtDiferenca = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGRubricasPorFolhaDe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBFFDe.SuspendLayout()
        CType(Me.DGRubricasPorFolhaPara, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBFFPara.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 15
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewTextBoxColumn10.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn10.HeaderText = " "
        DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        DataGridViewTextBoxColumn10.ReadOnly = True
        DataGridViewTextBoxColumn10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn10.Width = 15
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(671, 569)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 2
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'DGRubricasPorFolhaDe
        '
        Me.DGRubricasPorFolhaDe.AllowDrag = False
        Me.DGRubricasPorFolhaDe.AllowUserToAddRows = False
        Me.DGRubricasPorFolhaDe.AllowUserToResizeColumns = False
        Me.DGRubricasPorFolhaDe.AllowUserToResizeRows = False
        Me.DGRubricasPorFolhaDe.AlternatingRowsDefaultCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle() With {
            .BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer)),
            .FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        }
        Me.DGRubricasPorFolhaDe.BackgroundColor = System.Drawing.Color.White
        Me.DGRubricasPorFolhaDe.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGRubricasPorFolhaDe.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGRubricasPorFolhaDe.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGRubricasPorFolhaDe.ColumnHeadersDefaultCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle() With {
            .Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter,
            .BackColor = System.Drawing.SystemColors.Control,
            .Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)),
            .ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)),
            .FormatProvider = New System.Globalization.CultureInfo("pt-PT"),
            .SelectionBackColor = System.Drawing.SystemColors.Highlight,
            .SelectionForeColor = System.Drawing.SystemColors.HighlightText,
            .WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        }
        Me.DGRubricasPorFolhaDe.ColumnHeadersHeight = 26
        Me.DGRubricasPorFolhaDe.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubricaDe, Me.dgtValor190De, Me.dgtValor191De, Me.dgtValor192De, Me.dgtValor197De, Me.dgtValor198De, Me.dgtValor199De, Me.dgtTotalDe, Me.dgtCmbAtivRemover, Me.dgtValorRemover, DataGridViewTextBoxColumn2})
        Me.DGRubricasPorFolhaDe.Location = New System.Drawing.Point(7, 34)
        Me.DGRubricasPorFolhaDe.Name = "DGRubricasPorFolhaDe"
        Me.DGRubricasPorFolhaDe.RowHeadersVisible = False
        Me.DGRubricasPorFolhaDe.RowHeadersWidth = 50
        Me.DGRubricasPorFolhaDe.RowsDefaultCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle() With {
            .Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)),
            .ForeColor = System.Drawing.Color.DimGray,
            .FormatProvider = New System.Globalization.CultureInfo("pt-PT"),
            .SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer)),
            .SelectionForeColor = System.Drawing.Color.DimGray
        }
        Me.DGRubricasPorFolhaDe.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasPorFolhaDe.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRubricasPorFolhaDe.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGRubricasPorFolhaDe.Size = New System.Drawing.Size(672, 203)
        Me.DGRubricasPorFolhaDe.TabIndex = 0
        Me.DGRubricasPorFolhaDe.UseInternalPaging = False
        '
        'dgtRubricaDe
        '
        Me.dgtRubricaDe.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtRubricaDeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dgtRubricaDeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRubricaDe.DefaultCellStyle = dgtRubricaDeDefaultCellStyle
        Me.dgtRubricaDe.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubricaDe.HeaderText = "Rubrica"
        Me.dgtRubricaDe.Name = "dgtRubricaDe"
        Me.dgtRubricaDe.ReadOnly = True
        Me.dgtRubricaDe.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubricaDe.Width = 101
        '
        'dgtValor190De
        '
        Me.dgtValor190De.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor190DeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor190DeDefaultCellStyle.Format = "N2"
        dgtValor190DeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor190De.DefaultCellStyle = dgtValor190DeDefaultCellStyle
        Me.dgtValor190De.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor190De.HeaderText = " 190"
        Me.dgtValor190De.Name = "dgtValor190De"
        Me.dgtValor190De.ReadOnly = True
        Me.dgtValor190De.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor190De.Width = 61
        '
        'dgtValor191De
        '
        Me.dgtValor191De.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor191DeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor191DeDefaultCellStyle.Format = "N2"
        dgtValor191DeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor191De.DefaultCellStyle = dgtValor191DeDefaultCellStyle
        Me.dgtValor191De.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor191De.HeaderText = " 191"
        Me.dgtValor191De.Name = "dgtValor191De"
        Me.dgtValor191De.ReadOnly = True
        Me.dgtValor191De.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor191De.Width = 61
        '
        'dgtValor192De
        '
        Me.dgtValor192De.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor192DeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor192DeDefaultCellStyle.Format = "N2"
        dgtValor192DeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor192De.DefaultCellStyle = dgtValor192DeDefaultCellStyle
        Me.dgtValor192De.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor192De.HeaderText = " 192"
        Me.dgtValor192De.Name = "dgtValor192De"
        Me.dgtValor192De.ReadOnly = True
        Me.dgtValor192De.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor192De.Width = 61
        '
        'dgtValor197De
        '
        Me.dgtValor197De.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor197DeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor197DeDefaultCellStyle.Format = "N2"
        dgtValor197DeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor197De.DefaultCellStyle = dgtValor197DeDefaultCellStyle
        Me.dgtValor197De.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor197De.HeaderText = " 197"
        Me.dgtValor197De.Name = "dgtValor197De"
        Me.dgtValor197De.ReadOnly = True
        Me.dgtValor197De.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor197De.Width = 61
        '
        'dgtValor198De
        '
        Me.dgtValor198De.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor198DeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor198DeDefaultCellStyle.Format = "N2"
        dgtValor198DeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor198De.DefaultCellStyle = dgtValor198DeDefaultCellStyle
        Me.dgtValor198De.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor198De.HeaderText = " 198"
        Me.dgtValor198De.Name = "dgtValor198De"
        Me.dgtValor198De.ReadOnly = True
        Me.dgtValor198De.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor198De.Width = 61
        '
        'dgtValor199De
        '
        Me.dgtValor199De.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor199DeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor199DeDefaultCellStyle.Format = "N2"
        dgtValor199DeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtValor199DeDefaultCellStyle.NullValue = Nothing
        Me.dgtValor199De.DefaultCellStyle = dgtValor199DeDefaultCellStyle
        Me.dgtValor199De.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor199De.HeaderText = " 199"
        Me.dgtValor199De.Name = "dgtValor199De"
        Me.dgtValor199De.ReadOnly = True
        Me.dgtValor199De.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor199De.Width = 61
        '
        'dgtTotalDe
        '
        Me.dgtTotalDe.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtTotalDeDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtTotalDeDefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dgtTotalDeDefaultCellStyle.Format = "N2"
        dgtTotalDeDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalDe.DefaultCellStyle = dgtTotalDeDefaultCellStyle
        Me.dgtTotalDe.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalDe.HeaderText = "Total"
        Me.dgtTotalDe.Name = "dgtTotalDe"
        Me.dgtTotalDe.ReadOnly = True
        Me.dgtTotalDe.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalDe.Width = 65
        '
        'dgtCmbAtivRemover
        '
        Me.dgtCmbAtivRemover.AutoComplete = False
        Me.dgtCmbAtivRemover.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbAtivRemover.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbAtivRemover.HeaderText = "Ativ."
        Me.dgtCmbAtivRemover.Name = "dgtCmbAtivRemover"
        Me.dgtCmbAtivRemover.ToolTipText = "Atividade"
        Me.dgtCmbAtivRemover.Width = 60
        '
        'dgtValorRemover
        '
        Me.dgtValorRemover.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValorRemoverDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValorRemoverDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorRemover.DefaultCellStyle = dgtValorRemoverDefaultCellStyle
        Me.dgtValorRemover.HeaderText = "Valor"
        Me.dgtValorRemover.Name = "dgtValorRemover"
        Me.dgtValorRemover.ToolTipText = "Valor a remover"
        Me.dgtValorRemover.Width = 60
        '
        'GBFFDe
        '
        Me.GBFFDe.Controls.Add(Me.txtTotalRemover)
        Me.GBFFDe.Controls.Add(Me.Label2)
        Me.GBFFDe.Controls.Add(Me.DGRubricasPorFolhaDe)
        Me.GBFFDe.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFFDe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFFDe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBFFDe.Location = New System.Drawing.Point(5, 38)
        Me.GBFFDe.Name = "GBFFDe"
        Me.GBFFDe.Size = New System.Drawing.Size(690, 261)
        Me.GBFFDe.TabIndex = 3
        Me.GBFFDe.TabStop = False
        Me.GBFFDe.Text = " Remover da FF "
        '
        'txtTotalRemover
        '
        Me.txtTotalRemover.AllowDrag = False
        Me.txtTotalRemover.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtTotalRemover.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemover.Enabled = False
        Me.txtTotalRemover.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRemover.Location = New System.Drawing.Point(589, 238)
        Me.txtTotalRemover.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalRemover.Name = "txtTotalRemover"
        Me.txtTotalRemover.ReadOnly = True
        Me.txtTotalRemover.Size = New System.Drawing.Size(62, 20)
        Me.txtTotalRemover.TabIndex = 0
        Me.txtTotalRemover.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(538, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Remover"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGRubricasPorFolhaPara
        '
        Me.DGRubricasPorFolhaPara.AllowDrag = False
        Me.DGRubricasPorFolhaPara.AllowUserToAddRows = False
        Me.DGRubricasPorFolhaPara.AllowUserToResizeColumns = False
        Me.DGRubricasPorFolhaPara.AllowUserToResizeRows = False
        Me.DGRubricasPorFolhaPara.AlternatingRowsDefaultCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle() With {
            .BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer)),
            .FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        }
        Me.DGRubricasPorFolhaPara.BackgroundColor = System.Drawing.Color.White
        Me.DGRubricasPorFolhaPara.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGRubricasPorFolhaPara.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGRubricasPorFolhaPara.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGRubricasPorFolhaPara.ColumnHeadersDefaultCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle() With {
            .Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter,
            .BackColor = System.Drawing.SystemColors.Control,
            .Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)),
            .ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)),
            .FormatProvider = New System.Globalization.CultureInfo("pt-PT"),
            .SelectionBackColor = System.Drawing.SystemColors.Highlight,
            .SelectionForeColor = System.Drawing.SystemColors.HighlightText,
            .WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        }
        Me.DGRubricasPorFolhaPara.ColumnHeadersHeight = 26
        Me.DGRubricasPorFolhaPara.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubricaPara, Me.dgtValor190Para, Me.dgtValor191Para, Me.dgtValor192Para, Me.dgtValor197Para, Me.dgtValor198Para, Me.dgtValor199Para, Me.dgtTotalPara, Me.dgtCmbAtivAjustar, Me.dgtValorAjustar, DataGridViewTextBoxColumn10})
        Me.DGRubricasPorFolhaPara.Location = New System.Drawing.Point(7, 33)
        Me.DGRubricasPorFolhaPara.Name = "DGRubricasPorFolhaPara"
        Me.DGRubricasPorFolhaPara.RowHeadersVisible = False
        Me.DGRubricasPorFolhaPara.RowHeadersWidth = 50
        Me.DGRubricasPorFolhaPara.RowsDefaultCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle() With {
            .Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)),
            .ForeColor = System.Drawing.Color.DimGray,
            .FormatProvider = New System.Globalization.CultureInfo("pt-PT"),
            .SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer)),
            .SelectionForeColor = System.Drawing.Color.DimGray
        }
        Me.DGRubricasPorFolhaPara.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasPorFolhaPara.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRubricasPorFolhaPara.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGRubricasPorFolhaPara.Size = New System.Drawing.Size(672, 205)
        Me.DGRubricasPorFolhaPara.TabIndex = 0
        Me.DGRubricasPorFolhaPara.UseInternalPaging = False
        '
        'dgtRubricaPara
        '
        Me.dgtRubricaPara.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtRubricaParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dgtRubricaParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRubricaPara.DefaultCellStyle = dgtRubricaParaDefaultCellStyle
        Me.dgtRubricaPara.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubricaPara.HeaderText = "Rubrica"
        Me.dgtRubricaPara.Name = "dgtRubricaPara"
        Me.dgtRubricaPara.ReadOnly = True
        Me.dgtRubricaPara.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubricaPara.Width = 101
        '
        'dgtValor190Para
        '
        Me.dgtValor190Para.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor190ParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor190ParaDefaultCellStyle.Format = "N2"
        dgtValor190ParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor190Para.DefaultCellStyle = dgtValor190ParaDefaultCellStyle
        Me.dgtValor190Para.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor190Para.HeaderText = " 190"
        Me.dgtValor190Para.Name = "dgtValor190Para"
        Me.dgtValor190Para.ReadOnly = True
        Me.dgtValor190Para.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor190Para.Width = 61
        '
        'dgtValor191Para
        '
        Me.dgtValor191Para.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor191ParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor191ParaDefaultCellStyle.Format = "N2"
        dgtValor191ParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor191Para.DefaultCellStyle = dgtValor191ParaDefaultCellStyle
        Me.dgtValor191Para.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor191Para.HeaderText = " 191"
        Me.dgtValor191Para.Name = "dgtValor191Para"
        Me.dgtValor191Para.ReadOnly = True
        Me.dgtValor191Para.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor191Para.Width = 61
        '
        'dgtValor192Para
        '
        Me.dgtValor192Para.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor192ParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor192ParaDefaultCellStyle.Format = "N2"
        dgtValor192ParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor192Para.DefaultCellStyle = dgtValor192ParaDefaultCellStyle
        Me.dgtValor192Para.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor192Para.HeaderText = " 192"
        Me.dgtValor192Para.Name = "dgtValor192Para"
        Me.dgtValor192Para.ReadOnly = True
        Me.dgtValor192Para.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor192Para.Width = 61
        '
        'dgtValor197Para
        '
        Me.dgtValor197Para.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor197ParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor197ParaDefaultCellStyle.Format = "N2"
        dgtValor197ParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor197Para.DefaultCellStyle = dgtValor197ParaDefaultCellStyle
        Me.dgtValor197Para.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor197Para.HeaderText = " 197"
        Me.dgtValor197Para.Name = "dgtValor197Para"
        Me.dgtValor197Para.ReadOnly = True
        Me.dgtValor197Para.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor197Para.Width = 61
        '
        'dgtValor198Para
        '
        Me.dgtValor198Para.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor198ParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor198ParaDefaultCellStyle.Format = "N2"
        dgtValor198ParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor198Para.DefaultCellStyle = dgtValor198ParaDefaultCellStyle
        Me.dgtValor198Para.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor198Para.HeaderText = " 198"
        Me.dgtValor198Para.Name = "dgtValor198Para"
        Me.dgtValor198Para.ReadOnly = True
        Me.dgtValor198Para.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor198Para.Width = 61
        '
        'dgtValor199Para
        '
        Me.dgtValor199Para.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValor199ParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValor199ParaDefaultCellStyle.Format = "N2"
        dgtValor199ParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtValor199ParaDefaultCellStyle.NullValue = Nothing
        Me.dgtValor199Para.DefaultCellStyle = dgtValor199ParaDefaultCellStyle
        Me.dgtValor199Para.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor199Para.HeaderText = " 199"
        Me.dgtValor199Para.Name = "dgtValor199Para"
        Me.dgtValor199Para.ReadOnly = True
        Me.dgtValor199Para.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor199Para.Width = 61
        '
        'dgtTotalPara
        '
        Me.dgtTotalPara.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtTotalParaDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtTotalParaDefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dgtTotalParaDefaultCellStyle.Format = "N2"
        dgtTotalParaDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalPara.DefaultCellStyle = dgtTotalParaDefaultCellStyle
        Me.dgtTotalPara.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalPara.HeaderText = "Total"
        Me.dgtTotalPara.Name = "dgtTotalPara"
        Me.dgtTotalPara.ReadOnly = True
        Me.dgtTotalPara.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalPara.Width = 65
        '
        'dgtCmbAtivAjustar
        '
        Me.dgtCmbAtivAjustar.AutoComplete = False
        Me.dgtCmbAtivAjustar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbAtivAjustar.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbAtivAjustar.HeaderText = "Ativ."
        Me.dgtCmbAtivAjustar.Name = "dgtCmbAtivAjustar"
        Me.dgtCmbAtivAjustar.ToolTipText = "Atividade a ajustar"
        Me.dgtCmbAtivAjustar.Width = 60
        '
        'dgtValorAjustar
        '
        Me.dgtValorAjustar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtValorAjustarDefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        dgtValorAjustarDefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValorAjustar.DefaultCellStyle = dgtValorAjustarDefaultCellStyle
        Me.dgtValorAjustar.HeaderText = "Valor"
        Me.dgtValorAjustar.Name = "dgtValorAjustar"
        Me.dgtValorAjustar.ToolTipText = "Valor a ajustar"
        Me.dgtValorAjustar.Width = 60
        '
        'GBFFPara
        '
        Me.GBFFPara.Controls.Add(Me.txtTotalAjustar)
        Me.GBFFPara.Controls.Add(Me.Label3)
        Me.GBFFPara.Controls.Add(Me.DGRubricasPorFolhaPara)
        Me.GBFFPara.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFFPara.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFFPara.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBFFPara.Location = New System.Drawing.Point(5, 303)
        Me.GBFFPara.Name = "GBFFPara"
        Me.GBFFPara.Size = New System.Drawing.Size(690, 261)
        Me.GBFFPara.TabIndex = 3
        Me.GBFFPara.TabStop = False
        Me.GBFFPara.Text = " Ajustar para FF "
        '
        'txtTotalAjustar
        '
        Me.txtTotalAjustar.AllowDrag = False
        Me.txtTotalAjustar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtTotalAjustar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAjustar.Enabled = False
        Me.txtTotalAjustar.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAjustar.Location = New System.Drawing.Point(589, 239)
        Me.txtTotalAjustar.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalAjustar.Name = "txtTotalAjustar"
        Me.txtTotalAjustar.ReadOnly = True
        Me.txtTotalAjustar.Size = New System.Drawing.Size(62, 20)
        Me.txtTotalAjustar.TabIndex = 0
        Me.txtTotalAjustar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(538, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Ajustar"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalRequisitar
        '
        Me.lblTotalRequisitar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRequisitar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalRequisitar.Location = New System.Drawing.Point(9, 9)
        Me.lblTotalRequisitar.Name = "lblTotalRequisitar"
        Me.lblTotalRequisitar.Size = New System.Drawing.Size(183, 18)
        Me.lblTotalRequisitar.TabIndex = 0
        Me.lblTotalRequisitar.Text = "Total a requisitar da FF XXXXXX"
        Me.lblTotalRequisitar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalRequisitar
        '
        Me.txtTotalRequisitar.AllowDrag = False
        Me.txtTotalRequisitar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtTotalRequisitar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRequisitar.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRequisitar.Location = New System.Drawing.Point(193, 10)
        Me.txtTotalRequisitar.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalRequisitar.Name = "txtTotalRequisitar"
        Me.txtTotalRequisitar.Size = New System.Drawing.Size(82, 20)
        Me.txtTotalRequisitar.TabIndex = 0
        Me.txtTotalRequisitar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorAtual
        '
        Me.txtValorAtual.AllowDrag = False
        Me.txtValorAtual.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtValorAtual.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorAtual.Enabled = False
        Me.txtValorAtual.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorAtual.Location = New System.Drawing.Point(445, 10)
        Me.txtValorAtual.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorAtual.Name = "txtValorAtual"
        Me.txtValorAtual.Size = New System.Drawing.Size(82, 20)
        Me.txtValorAtual.TabIndex = 0
        Me.txtValorAtual.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblValorAtual
        '
        Me.lblValorAtual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorAtual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblValorAtual.Location = New System.Drawing.Point(293, 9)
        Me.lblValorAtual.Name = "lblValorAtual"
        Me.lblValorAtual.Size = New System.Drawing.Size(151, 18)
        Me.lblValorAtual.TabIndex = 0
        Me.lblValorAtual.Text = "Valor atual da FF XXXXXX"
        Me.lblValorAtual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDiferenca
        '
        Me.txtDiferenca.AllowDrag = False
        Me.txtDiferenca.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDiferenca.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDiferenca.Enabled = False
        Me.txtDiferenca.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiferenca.Location = New System.Drawing.Point(630, 10)
        Me.txtDiferenca.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDiferenca.Name = "txtDiferenca"
        Me.txtDiferenca.ReadOnly = True
        Me.txtDiferenca.Size = New System.Drawing.Size(62, 20)
        Me.txtDiferenca.TabIndex = 0
        Me.txtDiferenca.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(564, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Diferença"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JAjustarTotaisMudaFF
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDiferenca)
        Me.Controls.Add(Me.lblValorAtual)
        Me.Controls.Add(Me.txtValorAtual)
        Me.Controls.Add(Me.txtTotalRequisitar)
        Me.Controls.Add(Me.lblTotalRequisitar)
        Me.Controls.Add(Me.GBFFPara)
        Me.Controls.Add(Me.GBFFDe)
        Me.Controls.Add(Me.btGravar)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(704, 598)
        Me.Text = "Ajustar Totais"
        CType(Me.DGRubricasPorFolhaDe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBFFDe.ResumeLayout(False)
        CType(Me.DGRubricasPorFolhaPara, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBFFPara.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGRubricasPorFolhaDe As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtRubricaDe As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor190De As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor191De As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor192De As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor197De As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor198De As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor199De As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalDe As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GBFFDe As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents DGRubricasPorFolhaPara As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtRubricaPara As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor190Para As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor191Para As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor192Para As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor197Para As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor198Para As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor199Para As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalPara As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GBFFPara As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lblTotalRequisitar As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalRequisitar As TextBoxComVirgula
    Friend WithEvents txtValorAtual As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblValorAtual As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDiferenca As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtCmbAtivRemover As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtValorRemover As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCmbAtivAjustar As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtValorAjustar As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalRemover As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTotalAjustar As Gizmox.WebGUI.Forms.TextBox
End Class
