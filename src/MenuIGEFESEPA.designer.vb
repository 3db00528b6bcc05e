<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuIGEFESEPA
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.flpExportacaoLOG = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.dtpDiaTransferencia = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.txtReferenciaEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.ckbExportar = New Gizmox.WebGUI.Forms.CheckBox()
        Me.BtEnviar = New Gizmox.WebGUI.Forms.Button()
        Me.txtCodigoEscola_Agrupamento = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtNumero = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoDGT = New Gizmox.WebGUI.Forms.TextBox()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label25 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label15 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 369.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 13.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 600.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Me.GroupBox1, 3, 4)
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 4)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 8
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 12.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 63.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 475)
        TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox1.Controls.Add(Me.flpExportacaoLOG)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(387, 47)
        Me.GroupBox1.Name = "GroupBox1"
        TableLayoutPanel1.SetRowSpan(Me.GroupBox1, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(600, 423)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Relatório da Exportação "
        '
        'flpExportacaoLOG
        '
        Me.flpExportacaoLOG.AutoScroll = True
        Me.flpExportacaoLOG.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Shadow
        Me.flpExportacaoLOG.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.flpExportacaoLOG.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.TopDown
        Me.flpExportacaoLOG.Location = New System.Drawing.Point(3, 17)
        Me.flpExportacaoLOG.Name = "flpExportacaoLOG"
        Me.flpExportacaoLOG.Size = New System.Drawing.Size(594, 403)
        Me.flpExportacaoLOG.TabIndex = 0
        Me.flpExportacaoLOG.WrapContents = False
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Shadow
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(976, 24)
        Panel2.TabIndex = 0
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(166, 2)
        Me.cmbMes.MaxDropDownItems = 15
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(107, 21)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(39, 3)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(63, 21)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(125, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(47, 23)
        Label3.TabIndex = 0
        Label3.Text = "Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(36, 23)
        Label2.TabIndex = 0
        Label2.Text = "Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 47)
        Me.GroupBox2.Name = "GroupBox2"
        TableLayoutPanel1.SetRowSpan(Me.GroupBox2, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(369, 423)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtCodigoDGT)
        Me.Panel4.Controls.Add(Label5)
        Me.Panel4.Controls.Add(Label8)
        Me.Panel4.Controls.Add(Me.txtNumero)
        Me.Panel4.Controls.Add(Label1)
        Me.Panel4.Controls.Add(Me.dtpDiaTransferencia)
        Me.Panel4.Controls.Add(Label7)
        Me.Panel4.Controls.Add(Me.txtReferenciaEscola)
        Me.Panel4.Controls.Add(Label25)
        Me.Panel4.Controls.Add(Me.txtSwift)
        Me.Panel4.Controls.Add(Me.txtIban)
        Me.Panel4.Controls.Add(Label15)
        Me.Panel4.Controls.Add(Me.ckbExportar)
        Me.Panel4.Controls.Add(Me.BtEnviar)
        Me.Panel4.Controls.Add(Label4)
        Me.Panel4.Controls.Add(Me.txtCodigoEscola_Agrupamento)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(363, 403)
        Me.Panel4.TabIndex = 0
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(12, 42)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(157, 23)
        Label1.TabIndex = 0
        Label1.Text = "Dia para a transferência"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDiaTransferencia
        '
        Me.dtpDiaTransferencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.dtpDiaTransferencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDiaTransferencia.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Sunday
        Me.dtpDiaTransferencia.CustomFormat = "dd-MM-yyyy"
        Me.dtpDiaTransferencia.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDiaTransferencia.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDiaTransferencia.Location = New System.Drawing.Point(172, 41)
        Me.dtpDiaTransferencia.Name = "dtpDiaTransferencia"
        Me.dtpDiaTransferencia.Size = New System.Drawing.Size(86, 20)
        Me.dtpDiaTransferencia.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtpDiaTransferencia, "Dia da Transferência")
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(12, 73)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(70, 23)
        Label7.TabIndex = 0
        Label7.Text = "Ref. Escola"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReferenciaEscola
        '
        Me.txtReferenciaEscola.AllowDrag = False
        Me.txtReferenciaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtReferenciaEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReferenciaEscola.ForeColor = System.Drawing.Color.Gray
        Me.txtReferenciaEscola.Location = New System.Drawing.Point(97, 74)
        Me.txtReferenciaEscola.MaxLength = 70
        Me.txtReferenciaEscola.Name = "txtReferenciaEscola"
        Me.txtReferenciaEscola.Size = New System.Drawing.Size(173, 20)
        Me.txtReferenciaEscola.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtReferenciaEscola, "Nome Referência da Escola para o Ficheiro a Enviar")
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label25.Location = New System.Drawing.Point(12, 98)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(70, 23)
        Label25.TabIndex = 0
        Label25.Text = "IBAN"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSwift
        '
        Me.txtSwift.AllowDrag = False
        Me.txtSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtSwift.Location = New System.Drawing.Point(97, 129)
        Me.txtSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(98, 20)
        Me.txtSwift.TabIndex = 0
        Me.txtSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSwift, "Código SWIFT/BIC")
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(97, 101)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 25
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(234, 20)
        Me.txtIban.TabIndex = 0
        Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIban, "Código IBAN")
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label15.Location = New System.Drawing.Point(12, 128)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(82, 23)
        Label15.TabIndex = 0
        Label15.Text = "BIC/SWIFT"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckbExportar
        '
        Me.ckbExportar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbExportar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbExportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.ckbExportar.Location = New System.Drawing.Point(148, 238)
        Me.ckbExportar.Name = "ckbExportar"
        Me.ckbExportar.Size = New System.Drawing.Size(154, 20)
        Me.ckbExportar.TabIndex = 0
        Me.ckbExportar.Text = "Gerar e Enviar Ficheiro"
        '
        'BtEnviar
        '
        Me.BtEnviar.BackColor = System.Drawing.Color.White
        Me.BtEnviar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtEnviar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtEnviar.Location = New System.Drawing.Point(329, 235)
        Me.BtEnviar.Name = "BtEnviar"
        Me.BtEnviar.Size = New System.Drawing.Size(23, 25)
        Me.BtEnviar.TabIndex = 1
        Me.BtEnviar.Text = "E"
        Me.ToolTip1.SetToolTip(Me.BtEnviar, "Gravar/Enviar Ficheiro")
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(12, 9)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(157, 23)
        Label4.TabIndex = 0
        Label4.Text = "Cód. Escola/ Agrupamento"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoEscola_Agrupamento
        '
        Me.txtCodigoEscola_Agrupamento.AllowDrag = False
        Me.txtCodigoEscola_Agrupamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtCodigoEscola_Agrupamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoEscola_Agrupamento.Enabled = False
        Me.txtCodigoEscola_Agrupamento.Location = New System.Drawing.Point(172, 9)
        Me.txtCodigoEscola_Agrupamento.Name = "txtCodigoEscola_Agrupamento"
        Me.txtCodigoEscola_Agrupamento.Size = New System.Drawing.Size(102, 20)
        Me.txtCodigoEscola_Agrupamento.TabIndex = 0
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Shadow
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Shadow
        Me.Panel1.Controls.Add(TableLayoutPanel1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 475)
        Me.Panel1.TabIndex = 1
        '
        'txtNumero
        '
        Me.txtNumero.AllowDrag = False
        Me.txtNumero.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumero.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumero.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumero.Location = New System.Drawing.Point(97, 185)
        Me.txtNumero.MaxLength = 7
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(98, 20)
        Me.txtNumero.TabIndex = 0
        Me.txtNumero.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumero, "Número do ficheiro DGT")
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(12, 185)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(82, 18)
        Label8.TabIndex = 0
        Label8.Text = "Número Fich."
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(12, 158)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(79, 18)
        Label5.TabIndex = 0
        Label5.Text = "Código DGT"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoDGT
        '
        Me.txtCodigoDGT.AllowDrag = False
        Me.txtCodigoDGT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCodigoDGT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoDGT.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoDGT.Location = New System.Drawing.Point(97, 158)
        Me.txtCodigoDGT.MaxLength = 5
        Me.txtCodigoDGT.Name = "txtCodigoDGT"
        Me.txtCodigoDGT.Size = New System.Drawing.Size(98, 20)
        Me.txtCodigoDGT.TabIndex = 0
        Me.txtCodigoDGT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoDGT, "Código da DGT")
        '
        'MenuIGEFESEPA
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(992, 475)
        Me.GroupBox1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents flpExportacaoLOG As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtCodigoEscola_Agrupamento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BtEnviar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbExportar As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtReferenciaEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dtpDiaTransferencia As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtCodigoDGT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumero As Gizmox.WebGUI.Forms.TextBox
End Class
