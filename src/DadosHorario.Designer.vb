Partial Class DadosHorario
    Inherits UserControlWithAnoLectivo

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.TxtHorasNaoLectivas = New Gizmox.WebGUI.Forms.TextBox()
        Me.TableLayoutPanel7 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.TxtHorasLectivasEnsinoSecundario = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtHorasLectivas3Ciclo = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtHorasLectivas2Ciclo = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtHorasLectivas1Ciclo = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtHorasLectivasPre = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtHorasLectivasTotal = New Gizmox.WebGUI.Forms.TextBox()
        Me.TableLayoutPanel6 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.TxtApoioEnsinoSecundario = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtApoio3Ciclo = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtApoio2Ciclo = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtApoio1Ciclo = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtApoioPre = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtApoioTotal = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasPIEF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasCQEP = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasVocacional = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasProfissional = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasEFA = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasCEF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasCoadjuvacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasAEC = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorarioDoCiclo = New Gizmox.WebGUI.Forms.TextBox()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TableLayoutPanel3 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label32 = New Gizmox.WebGUI.Forms.Label()
        Me.Label24 = New Gizmox.WebGUI.Forms.Label()
        Me.Label26 = New Gizmox.WebGUI.Forms.Label()
        Me.Label27 = New Gizmox.WebGUI.Forms.Label()
        Me.Label29 = New Gizmox.WebGUI.Forms.Label()
        Me.Label30 = New Gizmox.WebGUI.Forms.Label()
        Me.Label31 = New Gizmox.WebGUI.Forms.Label()
        Me.Label23 = New Gizmox.WebGUI.Forms.Label()
        Me.Label22 = New Gizmox.WebGUI.Forms.Label()
        Me.Label21 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TableLayoutPanel5 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label25 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label20 = New Gizmox.WebGUI.Forms.Label()
        Me.Label19 = New Gizmox.WebGUI.Forms.Label()
        Me.Label18 = New Gizmox.WebGUI.Forms.Label()
        Me.Label17 = New Gizmox.WebGUI.Forms.Label()
        Me.Label15 = New Gizmox.WebGUI.Forms.Label()
        Me.Label13 = New Gizmox.WebGUI.Forms.Label()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.Label28 = New Gizmox.WebGUI.Forms.Label()
        Me.Label16 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.TableLayoutPanel4 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.Label12 = New Gizmox.WebGUI.Forms.Label()
        Me.Label14 = New Gizmox.WebGUI.Forms.Label()
        Me.Label41 = New Gizmox.WebGUI.Forms.Label()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim lblHorasNaoLectivas As Gizmox.WebGUI.Forms.Label
        Dim GroupBox5 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label44 As Gizmox.WebGUI.Forms.Label
        Dim Label45 As Gizmox.WebGUI.Forms.Label
        Dim Label46 As Gizmox.WebGUI.Forms.Label
        Dim Label47 As Gizmox.WebGUI.Forms.Label
        Dim lblEnsSecLectivas As Gizmox.WebGUI.Forms.Label
        Dim Label49 As Gizmox.WebGUI.Forms.Label
        Dim lblTerceiroCicloLectivas As Gizmox.WebGUI.Forms.Label
        Dim lblSegundoCicloLectivas As Gizmox.WebGUI.Forms.Label
        Dim lblPrimeiroCicloLectivas As Gizmox.WebGUI.Forms.Label
        Dim lblPreLectivas As Gizmox.WebGUI.Forms.Label
        Dim GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label43 As Gizmox.WebGUI.Forms.Label
        Dim Label38 As Gizmox.WebGUI.Forms.Label
        Dim Label39 As Gizmox.WebGUI.Forms.Label
        Dim Label40 As Gizmox.WebGUI.Forms.Label
        Dim lblEnsSec As Gizmox.WebGUI.Forms.Label
        Dim Label37 As Gizmox.WebGUI.Forms.Label
        Dim lblTerceiroCiclo As Gizmox.WebGUI.Forms.Label
        Dim lblSegundoCiclo As Gizmox.WebGUI.Forms.Label
        Dim lblPrimeiroCiclo As Gizmox.WebGUI.Forms.Label
        Dim lblPre As Gizmox.WebGUI.Forms.Label
        Dim Label52 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox7 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label50 As Gizmox.WebGUI.Forms.Label
        Dim Label48 As Gizmox.WebGUI.Forms.Label
        Dim Label42 As Gizmox.WebGUI.Forms.Label
        Dim Label36 As Gizmox.WebGUI.Forms.Label
        Dim Label35 As Gizmox.WebGUI.Forms.Label
        Dim Label34 As Gizmox.WebGUI.Forms.Label
        Dim Label33 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label51 As Gizmox.WebGUI.Forms.Label
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        lblHorasNaoLectivas = New Gizmox.WebGUI.Forms.Label()
        GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
        Label44 = New Gizmox.WebGUI.Forms.Label()
        Label45 = New Gizmox.WebGUI.Forms.Label()
        Label46 = New Gizmox.WebGUI.Forms.Label()
        Label47 = New Gizmox.WebGUI.Forms.Label()
        lblEnsSecLectivas = New Gizmox.WebGUI.Forms.Label()
        Label49 = New Gizmox.WebGUI.Forms.Label()
        lblTerceiroCicloLectivas = New Gizmox.WebGUI.Forms.Label()
        lblSegundoCicloLectivas = New Gizmox.WebGUI.Forms.Label()
        lblPrimeiroCicloLectivas = New Gizmox.WebGUI.Forms.Label()
        lblPreLectivas = New Gizmox.WebGUI.Forms.Label()
        GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
        Label43 = New Gizmox.WebGUI.Forms.Label()
        Label38 = New Gizmox.WebGUI.Forms.Label()
        Label39 = New Gizmox.WebGUI.Forms.Label()
        Label40 = New Gizmox.WebGUI.Forms.Label()
        lblEnsSec = New Gizmox.WebGUI.Forms.Label()
        Label37 = New Gizmox.WebGUI.Forms.Label()
        lblTerceiroCiclo = New Gizmox.WebGUI.Forms.Label()
        lblSegundoCiclo = New Gizmox.WebGUI.Forms.Label()
        lblPrimeiroCiclo = New Gizmox.WebGUI.Forms.Label()
        lblPre = New Gizmox.WebGUI.Forms.Label()
        Label52 = New Gizmox.WebGUI.Forms.Label()
        GroupBox7 = New Gizmox.WebGUI.Forms.GroupBox()
        Label50 = New Gizmox.WebGUI.Forms.Label()
        Label48 = New Gizmox.WebGUI.Forms.Label()
        Label42 = New Gizmox.WebGUI.Forms.Label()
        Label36 = New Gizmox.WebGUI.Forms.Label()
        Label35 = New Gizmox.WebGUI.Forms.Label()
        Label34 = New Gizmox.WebGUI.Forms.Label()
        Label33 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label51 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout()
        GroupBox5.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(564, 3)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(71, 74)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TxtHorasNaoLectivas, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(lblHorasNaoLectivas, 0, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(65, 55)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TxtHorasNaoLectivas
        '
        Me.TxtHorasNaoLectivas.AllowDrag = False
        Me.TxtHorasNaoLectivas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtHorasNaoLectivas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtHorasNaoLectivas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHorasNaoLectivas.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHorasNaoLectivas.Location = New System.Drawing.Point(19, 30)
        Me.TxtHorasNaoLectivas.MaxLength = 2
        Me.TxtHorasNaoLectivas.Name = "TxtHorasNaoLectivas"
        Me.TxtHorasNaoLectivas.Size = New System.Drawing.Size(25, 20)
        Me.TxtHorasNaoLectivas.TabIndex = 0
        Me.TxtHorasNaoLectivas.Text = "0"
        Me.TxtHorasNaoLectivas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblHorasNaoLectivas
        '
        Me.TableLayoutPanel1.SetColumnSpan(lblHorasNaoLectivas, 3)
        lblHorasNaoLectivas.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblHorasNaoLectivas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        lblHorasNaoLectivas.Location = New System.Drawing.Point(3, 0)
        lblHorasNaoLectivas.Name = "lblHorasNaoLectivas"
        lblHorasNaoLectivas.Size = New System.Drawing.Size(58, 25)
        lblHorasNaoLectivas.TabIndex = 0
        lblHorasNaoLectivas.Text = "Horas Não Lectivas"
        lblHorasNaoLectivas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        GroupBox5.Controls.Add(Me.TableLayoutPanel7)
        GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox5.Location = New System.Drawing.Point(283, 3)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(272, 74)
        GroupBox5.TabIndex = 0
        GroupBox5.TabStop = False
        GroupBox5.Text = "Horas Lectivas"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel7.ColumnCount = 12
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 2.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel7.Controls.Add(Label44, 8, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TxtHorasLectivasEnsinoSecundario, 9, 1)
        Me.TableLayoutPanel7.Controls.Add(Label45, 6, 1)
        Me.TableLayoutPanel7.Controls.Add(Label46, 4, 1)
        Me.TableLayoutPanel7.Controls.Add(Label47, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TxtHorasLectivas3Ciclo, 7, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TxtHorasLectivas2Ciclo, 5, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TxtHorasLectivas1Ciclo, 3, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TxtHorasLectivasPre, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TxtHorasLectivasTotal, 11, 1)
        Me.TableLayoutPanel7.Controls.Add(lblEnsSecLectivas, 9, 0)
        Me.TableLayoutPanel7.Controls.Add(Label49, 10, 1)
        Me.TableLayoutPanel7.Controls.Add(lblTerceiroCicloLectivas, 7, 0)
        Me.TableLayoutPanel7.Controls.Add(lblSegundoCicloLectivas, 5, 0)
        Me.TableLayoutPanel7.Controls.Add(lblPrimeiroCicloLectivas, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(lblPreLectivas, 1, 0)
        Me.TableLayoutPanel7.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(266, 55)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'Label44
        '
        Label44.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label44.Location = New System.Drawing.Point(174, 32)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(9, 23)
        Label44.TabIndex = 0
        Label44.Text = "+"
        Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtHorasLectivasEnsinoSecundario
        '
        Me.TxtHorasLectivasEnsinoSecundario.AllowDrag = False
        Me.TxtHorasLectivasEnsinoSecundario.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtHorasLectivasEnsinoSecundario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtHorasLectivasEnsinoSecundario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHorasLectivasEnsinoSecundario.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHorasLectivasEnsinoSecundario.Location = New System.Drawing.Point(189, 30)
        Me.TxtHorasLectivasEnsinoSecundario.MaxLength = 2
        Me.TxtHorasLectivasEnsinoSecundario.Name = "TxtHorasLectivasEnsinoSecundario"
        Me.TxtHorasLectivasEnsinoSecundario.Size = New System.Drawing.Size(25, 20)
        Me.TxtHorasLectivasEnsinoSecundario.TabIndex = 0
        Me.TxtHorasLectivasEnsinoSecundario.Text = "0"
        Me.TxtHorasLectivasEnsinoSecundario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Label45.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label45.Location = New System.Drawing.Point(128, 32)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(9, 23)
        Label45.TabIndex = 0
        Label45.Text = "+"
        Label45.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label46
        '
        Label46.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label46.Location = New System.Drawing.Point(82, 32)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(9, 23)
        Label46.TabIndex = 0
        Label46.Text = "+"
        Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label47
        '
        Label47.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label47.Location = New System.Drawing.Point(36, 32)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(9, 23)
        Label47.TabIndex = 0
        Label47.Text = "+"
        Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtHorasLectivas3Ciclo
        '
        Me.TxtHorasLectivas3Ciclo.AllowDrag = False
        Me.TxtHorasLectivas3Ciclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtHorasLectivas3Ciclo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtHorasLectivas3Ciclo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHorasLectivas3Ciclo.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHorasLectivas3Ciclo.Location = New System.Drawing.Point(143, 30)
        Me.TxtHorasLectivas3Ciclo.MaxLength = 2
        Me.TxtHorasLectivas3Ciclo.Name = "TxtHorasLectivas3Ciclo"
        Me.TxtHorasLectivas3Ciclo.Size = New System.Drawing.Size(25, 20)
        Me.TxtHorasLectivas3Ciclo.TabIndex = 0
        Me.TxtHorasLectivas3Ciclo.Text = "0"
        Me.TxtHorasLectivas3Ciclo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtHorasLectivas2Ciclo
        '
        Me.TxtHorasLectivas2Ciclo.AllowDrag = False
        Me.TxtHorasLectivas2Ciclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtHorasLectivas2Ciclo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtHorasLectivas2Ciclo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHorasLectivas2Ciclo.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHorasLectivas2Ciclo.Location = New System.Drawing.Point(97, 30)
        Me.TxtHorasLectivas2Ciclo.MaxLength = 2
        Me.TxtHorasLectivas2Ciclo.Name = "TxtHorasLectivas2Ciclo"
        Me.TxtHorasLectivas2Ciclo.Size = New System.Drawing.Size(25, 20)
        Me.TxtHorasLectivas2Ciclo.TabIndex = 0
        Me.TxtHorasLectivas2Ciclo.Text = "0"
        Me.TxtHorasLectivas2Ciclo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtHorasLectivas1Ciclo
        '
        Me.TxtHorasLectivas1Ciclo.AllowDrag = False
        Me.TxtHorasLectivas1Ciclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtHorasLectivas1Ciclo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtHorasLectivas1Ciclo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHorasLectivas1Ciclo.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHorasLectivas1Ciclo.Location = New System.Drawing.Point(51, 30)
        Me.TxtHorasLectivas1Ciclo.MaxLength = 2
        Me.TxtHorasLectivas1Ciclo.Name = "TxtHorasLectivas1Ciclo"
        Me.TxtHorasLectivas1Ciclo.Size = New System.Drawing.Size(25, 20)
        Me.TxtHorasLectivas1Ciclo.TabIndex = 0
        Me.TxtHorasLectivas1Ciclo.Text = "0"
        Me.TxtHorasLectivas1Ciclo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtHorasLectivasPre
        '
        Me.TxtHorasLectivasPre.AllowDrag = False
        Me.TxtHorasLectivasPre.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtHorasLectivasPre.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtHorasLectivasPre.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHorasLectivasPre.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHorasLectivasPre.Location = New System.Drawing.Point(5, 30)
        Me.TxtHorasLectivasPre.MaxLength = 2
        Me.TxtHorasLectivasPre.Name = "TxtHorasLectivasPre"
        Me.TxtHorasLectivasPre.Size = New System.Drawing.Size(25, 20)
        Me.TxtHorasLectivasPre.TabIndex = 0
        Me.TxtHorasLectivasPre.Text = "0"
        Me.TxtHorasLectivasPre.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtHorasLectivasTotal
        '
        Me.TxtHorasLectivasTotal.AllowDrag = False
        Me.TxtHorasLectivasTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtHorasLectivasTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHorasLectivasTotal.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHorasLectivasTotal.Location = New System.Drawing.Point(235, 30)
        Me.TxtHorasLectivasTotal.Name = "TxtHorasLectivasTotal"
        Me.TxtHorasLectivasTotal.ReadOnly = True
        Me.TxtHorasLectivasTotal.Size = New System.Drawing.Size(25, 20)
        Me.TxtHorasLectivasTotal.TabIndex = 0
        Me.TxtHorasLectivasTotal.Text = "0"
        Me.TxtHorasLectivasTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblEnsSecLectivas
        '
        lblEnsSecLectivas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(lblEnsSecLectivas, 2)
        lblEnsSecLectivas.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblEnsSecLectivas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEnsSecLectivas.Location = New System.Drawing.Point(189, 0)
        lblEnsSecLectivas.Name = "lblEnsSecLectivas"
        lblEnsSecLectivas.Size = New System.Drawing.Size(33, 27)
        lblEnsSecLectivas.TabIndex = 0
        lblEnsSecLectivas.Text = "Ens. Sec."
        lblEnsSecLectivas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Label49.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label49.Location = New System.Drawing.Point(220, 32)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(9, 23)
        Label49.TabIndex = 0
        Label49.Text = "="
        Label49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTerceiroCicloLectivas
        '
        lblTerceiroCicloLectivas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(lblTerceiroCicloLectivas, 2)
        lblTerceiroCicloLectivas.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblTerceiroCicloLectivas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTerceiroCicloLectivas.Location = New System.Drawing.Point(143, 0)
        lblTerceiroCicloLectivas.Name = "lblTerceiroCicloLectivas"
        lblTerceiroCicloLectivas.Size = New System.Drawing.Size(33, 27)
        lblTerceiroCicloLectivas.TabIndex = 0
        lblTerceiroCicloLectivas.Text = "3º Ciclo"
        lblTerceiroCicloLectivas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSegundoCicloLectivas
        '
        lblSegundoCicloLectivas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(lblSegundoCicloLectivas, 2)
        lblSegundoCicloLectivas.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblSegundoCicloLectivas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblSegundoCicloLectivas.Location = New System.Drawing.Point(97, 0)
        lblSegundoCicloLectivas.Name = "lblSegundoCicloLectivas"
        lblSegundoCicloLectivas.Size = New System.Drawing.Size(33, 27)
        lblSegundoCicloLectivas.TabIndex = 0
        lblSegundoCicloLectivas.Text = "2º Ciclo"
        lblSegundoCicloLectivas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrimeiroCicloLectivas
        '
        lblPrimeiroCicloLectivas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(lblPrimeiroCicloLectivas, 2)
        lblPrimeiroCicloLectivas.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblPrimeiroCicloLectivas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPrimeiroCicloLectivas.Location = New System.Drawing.Point(51, 0)
        lblPrimeiroCicloLectivas.Name = "lblPrimeiroCicloLectivas"
        lblPrimeiroCicloLectivas.Size = New System.Drawing.Size(33, 27)
        lblPrimeiroCicloLectivas.TabIndex = 0
        lblPrimeiroCicloLectivas.Text = "1º Ciclo"
        lblPrimeiroCicloLectivas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPreLectivas
        '
        lblPreLectivas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(lblPreLectivas, 2)
        lblPreLectivas.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblPreLectivas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPreLectivas.Location = New System.Drawing.Point(5, 0)
        lblPreLectivas.Name = "lblPreLectivas"
        lblPreLectivas.Size = New System.Drawing.Size(33, 27)
        lblPreLectivas.TabIndex = 0
        lblPreLectivas.Text = "Pré"
        lblPreLectivas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(Me.TableLayoutPanel6)
        GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox6.Location = New System.Drawing.Point(2, 3)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(274, 74)
        GroupBox6.TabIndex = 0
        GroupBox6.TabStop = False
        GroupBox6.Text = "Apoio Educativo"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel6.ColumnCount = 12
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 2.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel6.Controls.Add(Label43, 8, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TxtApoioEnsinoSecundario, 9, 1)
        Me.TableLayoutPanel6.Controls.Add(Label38, 6, 1)
        Me.TableLayoutPanel6.Controls.Add(Label39, 4, 1)
        Me.TableLayoutPanel6.Controls.Add(Label40, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TxtApoio3Ciclo, 7, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TxtApoio2Ciclo, 5, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TxtApoio1Ciclo, 3, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TxtApoioPre, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TxtApoioTotal, 11, 1)
        Me.TableLayoutPanel6.Controls.Add(lblEnsSec, 9, 0)
        Me.TableLayoutPanel6.Controls.Add(Label37, 10, 1)
        Me.TableLayoutPanel6.Controls.Add(lblTerceiroCiclo, 7, 0)
        Me.TableLayoutPanel6.Controls.Add(lblSegundoCiclo, 5, 0)
        Me.TableLayoutPanel6.Controls.Add(lblPrimeiroCiclo, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(lblPre, 1, 0)
        Me.TableLayoutPanel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(268, 55)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Label43
        '
        Label43.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label43.Location = New System.Drawing.Point(174, 32)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(9, 23)
        Label43.TabIndex = 0
        Label43.Text = "+"
        Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtApoioEnsinoSecundario
        '
        Me.TxtApoioEnsinoSecundario.AllowDrag = False
        Me.TxtApoioEnsinoSecundario.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtApoioEnsinoSecundario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtApoioEnsinoSecundario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtApoioEnsinoSecundario.ForeColor = System.Drawing.Color.DimGray
        Me.TxtApoioEnsinoSecundario.Location = New System.Drawing.Point(189, 30)
        Me.TxtApoioEnsinoSecundario.MaxLength = 2
        Me.TxtApoioEnsinoSecundario.Name = "TxtApoioEnsinoSecundario"
        Me.TxtApoioEnsinoSecundario.Size = New System.Drawing.Size(25, 20)
        Me.TxtApoioEnsinoSecundario.TabIndex = 0
        Me.TxtApoioEnsinoSecundario.Text = "0"
        Me.TxtApoioEnsinoSecundario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Label38.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label38.Location = New System.Drawing.Point(128, 32)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(9, 23)
        Label38.TabIndex = 0
        Label38.Text = "+"
        Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label39
        '
        Label39.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label39.Location = New System.Drawing.Point(82, 32)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(9, 23)
        Label39.TabIndex = 0
        Label39.Text = "+"
        Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Label40.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label40.Location = New System.Drawing.Point(36, 32)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(9, 23)
        Label40.TabIndex = 0
        Label40.Text = "+"
        Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtApoio3Ciclo
        '
        Me.TxtApoio3Ciclo.AllowDrag = False
        Me.TxtApoio3Ciclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtApoio3Ciclo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtApoio3Ciclo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtApoio3Ciclo.ForeColor = System.Drawing.Color.DimGray
        Me.TxtApoio3Ciclo.Location = New System.Drawing.Point(143, 30)
        Me.TxtApoio3Ciclo.MaxLength = 2
        Me.TxtApoio3Ciclo.Name = "TxtApoio3Ciclo"
        Me.TxtApoio3Ciclo.Size = New System.Drawing.Size(25, 20)
        Me.TxtApoio3Ciclo.TabIndex = 0
        Me.TxtApoio3Ciclo.Text = "0"
        Me.TxtApoio3Ciclo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtApoio2Ciclo
        '
        Me.TxtApoio2Ciclo.AllowDrag = False
        Me.TxtApoio2Ciclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtApoio2Ciclo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtApoio2Ciclo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtApoio2Ciclo.ForeColor = System.Drawing.Color.DimGray
        Me.TxtApoio2Ciclo.Location = New System.Drawing.Point(97, 30)
        Me.TxtApoio2Ciclo.MaxLength = 2
        Me.TxtApoio2Ciclo.Name = "TxtApoio2Ciclo"
        Me.TxtApoio2Ciclo.Size = New System.Drawing.Size(25, 20)
        Me.TxtApoio2Ciclo.TabIndex = 0
        Me.TxtApoio2Ciclo.Text = "0"
        Me.TxtApoio2Ciclo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtApoio1Ciclo
        '
        Me.TxtApoio1Ciclo.AllowDrag = False
        Me.TxtApoio1Ciclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtApoio1Ciclo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtApoio1Ciclo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtApoio1Ciclo.ForeColor = System.Drawing.Color.DimGray
        Me.TxtApoio1Ciclo.Location = New System.Drawing.Point(51, 30)
        Me.TxtApoio1Ciclo.MaxLength = 2
        Me.TxtApoio1Ciclo.Name = "TxtApoio1Ciclo"
        Me.TxtApoio1Ciclo.Size = New System.Drawing.Size(25, 20)
        Me.TxtApoio1Ciclo.TabIndex = 0
        Me.TxtApoio1Ciclo.Text = "0"
        Me.TxtApoio1Ciclo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtApoioPre
        '
        Me.TxtApoioPre.AllowDrag = False
        Me.TxtApoioPre.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtApoioPre.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtApoioPre.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtApoioPre.ForeColor = System.Drawing.Color.DimGray
        Me.TxtApoioPre.Location = New System.Drawing.Point(5, 30)
        Me.TxtApoioPre.MaxLength = 2
        Me.TxtApoioPre.Name = "TxtApoioPre"
        Me.TxtApoioPre.Size = New System.Drawing.Size(25, 20)
        Me.TxtApoioPre.TabIndex = 0
        Me.TxtApoioPre.Text = "0"
        Me.TxtApoioPre.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtApoioTotal
        '
        Me.TxtApoioTotal.AllowDrag = False
        Me.TxtApoioTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtApoioTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtApoioTotal.ForeColor = System.Drawing.Color.DimGray
        Me.TxtApoioTotal.Location = New System.Drawing.Point(235, 30)
        Me.TxtApoioTotal.Name = "TxtApoioTotal"
        Me.TxtApoioTotal.ReadOnly = True
        Me.TxtApoioTotal.Size = New System.Drawing.Size(25, 20)
        Me.TxtApoioTotal.TabIndex = 0
        Me.TxtApoioTotal.Text = "0"
        Me.TxtApoioTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblEnsSec
        '
        lblEnsSec.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(lblEnsSec, 2)
        lblEnsSec.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblEnsSec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEnsSec.Location = New System.Drawing.Point(189, 0)
        lblEnsSec.Name = "lblEnsSec"
        lblEnsSec.Size = New System.Drawing.Size(33, 27)
        lblEnsSec.TabIndex = 0
        lblEnsSec.Text = "Ens. Sec."
        lblEnsSec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Label37.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label37.Location = New System.Drawing.Point(220, 32)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(9, 23)
        Label37.TabIndex = 0
        Label37.Text = "="
        Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTerceiroCiclo
        '
        lblTerceiroCiclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(lblTerceiroCiclo, 2)
        lblTerceiroCiclo.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblTerceiroCiclo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTerceiroCiclo.Location = New System.Drawing.Point(143, 0)
        lblTerceiroCiclo.Name = "lblTerceiroCiclo"
        lblTerceiroCiclo.Size = New System.Drawing.Size(33, 27)
        lblTerceiroCiclo.TabIndex = 0
        lblTerceiroCiclo.Text = "3º Ciclo"
        lblTerceiroCiclo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSegundoCiclo
        '
        lblSegundoCiclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(lblSegundoCiclo, 2)
        lblSegundoCiclo.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblSegundoCiclo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblSegundoCiclo.Location = New System.Drawing.Point(97, 0)
        lblSegundoCiclo.Name = "lblSegundoCiclo"
        lblSegundoCiclo.Size = New System.Drawing.Size(33, 27)
        lblSegundoCiclo.TabIndex = 0
        lblSegundoCiclo.Text = "2º Ciclo"
        lblSegundoCiclo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrimeiroCiclo
        '
        lblPrimeiroCiclo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(lblPrimeiroCiclo, 2)
        lblPrimeiroCiclo.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblPrimeiroCiclo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPrimeiroCiclo.Location = New System.Drawing.Point(51, 0)
        lblPrimeiroCiclo.Name = "lblPrimeiroCiclo"
        lblPrimeiroCiclo.Size = New System.Drawing.Size(33, 27)
        lblPrimeiroCiclo.TabIndex = 0
        lblPrimeiroCiclo.Text = "1º Ciclo"
        lblPrimeiroCiclo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPre
        '
        lblPre.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(lblPre, 2)
        lblPre.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        lblPre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblPre.Location = New System.Drawing.Point(5, 0)
        lblPre.Name = "lblPre"
        lblPre.Size = New System.Drawing.Size(33, 27)
        lblPre.TabIndex = 0
        lblPre.Text = "Pré"
        lblPre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label52.Location = New System.Drawing.Point(10, 16)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(99, 19)
        Label52.TabIndex = 0
        Label52.Text = "Horário Do Ciclo"
        Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox7
        '
        GroupBox7.Controls.Add(Me.txtObservacoes)
        GroupBox7.Controls.Add(Label51)
        GroupBox7.Controls.Add(Label50)
        GroupBox7.Controls.Add(Me.txtHorasPIEF)
        GroupBox7.Controls.Add(Label48)
        GroupBox7.Controls.Add(Me.txtHorasCQEP)
        GroupBox7.Controls.Add(Label42)
        GroupBox7.Controls.Add(Me.txtHorasVocacional)
        GroupBox7.Controls.Add(Label36)
        GroupBox7.Controls.Add(Me.txtHorasProfissional)
        GroupBox7.Controls.Add(Label35)
        GroupBox7.Controls.Add(Me.txtHorasEFA)
        GroupBox7.Controls.Add(Label34)
        GroupBox7.Controls.Add(Me.txtHorasCEF)
        GroupBox7.Controls.Add(Label33)
        GroupBox7.Controls.Add(Me.txtHorasCoadjuvacao)
        GroupBox7.Controls.Add(Me.txtHorasAEC)
        GroupBox7.Controls.Add(Label1)
        GroupBox7.Controls.Add(Label52)
        GroupBox7.Controls.Add(Me.txtHorarioDoCiclo)
        GroupBox7.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox7.Location = New System.Drawing.Point(2, 81)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New System.Drawing.Size(630, 128)
        GroupBox7.TabIndex = 0
        GroupBox7.TabStop = False
        GroupBox7.Text = " Horário - Nº de Horas Semanais "
        '
        'Label50
        '
        Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label50.Location = New System.Drawing.Point(579, 16)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(35, 19)
        Label50.TabIndex = 0
        Label50.Text = "PIEF"
        Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorasPIEF
        '
        Me.txtHorasPIEF.AllowDrag = False
        Me.txtHorasPIEF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasPIEF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasPIEF.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasPIEF.Location = New System.Drawing.Point(584, 37)
        Me.txtHorasPIEF.MaxLength = 2
        Me.txtHorasPIEF.Name = "txtHorasPIEF"
        Me.txtHorasPIEF.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasPIEF.TabIndex = 0
        Me.txtHorasPIEF.Text = "0"
        Me.txtHorasPIEF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label48.Location = New System.Drawing.Point(524, 16)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(35, 19)
        Label48.TabIndex = 0
        Label48.Text = "CQEP"
        Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorasCQEP
        '
        Me.txtHorasCQEP.AllowDrag = False
        Me.txtHorasCQEP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasCQEP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasCQEP.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasCQEP.Location = New System.Drawing.Point(530, 37)
        Me.txtHorasCQEP.MaxLength = 2
        Me.txtHorasCQEP.Name = "txtHorasCQEP"
        Me.txtHorasCQEP.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasCQEP.TabIndex = 0
        Me.txtHorasCQEP.Text = "0"
        Me.txtHorasCQEP.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label42.Location = New System.Drawing.Point(441, 16)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(72, 19)
        Label42.TabIndex = 0
        Label42.Text = "Vocacional"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorasVocacional
        '
        Me.txtHorasVocacional.AllowDrag = False
        Me.txtHorasVocacional.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasVocacional.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasVocacional.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasVocacional.Location = New System.Drawing.Point(465, 37)
        Me.txtHorasVocacional.MaxLength = 2
        Me.txtHorasVocacional.Name = "txtHorasVocacional"
        Me.txtHorasVocacional.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasVocacional.TabIndex = 0
        Me.txtHorasVocacional.Text = "0"
        Me.txtHorasVocacional.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label36.Location = New System.Drawing.Point(357, 16)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(75, 19)
        Label36.TabIndex = 0
        Label36.Text = "Profissional"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorasProfissional
        '
        Me.txtHorasProfissional.AllowDrag = False
        Me.txtHorasProfissional.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasProfissional.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasProfissional.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasProfissional.Location = New System.Drawing.Point(380, 37)
        Me.txtHorasProfissional.MaxLength = 2
        Me.txtHorasProfissional.Name = "txtHorasProfissional"
        Me.txtHorasProfissional.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasProfissional.TabIndex = 0
        Me.txtHorasProfissional.Text = "0"
        Me.txtHorasProfissional.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label35.Location = New System.Drawing.Point(308, 16)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(35, 19)
        Label35.TabIndex = 0
        Label35.Text = "EFA"
        Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorasEFA
        '
        Me.txtHorasEFA.AllowDrag = False
        Me.txtHorasEFA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasEFA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasEFA.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasEFA.Location = New System.Drawing.Point(313, 37)
        Me.txtHorasEFA.MaxLength = 2
        Me.txtHorasEFA.Name = "txtHorasEFA"
        Me.txtHorasEFA.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasEFA.TabIndex = 0
        Me.txtHorasEFA.Text = "0"
        Me.txtHorasEFA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label34.Location = New System.Drawing.Point(255, 16)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(35, 19)
        Label34.TabIndex = 0
        Label34.Text = "CEF"
        Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorasCEF
        '
        Me.txtHorasCEF.AllowDrag = False
        Me.txtHorasCEF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasCEF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasCEF.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasCEF.Location = New System.Drawing.Point(260, 37)
        Me.txtHorasCEF.MaxLength = 2
        Me.txtHorasCEF.Name = "txtHorasCEF"
        Me.txtHorasCEF.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasCEF.TabIndex = 0
        Me.txtHorasCEF.Text = "0"
        Me.txtHorasCEF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label33.Location = New System.Drawing.Point(164, 16)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(84, 19)
        Label33.TabIndex = 0
        Label33.Text = "Coadjuvação"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorasCoadjuvacao
        '
        Me.txtHorasCoadjuvacao.AllowDrag = False
        Me.txtHorasCoadjuvacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasCoadjuvacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasCoadjuvacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasCoadjuvacao.Location = New System.Drawing.Point(192, 37)
        Me.txtHorasCoadjuvacao.MaxLength = 2
        Me.txtHorasCoadjuvacao.Name = "txtHorasCoadjuvacao"
        Me.txtHorasCoadjuvacao.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasCoadjuvacao.TabIndex = 0
        Me.txtHorasCoadjuvacao.Text = "0"
        Me.txtHorasCoadjuvacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasAEC
        '
        Me.txtHorasAEC.AllowDrag = False
        Me.txtHorasAEC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasAEC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasAEC.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasAEC.Location = New System.Drawing.Point(124, 37)
        Me.txtHorasAEC.MaxLength = 2
        Me.txtHorasAEC.Name = "txtHorasAEC"
        Me.txtHorasAEC.Size = New System.Drawing.Size(23, 20)
        Me.txtHorasAEC.TabIndex = 0
        Me.txtHorasAEC.Text = "0"
        Me.txtHorasAEC.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(119, 16)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(35, 19)
        Label1.TabIndex = 0
        Label1.Text = "AEC"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHorarioDoCiclo
        '
        Me.txtHorarioDoCiclo.AllowDrag = False
        Me.txtHorarioDoCiclo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorarioDoCiclo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorarioDoCiclo.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorarioDoCiclo.Location = New System.Drawing.Point(43, 37)
        Me.txtHorarioDoCiclo.MaxLength = 2
        Me.txtHorarioDoCiclo.Name = "txtHorarioDoCiclo"
        Me.txtHorarioDoCiclo.Size = New System.Drawing.Size(23, 20)
        Me.txtHorarioDoCiclo.TabIndex = 0
        Me.txtHorarioDoCiclo.Text = "0"
        Me.txtHorarioDoCiclo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(644, 82)
        Me.Panel3.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(294, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 74)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Horas Lectivas"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel3.ColumnCount = 11
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label32, 9, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label24)
        Me.TableLayoutPanel3.Controls.Add(Me.Label26, 7, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label27, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label29, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label30, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label31, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label23, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label22, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label21, 8, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 19)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(283, 50)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(236, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(9, 23)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "="
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label24, 2)
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(0, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 23)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Pré-Esc."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(186, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(9, 23)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "+"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(136, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(9, 23)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "+"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(83, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(9, 23)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "+"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(38, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(9, 23)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "+"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label31, 2)
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(53, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 23)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "1º Ciclo"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label23, 2)
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(98, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 23)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "2º Ciclo"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label22, 2)
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(151, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 23)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "3º Ciclo"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label21, 2)
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(201, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 23)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Ens. Sec."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(578, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(64, 74)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label25, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 19)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(64, 50)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'Label25
        '
        Me.TableLayoutPanel5.SetColumnSpan(Me.Label25, 2)
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(3, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(58, 25)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Horas Não Lectivas"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(100, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(284, 74)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Apoio Educativo"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 11
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label18, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 9, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label28, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(283, 50)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label20
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label20, 2)
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(201, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 23)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Ens. Sec."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label19, 2)
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(151, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 23)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "3º Ciclo"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label18, 2)
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(98, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 23)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "2º Ciclo"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label17, 2)
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 23)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Pré-Esc."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(236, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(9, 23)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "="
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(186, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(9, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "+"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(136, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(9, 23)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "+"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(83, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(9, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "+"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(38, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(9, 23)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "+"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label16, 2)
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(53, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 23)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "1º Ciclo"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Pré-Esc."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel4.ColumnCount = 11
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label3, 7, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label4, 5, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label6, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 8, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label10, 9, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label11, 6, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label41, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 19)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(283, 50)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(191, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(9, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "+"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(141, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(9, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "+"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(91, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(9, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "+"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(41, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(9, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "+"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label7, 3)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(206, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Ens. Sec."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(241, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(9, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "="
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label11, 2)
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(156, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "3º Ciclo"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(106, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 23)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "2º Ciclo"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label14, 2)
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(56, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 23)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "1º Ciclo"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label41, 2)
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(3, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 23)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Pré-Esc."
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label51.Location = New System.Drawing.Point(14, 70)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(99, 19)
        Label51.TabIndex = 0
        Label51.Text = "Observações"
        Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(124, 71)
        Me.txtObservacoes.MaxLength = 255
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(483, 51)
        Me.txtObservacoes.TabIndex = 0
        '
        'DadosHorario
        '
        Me.Controls.Add(GroupBox7)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(GroupBox6)
        Me.Controls.Add(GroupBox5)
        Me.Size = New System.Drawing.Size(638, 209)
        GroupBox1.ResumeLayout(False)
        GroupBox5.ResumeLayout(False)
        GroupBox6.ResumeLayout(False)
        GroupBox7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
