Partial Class MenuRequisicaoFundos
    Inherits InovarMais.Core.Web.UserControlBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGRubricasReqFundos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtReqAcumulado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDispAcumulado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSaldoAnterior = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv190 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv191 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv192 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv197 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv198 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv199 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv957 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtActiv519 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataPag = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFolhas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSaldoSeguinte = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtNumeroGuia = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnCriarEditarGuia = New Gizmox.WebGUI.Forms.Button()
        Me.btNotasMensais = New Gizmox.WebGUI.Forms.Button()
        Me.btResumo = New Gizmox.WebGUI.Forms.Button()
        Me.btFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.cmbFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btCorrigeSaldo = New Gizmox.WebGUI.Forms.Button()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.btApagarRubrica = New Gizmox.WebGUI.Forms.Button()
        Me.btNovaRubrica = New Gizmox.WebGUI.Forms.Button()
        Me.lbLog = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.txtNumeroRequisicao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv957 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv519 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtSaldoSeguinte = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtFolhas = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtSaldoAnterior = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDispAcumulado = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtReqAcumulado = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv199 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv198 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv197 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv192 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv191 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalActiv190 = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalRequisicao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.DGRubricas_PlanoActividades = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtRubrica_PlanoActividade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRequisitadoAcumulado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDispendidoAcumulado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEncargosMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.TotalEncargosMes = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalDispAcumulado = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalReqAcumulado = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel5.SuspendLayout
        CType(Me.DGRubricasReqFundos,System.ComponentModel.ISupportInitialize).BeginInit
        Panel2.SuspendLayout
        Panel1.SuspendLayout
        Panel3.SuspendLayout
        CType(Me.DGRubricas_PlanoActividades,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel4.SuspendLayout
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101,Byte),Integer), CType(CType(147,Byte),Integer), CType(CType(207,Byte),Integer))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 1123!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8!))
        TableLayoutPanel1.Controls.Add(Me.Panel5, 1, 3)
        TableLayoutPanel1.Controls.Add(Label4, 3, 1)
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Panel1, 1, 4)
        TableLayoutPanel1.Controls.Add(Panel3, 3, 3)
        TableLayoutPanel1.Controls.Add(Me.Panel4, 3, 4)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 6
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 55!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5!))
        TableLayoutPanel1.Size = New System.Drawing.Size(1058, 374)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DGRubricasReqFundos)
        Me.Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(5, 60)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1123, 279)
        Me.Panel5.TabIndex = 3
        '
        'DGRubricasReqFundos
        '
        Me.DGRubricasReqFundos.AllowDrag = false
        Me.DGRubricasReqFundos.AllowUserToAddRows = false
        Me.DGRubricasReqFundos.AllowUserToResizeColumns = false
        Me.DGRubricasReqFundos.AllowUserToResizeRows = false
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasReqFundos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGRubricasReqFundos.BackgroundColor = System.Drawing.Color.White
        Me.DGRubricasReqFundos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGRubricasReqFundos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGRubricasReqFundos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRubricasReqFundos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGRubricasReqFundos.ColumnHeadersHeight = 26
        Me.DGRubricasReqFundos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtReqAcumulado, Me.dgtDispAcumulado, Me.dgtSaldoAnterior, Me.DataGridViewTextBoxColumn2, Me.dgtRubrica, Me.dgtTotal, Me.dgtActiv190, Me.dgtActiv191, Me.dgtActiv192, Me.dgtActiv197, Me.dgtActiv198, Me.dgtActiv199, Me.dgtActiv957, Me.dgtActiv519, Me.dgtDataPag, Me.dgtFolhas, Me.dgtSaldoSeguinte, Me.DataGridViewTextBoxColumn1})
        Me.DGRubricasReqFundos.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGRubricasReqFundos.Location = New System.Drawing.Point(0, 0)
        Me.DGRubricasReqFundos.Name = "DGRubricasReqFundos"
        Me.DGRubricasReqFundos.ReadOnly = true
        Me.DGRubricasReqFundos.RowHeadersVisible = false
        Me.DGRubricasReqFundos.RowHeadersWidth = 50
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRubricasReqFundos.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGRubricasReqFundos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricasReqFundos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRubricasReqFundos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGRubricasReqFundos.Size = New System.Drawing.Size(1123, 279)
        Me.DGRubricasReqFundos.TabIndex = 0
        Me.DGRubricasReqFundos.UseInternalPaging = false
        '
        'dgtReqAcumulado
        '
        Me.dgtReqAcumulado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.NullValue = Nothing
        Me.dgtReqAcumulado.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtReqAcumulado.HeaderText = "Req. Acum."
        Me.dgtReqAcumulado.Name = "dgtReqAcumulado"
        Me.dgtReqAcumulado.ReadOnly = true
        Me.dgtReqAcumulado.Width = 85
        '
        'dgtDispAcumulado
        '
        Me.dgtDispAcumulado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        Me.dgtDispAcumulado.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDispAcumulado.HeaderText = "Disp. Acum."
        Me.dgtDispAcumulado.Name = "dgtDispAcumulado"
        Me.dgtDispAcumulado.ReadOnly = true
        Me.dgtDispAcumulado.Width = 85
        '
        'dgtSaldoAnterior
        '
        Me.dgtSaldoAnterior.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        Me.dgtSaldoAnterior.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtSaldoAnterior.HeaderText = "Saldo"
        Me.dgtSaldoAnterior.Name = "dgtSaldoAnterior"
        Me.dgtSaldoAnterior.ReadOnly = true
        Me.dgtSaldoAnterior.Width = 58
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = true
        Me.DataGridViewTextBoxColumn2.Width = 10
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtRubrica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica.HeaderText = "Rubrica"
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = true
        Me.dgtRubrica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica.Width = 80
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtTotal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = true
        Me.dgtTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotal.Width = 66
        '
        'dgtActiv190
        '
        Me.dgtActiv190.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtActiv190.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtActiv190.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtActiv190.HeaderText = " 190"
        Me.dgtActiv190.Name = "dgtActiv190"
        Me.dgtActiv190.ReadOnly = true
        Me.dgtActiv190.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtActiv190.Width = 66
        '
        'dgtActiv191
        '
        Me.dgtActiv191.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtActiv191.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtActiv191.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtActiv191.HeaderText = " 191"
        Me.dgtActiv191.Name = "dgtActiv191"
        Me.dgtActiv191.ReadOnly = true
        Me.dgtActiv191.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtActiv191.Width = 66
        '
        'dgtActiv192
        '
        Me.dgtActiv192.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtActiv192.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtActiv192.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtActiv192.HeaderText = " 192"
        Me.dgtActiv192.Name = "dgtActiv192"
        Me.dgtActiv192.ReadOnly = true
        Me.dgtActiv192.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtActiv192.Width = 66
        '
        'dgtActiv197
        '
        Me.dgtActiv197.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtActiv197.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtActiv197.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtActiv197.HeaderText = " 197"
        Me.dgtActiv197.Name = "dgtActiv197"
        Me.dgtActiv197.ReadOnly = true
        Me.dgtActiv197.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtActiv197.Width = 66
        '
        'dgtActiv198
        '
        Me.dgtActiv198.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtActiv198.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtActiv198.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtActiv198.HeaderText = " 198"
        Me.dgtActiv198.Name = "dgtActiv198"
        Me.dgtActiv198.ReadOnly = true
        Me.dgtActiv198.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtActiv198.Width = 66
        '
        'dgtActiv199
        '
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtActiv199.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtActiv199.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtActiv199.HeaderText = " 199"
        Me.dgtActiv199.Name = "dgtActiv199"
        Me.dgtActiv199.ReadOnly = true
        Me.dgtActiv199.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtActiv199.Width = 66
        '
        'dgtActiv957
        '
        Me.dgtActiv957.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.NullValue = Nothing
        Me.dgtActiv957.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtActiv957.HeaderText = " 957"
        Me.dgtActiv957.Name = "dgtActiv957"
        Me.dgtActiv957.ReadOnly = true
        Me.dgtActiv957.Width = 66
        '
        'dgtActiv519
        '
        Me.dgtActiv519.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle25.NullValue = Nothing
        Me.dgtActiv519.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtActiv519.HeaderText = " 519"
        Me.dgtActiv519.Name = "dgtActiv519"
        Me.dgtActiv519.ReadOnly = true
        Me.dgtActiv519.Width = 66
        '
        'dgtDataPag
        '
        Me.dgtDataPag.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataPag.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtDataPag.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataPag.HeaderText = "Pag."
        Me.dgtDataPag.Name = "dgtDataPag"
        Me.dgtDataPag.ReadOnly = true
        Me.dgtDataPag.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataPag.Width = 61
        '
        'dgtFolhas
        '
        Me.dgtFolhas.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.NullValue = Nothing
        Me.dgtFolhas.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtFolhas.HeaderText = "Folhas"
        Me.dgtFolhas.Name = "dgtFolhas"
        Me.dgtFolhas.ReadOnly = true
        Me.dgtFolhas.Width = 66
        '
        'dgtSaldoSeguinte
        '
        Me.dgtSaldoSeguinte.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.NullValue = Nothing
        Me.dgtSaldoSeguinte.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgtSaldoSeguinte.HeaderText = "Saldo"
        Me.dgtSaldoSeguinte.Name = "dgtSaldoSeguinte"
        Me.dgtSaldoSeguinte.ReadOnly = true
        Me.dgtSaldoSeguinte.Width = 58
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 15
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label4.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(1067, 38)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(8, 22)
        Label4.TabIndex = 3
        Label4.Text = "Plano de Actividades"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label4.Visible = false
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel2.Controls.Add(Me.txtNumeroGuia)
        Panel2.Controls.Add(Me.btnCriarEditarGuia)
        Panel2.Controls.Add(Me.btNotasMensais)
        Panel2.Controls.Add(Me.btResumo)
        Panel2.Controls.Add(Me.btFicheiro)
        Panel2.Controls.Add(Me.cmbFF)
        Panel2.Controls.Add(Label1)
        Panel2.Controls.Add(Me.btCorrigeSaldo)
        Panel2.Controls.Add(Me.txtObservacoes)
        Panel2.Controls.Add(Me.btApagarRubrica)
        Panel2.Controls.Add(Me.btNovaRubrica)
        Panel2.Controls.Add(Me.lbLog)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label7)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label5)
        Panel2.Controls.Add(Me.btGravar)
        Panel2.Controls.Add(Me.btRecalcular)
        Panel2.Controls.Add(Me.txtNumeroRequisicao)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(1057, 55)
        Panel2.TabIndex = 0
        '
        'txtNumeroGuia
        '
        Me.txtNumeroGuia.AllowDrag = false
        Me.txtNumeroGuia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroGuia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroGuia.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroGuia.Location = New System.Drawing.Point(470, 29)
        Me.txtNumeroGuia.Name = "txtNumeroGuia"
        Me.txtNumeroGuia.ReadOnly = true
        Me.txtNumeroGuia.Size = New System.Drawing.Size(29, 22)
        Me.txtNumeroGuia.TabIndex = 1
        Me.txtNumeroGuia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumeroGuia, "Pesquisar processo ou nome (Click em ""Enter"", depois de escrever, para pesquisar)")
        '
        'btnCriarEditarGuia
        '
        Me.btnCriarEditarGuia.BackColor = System.Drawing.Color.White
        Me.btnCriarEditarGuia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnCriarEditarGuia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btnCriarEditarGuia.Location = New System.Drawing.Point(331, 29)
        Me.btnCriarEditarGuia.Name = "btnCriarEditarGuia"
        Me.btnCriarEditarGuia.Size = New System.Drawing.Size(138, 22)
        Me.btnCriarEditarGuia.TabIndex = 2
        Me.btnCriarEditarGuia.Text = "Criar nota de receita"
        Me.ToolTip1.SetToolTip(Me.btnCriarEditarGuia, "Criar nota de receita")
        '
        'btNotasMensais
        '
        Me.btNotasMensais.BackColor = System.Drawing.Color.White
        Me.btNotasMensais.CustomTemplate = "BtNotas_Style"
        Me.btNotasMensais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btNotasMensais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btNotasMensais.Location = New System.Drawing.Point(501, 28)
        Me.btNotasMensais.Name = "btNotasMensais"
        Me.btNotasMensais.Size = New System.Drawing.Size(23, 25)
        Me.btNotasMensais.TabIndex = 2
        Me.btNotasMensais.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNotasMensais, "Notas")
        '
        'btResumo
        '
        Me.btResumo.BackColor = System.Drawing.Color.White
        Me.btResumo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btResumo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btResumo.Location = New System.Drawing.Point(917, 3)
        Me.btResumo.Name = "btResumo"
        Me.btResumo.Size = New System.Drawing.Size(132, 22)
        Me.btResumo.TabIndex = 2
        Me.btResumo.Text = "Resumo dos valores"
        Me.ToolTip1.SetToolTip(Me.btResumo, "Valores resumo da requisição de fundos")
        Me.btResumo.Visible = false
        '
        'btFicheiro
        '
        Me.btFicheiro.BackColor = System.Drawing.Color.White
        Me.btFicheiro.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        Me.btFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btFicheiro.Location = New System.Drawing.Point(917, 27)
        Me.btFicheiro.Name = "btFicheiro"
        Me.btFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btFicheiro.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btFicheiro, "Anexar o documento da requisição de fundos assinado digitalmente")
        Me.btFicheiro.Visible = false
        '
        'cmbFF
        '
        Me.cmbFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFF.Location = New System.Drawing.Point(273, 5)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.Size = New System.Drawing.Size(53, 25)
        Me.cmbFF.TabIndex = 1
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label1.Location = New System.Drawing.Point(241, 2)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(29, 23)
        Label1.TabIndex = 0
        Label1.Text = "F. F."
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btCorrigeSaldo
        '
        Me.btCorrigeSaldo.BackColor = System.Drawing.Color.White
        Me.btCorrigeSaldo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btCorrigeSaldo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btCorrigeSaldo.Location = New System.Drawing.Point(451, 2)
        Me.btCorrigeSaldo.Name = "btCorrigeSaldo"
        Me.btCorrigeSaldo.Size = New System.Drawing.Size(23, 25)
        Me.btCorrigeSaldo.TabIndex = 2
        Me.btCorrigeSaldo.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btCorrigeSaldo, "Corrigir Saldos")
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = false
        Me.txtObservacoes.Location = New System.Drawing.Point(528, 4)
        Me.txtObservacoes.MaxLength = 500
        Me.txtObservacoes.Multiline = true
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(386, 48)
        Me.txtObservacoes.TabIndex = 3
        '
        'btApagarRubrica
        '
        Me.btApagarRubrica.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagarRubrica.BackColor = System.Drawing.Color.White
        Me.btApagarRubrica.CustomTemplate = "BtApagar_Style"
        Me.btApagarRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btApagarRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btApagarRubrica.Location = New System.Drawing.Point(1033, 33)
        Me.btApagarRubrica.Name = "btApagarRubrica"
        Me.btApagarRubrica.Size = New System.Drawing.Size(23, 22)
        Me.btApagarRubrica.TabIndex = 2
        Me.btApagarRubrica.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarRubrica, "Apagar Rubrica")
        '
        'btNovaRubrica
        '
        Me.btNovaRubrica.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovaRubrica.BackColor = System.Drawing.Color.White
        Me.btNovaRubrica.CustomTemplate = "BtAdicionar_Style"
        Me.btNovaRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btNovaRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btNovaRubrica.Location = New System.Drawing.Point(1008, 33)
        Me.btNovaRubrica.Name = "btNovaRubrica"
        Me.btNovaRubrica.Size = New System.Drawing.Size(23, 22)
        Me.btNovaRubrica.TabIndex = 1
        Me.btNovaRubrica.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovaRubrica, "Nova Rubrica")
        '
        'lbLog
        '
        Me.lbLog.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.lbLog.Location = New System.Drawing.Point(6, 28)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(320, 27)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "L"
        Me.ToolTip1.SetToolTip(Me.lbLog, "Duplo click para ver detalhes")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.DropDownWidth = 150
        Me.cmbMes.Location = New System.Drawing.Point(119, 5)
        Me.cmbMes.MaxDropDownItems = 12
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(117, 25)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(33, 5)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(49, 25)
        Me.cmbAno.TabIndex = 1
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label7.Location = New System.Drawing.Point(3, 2)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(36, 23)
        Label7.TabIndex = 0
        Label7.Text = "Ano"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label3.Location = New System.Drawing.Point(86, 2)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(37, 23)
        Label3.TabIndex = 0
        Label3.Text = "Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label5.Location = New System.Drawing.Point(326, 2)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(86, 23)
        Label5.TabIndex = 0
        Label5.Text = "Nº Requisição"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btGravar.Location = New System.Drawing.Point(501, 2)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 2
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'btRecalcular
        '
        Me.btRecalcular.BackColor = System.Drawing.Color.White
        Me.btRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btRecalcular.Location = New System.Drawing.Point(476, 2)
        Me.btRecalcular.Name = "btRecalcular"
        Me.btRecalcular.Size = New System.Drawing.Size(23, 25)
        Me.btRecalcular.TabIndex = 2
        Me.btRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecalcular, "Recalcular Requisição de Fundos")
        '
        'txtNumeroRequisicao
        '
        Me.txtNumeroRequisicao.AllowDrag = false
        Me.txtNumeroRequisicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroRequisicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroRequisicao.CustomStyle = "Masked"
        Me.txtNumeroRequisicao.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroRequisicao.Location = New System.Drawing.Point(417, 5)
        Me.txtNumeroRequisicao.Name = "txtNumeroRequisicao"
        Me.txtNumeroRequisicao.Size = New System.Drawing.Size(29, 20)
        Me.txtNumeroRequisicao.TabIndex = 1
        Me.txtNumeroRequisicao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Controls.Add(Me.txtTotalActiv957)
        Panel1.Controls.Add(Me.txtTotalActiv519)
        Panel1.Controls.Add(Me.txtSaldoSeguinte)
        Panel1.Controls.Add(Me.txtFolhas)
        Panel1.Controls.Add(Me.txtSaldoAnterior)
        Panel1.Controls.Add(Me.txtDispAcumulado)
        Panel1.Controls.Add(Me.txtReqAcumulado)
        Panel1.Controls.Add(Me.txtTotalActiv199)
        Panel1.Controls.Add(Me.txtTotalActiv198)
        Panel1.Controls.Add(Me.txtTotalActiv197)
        Panel1.Controls.Add(Me.txtTotalActiv192)
        Panel1.Controls.Add(Me.txtTotalActiv191)
        Panel1.Controls.Add(Me.txtTotalActiv190)
        Panel1.Controls.Add(Me.txtTotalRequisicao)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(8, 342)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(1057, 30)
        Panel1.TabIndex = 0
        '
        'txtTotalActiv957
        '
        Me.txtTotalActiv957.AllowDrag = false
        Me.txtTotalActiv957.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv957.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv957.CustomStyle = "Masked"
        Me.txtTotalActiv957.Enabled = false
        Me.txtTotalActiv957.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv957.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv957.Location = New System.Drawing.Point(785, -1)
        Me.txtTotalActiv957.Name = "txtTotalActiv957"
        Me.txtTotalActiv957.ReadOnly = true
        Me.txtTotalActiv957.Size = New System.Drawing.Size(67, 20)
        Me.txtTotalActiv957.TabIndex = 1
        Me.txtTotalActiv957.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalActiv519
        '
        Me.txtTotalActiv519.AllowDrag = false
        Me.txtTotalActiv519.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv519.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv519.CustomStyle = "Masked"
        Me.txtTotalActiv519.Enabled = false
        Me.txtTotalActiv519.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv519.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv519.Location = New System.Drawing.Point(852, -1)
        Me.txtTotalActiv519.Name = "txtTotalActiv519"
        Me.txtTotalActiv519.ReadOnly = true
        Me.txtTotalActiv519.Size = New System.Drawing.Size(67, 20)
        Me.txtTotalActiv519.TabIndex = 1
        Me.txtTotalActiv519.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSaldoSeguinte
        '
        Me.txtSaldoSeguinte.AllowDrag = false
        Me.txtSaldoSeguinte.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSaldoSeguinte.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSaldoSeguinte.CustomStyle = "Masked"
        Me.txtSaldoSeguinte.Enabled = false
        Me.txtSaldoSeguinte.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSaldoSeguinte.ForeColor = System.Drawing.Color.DimGray
        Me.txtSaldoSeguinte.Location = New System.Drawing.Point(1038, -1)
        Me.txtSaldoSeguinte.Name = "txtSaldoSeguinte"
        Me.txtSaldoSeguinte.ReadOnly = true
        Me.txtSaldoSeguinte.Size = New System.Drawing.Size(60, 20)
        Me.txtSaldoSeguinte.TabIndex = 1
        Me.txtSaldoSeguinte.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtFolhas
        '
        Me.txtFolhas.AllowDrag = false
        Me.txtFolhas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFolhas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFolhas.CustomStyle = "Masked"
        Me.txtFolhas.Enabled = false
        Me.txtFolhas.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtFolhas.ForeColor = System.Drawing.Color.DimGray
        Me.txtFolhas.Location = New System.Drawing.Point(972, -1)
        Me.txtFolhas.Name = "txtFolhas"
        Me.txtFolhas.ReadOnly = true
        Me.txtFolhas.Size = New System.Drawing.Size(67, 20)
        Me.txtFolhas.TabIndex = 1
        Me.txtFolhas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSaldoAnterior
        '
        Me.txtSaldoAnterior.AllowDrag = false
        Me.txtSaldoAnterior.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSaldoAnterior.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSaldoAnterior.CustomStyle = "Masked"
        Me.txtSaldoAnterior.Enabled = false
        Me.txtSaldoAnterior.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSaldoAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.txtSaldoAnterior.Location = New System.Drawing.Point(171, -1)
        Me.txtSaldoAnterior.Name = "txtSaldoAnterior"
        Me.txtSaldoAnterior.ReadOnly = true
        Me.txtSaldoAnterior.Size = New System.Drawing.Size(61, 20)
        Me.txtSaldoAnterior.TabIndex = 1
        Me.txtSaldoAnterior.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtDispAcumulado
        '
        Me.txtDispAcumulado.AllowDrag = false
        Me.txtDispAcumulado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDispAcumulado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDispAcumulado.CustomStyle = "Masked"
        Me.txtDispAcumulado.Enabled = false
        Me.txtDispAcumulado.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDispAcumulado.ForeColor = System.Drawing.Color.DimGray
        Me.txtDispAcumulado.Location = New System.Drawing.Point(88, -1)
        Me.txtDispAcumulado.Name = "txtDispAcumulado"
        Me.txtDispAcumulado.ReadOnly = true
        Me.txtDispAcumulado.Size = New System.Drawing.Size(84, 20)
        Me.txtDispAcumulado.TabIndex = 1
        Me.txtDispAcumulado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtReqAcumulado
        '
        Me.txtReqAcumulado.AllowDrag = false
        Me.txtReqAcumulado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReqAcumulado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReqAcumulado.CustomStyle = "Masked"
        Me.txtReqAcumulado.Enabled = false
        Me.txtReqAcumulado.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtReqAcumulado.ForeColor = System.Drawing.Color.DimGray
        Me.txtReqAcumulado.Location = New System.Drawing.Point(5, -1)
        Me.txtReqAcumulado.Name = "txtReqAcumulado"
        Me.txtReqAcumulado.ReadOnly = true
        Me.txtReqAcumulado.Size = New System.Drawing.Size(84, 20)
        Me.txtReqAcumulado.TabIndex = 1
        Me.txtReqAcumulado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalActiv199
        '
        Me.txtTotalActiv199.AllowDrag = false
        Me.txtTotalActiv199.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv199.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv199.CustomStyle = "Masked"
        Me.txtTotalActiv199.Enabled = false
        Me.txtTotalActiv199.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv199.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv199.Location = New System.Drawing.Point(719, -1)
        Me.txtTotalActiv199.Name = "txtTotalActiv199"
        Me.txtTotalActiv199.ReadOnly = true
        Me.txtTotalActiv199.Size = New System.Drawing.Size(67, 20)
        Me.txtTotalActiv199.TabIndex = 1
        Me.txtTotalActiv199.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalActiv198
        '
        Me.txtTotalActiv198.AllowDrag = false
        Me.txtTotalActiv198.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv198.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv198.CustomStyle = "Masked"
        Me.txtTotalActiv198.Enabled = false
        Me.txtTotalActiv198.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv198.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv198.Location = New System.Drawing.Point(653, -1)
        Me.txtTotalActiv198.Name = "txtTotalActiv198"
        Me.txtTotalActiv198.ReadOnly = true
        Me.txtTotalActiv198.Size = New System.Drawing.Size(68, 20)
        Me.txtTotalActiv198.TabIndex = 1
        Me.txtTotalActiv198.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalActiv197
        '
        Me.txtTotalActiv197.AllowDrag = false
        Me.txtTotalActiv197.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv197.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv197.CustomStyle = "Masked"
        Me.txtTotalActiv197.Enabled = false
        Me.txtTotalActiv197.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv197.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv197.Location = New System.Drawing.Point(587, -1)
        Me.txtTotalActiv197.Name = "txtTotalActiv197"
        Me.txtTotalActiv197.ReadOnly = true
        Me.txtTotalActiv197.Size = New System.Drawing.Size(68, 20)
        Me.txtTotalActiv197.TabIndex = 1
        Me.txtTotalActiv197.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalActiv192
        '
        Me.txtTotalActiv192.AllowDrag = false
        Me.txtTotalActiv192.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv192.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv192.CustomStyle = "Masked"
        Me.txtTotalActiv192.Enabled = false
        Me.txtTotalActiv192.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv192.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv192.Location = New System.Drawing.Point(521, -1)
        Me.txtTotalActiv192.Name = "txtTotalActiv192"
        Me.txtTotalActiv192.ReadOnly = true
        Me.txtTotalActiv192.Size = New System.Drawing.Size(68, 20)
        Me.txtTotalActiv192.TabIndex = 1
        Me.txtTotalActiv192.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalActiv191
        '
        Me.txtTotalActiv191.AllowDrag = false
        Me.txtTotalActiv191.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv191.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv191.CustomStyle = "Masked"
        Me.txtTotalActiv191.Enabled = false
        Me.txtTotalActiv191.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv191.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv191.Location = New System.Drawing.Point(455, -1)
        Me.txtTotalActiv191.Name = "txtTotalActiv191"
        Me.txtTotalActiv191.ReadOnly = true
        Me.txtTotalActiv191.Size = New System.Drawing.Size(68, 20)
        Me.txtTotalActiv191.TabIndex = 1
        Me.txtTotalActiv191.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalActiv190
        '
        Me.txtTotalActiv190.AllowDrag = false
        Me.txtTotalActiv190.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalActiv190.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalActiv190.CustomStyle = "Masked"
        Me.txtTotalActiv190.Enabled = false
        Me.txtTotalActiv190.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalActiv190.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalActiv190.Location = New System.Drawing.Point(389, -1)
        Me.txtTotalActiv190.Name = "txtTotalActiv190"
        Me.txtTotalActiv190.ReadOnly = true
        Me.txtTotalActiv190.Size = New System.Drawing.Size(68, 20)
        Me.txtTotalActiv190.TabIndex = 1
        Me.txtTotalActiv190.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalRequisicao
        '
        Me.txtTotalRequisicao.AllowDrag = false
        Me.txtTotalRequisicao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalRequisicao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalRequisicao.CustomStyle = "Masked"
        Me.txtTotalRequisicao.Enabled = false
        Me.txtTotalRequisicao.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalRequisicao.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalRequisicao.Location = New System.Drawing.Point(323, -1)
        Me.txtTotalRequisicao.Name = "txtTotalRequisicao"
        Me.txtTotalRequisicao.ReadOnly = true
        Me.txtTotalRequisicao.Size = New System.Drawing.Size(68, 20)
        Me.txtTotalRequisicao.TabIndex = 1
        Me.txtTotalRequisicao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel3.Controls.Add(Me.DGRubricas_PlanoActividades)
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel3.Location = New System.Drawing.Point(1067, 60)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(8, 279)
        Panel3.TabIndex = 0
        '
        'DGRubricas_PlanoActividades
        '
        Me.DGRubricas_PlanoActividades.AllowDrag = false
        Me.DGRubricas_PlanoActividades.AllowUserToAddRows = false
        Me.DGRubricas_PlanoActividades.AllowUserToResizeColumns = false
        Me.DGRubricas_PlanoActividades.AllowUserToResizeRows = false
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricas_PlanoActividades.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.DGRubricas_PlanoActividades.BackgroundColor = System.Drawing.Color.White
        Me.DGRubricas_PlanoActividades.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGRubricas_PlanoActividades.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGRubricas_PlanoActividades.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRubricas_PlanoActividades.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DGRubricas_PlanoActividades.ColumnHeadersHeight = 26
        Me.DGRubricas_PlanoActividades.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtRubrica_PlanoActividade, Me.dgtRequisitadoAcumulado, Me.dgtDispendidoAcumulado, Me.dgtEncargosMes, Me.dgt})
        Me.DGRubricas_PlanoActividades.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGRubricas_PlanoActividades.Location = New System.Drawing.Point(0, 0)
        Me.DGRubricas_PlanoActividades.Name = "DGRubricas_PlanoActividades"
        Me.DGRubricas_PlanoActividades.ReadOnly = true
        Me.DGRubricas_PlanoActividades.RowHeadersVisible = false
        Me.DGRubricas_PlanoActividades.RowHeadersWidth = 50
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(241,Byte),Integer))
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRubricas_PlanoActividades.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DGRubricas_PlanoActividades.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRubricas_PlanoActividades.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRubricas_PlanoActividades.Size = New System.Drawing.Size(8, 279)
        Me.DGRubricas_PlanoActividades.TabIndex = 0
        Me.DGRubricas_PlanoActividades.UseInternalPaging = false
        Me.DGRubricas_PlanoActividades.Visible = false
        '
        'dgtRubrica_PlanoActividade
        '
        Me.dgtRubrica_PlanoActividade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRubrica_PlanoActividade.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgtRubrica_PlanoActividade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRubrica_PlanoActividade.HeaderText = "Rubrica"
        Me.dgtRubrica_PlanoActividade.Name = "dgtRubrica_PlanoActividade"
        Me.dgtRubrica_PlanoActividade.ReadOnly = true
        Me.dgtRubrica_PlanoActividade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRubrica_PlanoActividade.Width = 70
        '
        'dgtRequisitadoAcumulado
        '
        Me.dgtRequisitadoAcumulado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRequisitadoAcumulado.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgtRequisitadoAcumulado.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRequisitadoAcumulado.HeaderText = "Req. Acum."
        Me.dgtRequisitadoAcumulado.Name = "dgtRequisitadoAcumulado"
        Me.dgtRequisitadoAcumulado.ReadOnly = true
        Me.dgtRequisitadoAcumulado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtRequisitadoAcumulado.ToolTipText = "Requisitado Acumulado"
        Me.dgtRequisitadoAcumulado.Width = 94
        '
        'dgtDispendidoAcumulado
        '
        Me.dgtDispendidoAcumulado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDispendidoAcumulado.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtDispendidoAcumulado.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDispendidoAcumulado.HeaderText = "Disp. Acum."
        Me.dgtDispendidoAcumulado.Name = "dgtDispendidoAcumulado"
        Me.dgtDispendidoAcumulado.ReadOnly = true
        Me.dgtDispendidoAcumulado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDispendidoAcumulado.ToolTipText = "Dispendido Acumulado"
        Me.dgtDispendidoAcumulado.Width = 94
        '
        'dgtEncargosMes
        '
        Me.dgtEncargosMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle36.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.dgtEncargosMes.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgtEncargosMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEncargosMes.HeaderText = "Encargos Mês"
        Me.dgtEncargosMes.Name = "dgtEncargosMes"
        Me.dgtEncargosMes.ReadOnly = true
        Me.dgtEncargosMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEncargosMes.Width = 96
        '
        'dgt
        '
        Me.dgt.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgt.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgt.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt.HeaderText = " "
        Me.dgt.Name = "dgt"
        Me.dgt.ReadOnly = true
        Me.dgt.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt.Width = 42
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel4.Controls.Add(Me.TotalEncargosMes)
        Me.Panel4.Controls.Add(Me.txtTotalDispAcumulado)
        Me.Panel4.Controls.Add(Me.txtTotalReqAcumulado)
        Me.Panel4.Controls.Add(Label6)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(1067, 339)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(8, 30)
        Me.Panel4.TabIndex = 0
        '
        'TotalEncargosMes
        '
        Me.TotalEncargosMes.AllowDrag = false
        Me.TotalEncargosMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TotalEncargosMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TotalEncargosMes.CustomStyle = "Masked"
        Me.TotalEncargosMes.Enabled = false
        Me.TotalEncargosMes.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TotalEncargosMes.ForeColor = System.Drawing.Color.DimGray
        Me.TotalEncargosMes.Location = New System.Drawing.Point(258, -1)
        Me.TotalEncargosMes.Name = "TotalEncargosMes"
        Me.TotalEncargosMes.ReadOnly = true
        Me.TotalEncargosMes.Size = New System.Drawing.Size(97, 20)
        Me.TotalEncargosMes.TabIndex = 1
        Me.TotalEncargosMes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.TotalEncargosMes.Visible = false
        '
        'txtTotalDispAcumulado
        '
        Me.txtTotalDispAcumulado.AllowDrag = false
        Me.txtTotalDispAcumulado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDispAcumulado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDispAcumulado.CustomStyle = "Masked"
        Me.txtTotalDispAcumulado.Enabled = false
        Me.txtTotalDispAcumulado.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalDispAcumulado.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDispAcumulado.Location = New System.Drawing.Point(164, -1)
        Me.txtTotalDispAcumulado.Name = "txtTotalDispAcumulado"
        Me.txtTotalDispAcumulado.ReadOnly = true
        Me.txtTotalDispAcumulado.Size = New System.Drawing.Size(96, 20)
        Me.txtTotalDispAcumulado.TabIndex = 1
        Me.txtTotalDispAcumulado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.txtTotalDispAcumulado.Visible = false
        '
        'txtTotalReqAcumulado
        '
        Me.txtTotalReqAcumulado.AllowDrag = false
        Me.txtTotalReqAcumulado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalReqAcumulado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalReqAcumulado.CustomStyle = "Masked"
        Me.txtTotalReqAcumulado.Enabled = false
        Me.txtTotalReqAcumulado.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalReqAcumulado.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalReqAcumulado.Location = New System.Drawing.Point(70, -1)
        Me.txtTotalReqAcumulado.Name = "txtTotalReqAcumulado"
        Me.txtTotalReqAcumulado.ReadOnly = true
        Me.txtTotalReqAcumulado.Size = New System.Drawing.Size(95, 20)
        Me.txtTotalReqAcumulado.TabIndex = 1
        Me.txtTotalReqAcumulado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.txtTotalReqAcumulado.Visible = false
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label6.Location = New System.Drawing.Point(7, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(48, 23)
        Label6.TabIndex = 0
        Label6.Text = "TOTAL"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label6.Visible = false
        '
        'MenuRequisicaoFundos
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(1124, 374)
        Me.Panel5.ResumeLayout(false)
        CType(Me.DGRubricasReqFundos,System.ComponentModel.ISupportInitialize).EndInit
        Panel2.ResumeLayout(false)
        Panel1.ResumeLayout(false)
        Panel3.ResumeLayout(false)
        CType(Me.DGRubricas_PlanoActividades,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel4.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
End Class
