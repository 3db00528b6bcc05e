<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDiferencaIRS_DL10B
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

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdExcel = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGAbonos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAtualJaneiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRetroJaneiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifJaneiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAtualFevereiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRetroFevereiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifFevereiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAtualMarco = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRetroMarco = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifMarco = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAtualAbril = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRetroAbril = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDifAbril = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFinal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(294, 4)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(135, 23)
        Label1.TabIndex = 0
        Label1.Text = "Janeiro"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(428, 4)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(135, 23)
        Label2.TabIndex = 0
        Label2.Text = "Fevereiro"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(562, 4)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(135, 23)
        Label3.TabIndex = 0
        Label3.Text = "Março"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(696, 4)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(135, 23)
        Label4.TabIndex = 0
        Label4.Text = "Abril"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdExcel
        '
        Me.CmdExcel.BackColor = System.Drawing.Color.White
        Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdExcel.Location = New System.Drawing.Point(5, 358)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(23, 25)
        Me.CmdExcel.TabIndex = 0
        Me.CmdExcel.Text = "Ex"
        Me.ToolTip1.SetToolTip(Me.CmdExcel, "Gerar Ficheiro Excel")
        '
        'DGAbonos
        '
        Me.DGAbonos.AllowDrag = False
        Me.DGAbonos.AllowUserToAddRows = False
        Me.DGAbonos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAbonos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAbonos.BackgroundColor = System.Drawing.Color.White
        Me.DGAbonos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGAbonos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGAbonos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGAbonos.ColumnHeadersHeight = 30
        Me.DGAbonos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtDocente, Me.dgtAtualJaneiro, Me.dgtRetroJaneiro, Me.dgtDifJaneiro, Me.dgtAtualFevereiro, Me.dgtRetroFevereiro, Me.dgtDifFevereiro, Me.dgtAtualMarco, Me.dgtRetroMarco, Me.dgtDifMarco, Me.dgtAtualAbril, Me.dgtRetroAbril, Me.dgtDifAbril, Me.dgtFinal})
        Me.DGAbonos.DisableNavigation = True
        Me.DGAbonos.ItemsPerPage = 17
        Me.DGAbonos.Location = New System.Drawing.Point(3, 27)
        Me.DGAbonos.MultiSelect = False
        Me.DGAbonos.Name = "DGAbonos"
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAbonos.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGAbonos.RowHeadersVisible = False
        Me.DGAbonos.RowHeadersWidth = 50
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGAbonos.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAbonos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAbonos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAbonos.Size = New System.Drawing.Size(895, 328)
        Me.DGAbonos.TabIndex = 0
        Me.DGAbonos.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Proc."
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.[ReadOnly] = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 50
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.[ReadOnly] = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 210
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtDocente.HeaderText = "Doc."
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.[ReadOnly] = True
        Me.dgtDocente.ToolTipText = "Docente"
        Me.dgtDocente.Width = 30
        '
        'dgtAtualJaneiro
        '
        Me.dgtAtualJaneiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.NullValue = Nothing
        DataGridViewCellStyle18.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtAtualJaneiro.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtAtualJaneiro.HeaderText = "Atual"
        Me.dgtAtualJaneiro.Name = "dgtAtualJaneiro"
        Me.dgtAtualJaneiro.[ReadOnly] = True
        Me.dgtAtualJaneiro.Width = 45
        '
        'dgtRetroJaneiro
        '
        Me.dgtRetroJaneiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.NullValue = Nothing
        DataGridViewCellStyle19.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRetroJaneiro.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtRetroJaneiro.HeaderText = "C/ Retro."
        Me.dgtRetroJaneiro.Name = "dgtRetroJaneiro"
        Me.dgtRetroJaneiro.[ReadOnly] = True
        Me.dgtRetroJaneiro.Width = 45
        '
        'dgtDifJaneiro
        '
        Me.dgtDifJaneiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDifJaneiro.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtDifJaneiro.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDifJaneiro.HeaderText = "Dif."
        Me.dgtDifJaneiro.Name = "dgtDifJaneiro"
        Me.dgtDifJaneiro.[ReadOnly] = True
        Me.dgtDifJaneiro.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDifJaneiro.Width = 45
        '
        'dgtAtualFevereiro
        '
        Me.dgtAtualFevereiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.NullValue = Nothing
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtAtualFevereiro.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtAtualFevereiro.HeaderText = "Atual"
        Me.dgtAtualFevereiro.Name = "dgtAtualFevereiro"
        Me.dgtAtualFevereiro.[ReadOnly] = True
        Me.dgtAtualFevereiro.Width = 45
        '
        'dgtRetroFevereiro
        '
        Me.dgtRetroFevereiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRetroFevereiro.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtRetroFevereiro.HeaderText = "C/ Retro."
        Me.dgtRetroFevereiro.Name = "dgtRetroFevereiro"
        Me.dgtRetroFevereiro.[ReadOnly] = True
        Me.dgtRetroFevereiro.Width = 45
        '
        'dgtDifFevereiro
        '
        Me.dgtDifFevereiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDifFevereiro.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDifFevereiro.HeaderText = "Dif."
        Me.dgtDifFevereiro.Name = "dgtDifFevereiro"
        Me.dgtDifFevereiro.[ReadOnly] = True
        Me.dgtDifFevereiro.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDifFevereiro.Width = 45
        '
        'dgtAtualMarco
        '
        Me.dgtAtualMarco.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtAtualMarco.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtAtualMarco.HeaderText = "Atual"
        Me.dgtAtualMarco.Name = "dgtAtualMarco"
        Me.dgtAtualMarco.[ReadOnly] = True
        Me.dgtAtualMarco.Width = 45
        '
        'dgtRetroMarco
        '
        Me.dgtRetroMarco.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRetroMarco.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtRetroMarco.HeaderText = "C/ Retro."
        Me.dgtRetroMarco.Name = "dgtRetroMarco"
        Me.dgtRetroMarco.[ReadOnly] = True
        Me.dgtRetroMarco.Width = 45
        '
        'dgtDifMarco
        '
        Me.dgtDifMarco.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDifMarco.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDifMarco.HeaderText = "Dif."
        Me.dgtDifMarco.Name = "dgtDifMarco"
        Me.dgtDifMarco.[ReadOnly] = True
        Me.dgtDifMarco.Width = 45
        '
        'dgtAtualAbril
        '
        Me.dgtAtualAbril.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtAtualAbril.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtAtualAbril.HeaderText = "Atual"
        Me.dgtAtualAbril.Name = "dgtAtualAbril"
        Me.dgtAtualAbril.[ReadOnly] = True
        Me.dgtAtualAbril.Width = 45
        '
        'dgtRetroAbril
        '
        Me.dgtRetroAbril.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtRetroAbril.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtRetroAbril.HeaderText = "S/ Retro."
        Me.dgtRetroAbril.Name = "dgtRetroAbril"
        Me.dgtRetroAbril.[ReadOnly] = True
        Me.dgtRetroAbril.Width = 45
        '
        'dgtDifAbril
        '
        Me.dgtDifAbril.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.NullValue = Nothing
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtDifAbril.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtDifAbril.HeaderText = "Dif."
        Me.dgtDifAbril.Name = "dgtDifAbril"
        Me.dgtDifAbril.[ReadOnly] = True
        Me.dgtDifAbril.Width = 45
        '
        'dgtFinal
        '
        Me.dgtFinal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.NullValue = Nothing
        DataGridViewCellStyle22.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtFinal.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtFinal.HeaderText = "Final"
        Me.dgtFinal.Name = "dgtFinal"
        Me.dgtFinal.Width = 45
        '
        'JDiferencaIRS_DL10B
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdExcel)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.DGAbonos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(900, 386)
        Me.Text = "RECALCULAR VENCIMENTOS"
        CType(Me.DGAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGAbonos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDifJaneiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDifFevereiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtDifMarco As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAtualJaneiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRetroJaneiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAtualFevereiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRetroFevereiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAtualMarco As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRetroMarco As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAtualAbril As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRetroAbril As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDifAbril As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFinal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
