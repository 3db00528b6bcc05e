<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRegistoDocente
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
        Me.CmdFechar = New Gizmox.WebGUI.Forms.Button()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btRegistarGenerico = New Gizmox.WebGUI.Forms.Button()
        Me.btInformacao = New Gizmox.WebGUI.Forms.Button()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.ckbSegundaFaltaDia = New Gizmox.WebGUI.Forms.CheckBox()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroTempos = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkLetiva = New Gizmox.WebGUI.Forms.CheckBox()
        Me.FlowLayoutPanel3 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtCodigoFalta = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipoFalta = New Gizmox.WebGUI.Forms.ComboBox()
        Me.PAMedico = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDescricaoCS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoCS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCedulaMedica = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtConvencao = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbConvencao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.lblDiasMarcacao = New Gizmox.WebGUI.Forms.Label()
        Me.btJustificacao = New Gizmox.WebGUI.Forms.Button()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.PAMedico.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Outset
        Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel1.Controls.Add(Me.CmdFechar)
        Panel1.Controls.Add(Label4)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(402, 26)
        Panel1.TabIndex = 1
        '
        'CmdFechar
        '
        Me.CmdFechar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdFechar.BackColor = System.Drawing.Color.White
        Me.CmdFechar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdFechar.Location = New System.Drawing.Point(379, 0)
        Me.CmdFechar.Name = "CmdFechar"
        Me.CmdFechar.Size = New System.Drawing.Size(23, 25)
        Me.CmdFechar.TabIndex = 0
        Me.CmdFechar.Text = "X"
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(10, 2)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(117, 21)
        Label4.TabIndex = 0
        Label4.Text = "INSERIR FALTA"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Outset
        Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Panel2.Controls.Add(Me.CmdGravar)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 119)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(402, 26)
        Panel2.TabIndex = 2
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(379, 1)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(136, 23)
        Label2.TabIndex = 0
        Label2.Text = "Data de início da falta"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(0, 0)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 4)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(31, 23)
        Label3.TabIndex = 1
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(108, 0)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(37, 0, 0, 4)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(54, 23)
        Label5.TabIndex = 1
        Label5.Text = "Tempos"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(3, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(10, 23)
        Label6.TabIndex = 0
        Label6.Text = "F"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(6, 36)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(94, 23)
        Label1.TabIndex = 0
        Label1.Text = "Cédula Médica"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(6, 6)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(76, 23)
        Label7.TabIndex = 0
        Label7.Text = "Convenção"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btRegistarGenerico
        '
        Me.btRegistarGenerico.BackColor = System.Drawing.Color.White
        Me.btRegistarGenerico.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRegistarGenerico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btRegistarGenerico.Location = New System.Drawing.Point(32, 251)
        Me.btRegistarGenerico.Name = "btRegistarGenerico"
        Me.btRegistarGenerico.Size = New System.Drawing.Size(175, 25)
        Me.btRegistarGenerico.TabIndex = 0
        Me.btRegistarGenerico.Text = "Registar todas as faltas"
        Me.ToolTip1.SetToolTip(Me.btRegistarGenerico, "Registar todas as faltas")
        Me.btRegistarGenerico.Visible = False
        '
        'btInformacao
        '
        Me.btInformacao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btInformacao.BackColor = System.Drawing.Color.White
        Me.btInformacao.CustomTemplate = "BtInfo_Style"
        Me.btInformacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btInformacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btInformacao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btInformacao.Location = New System.Drawing.Point(5, 251)
        Me.btInformacao.Name = "btInformacao"
        Me.btInformacao.Size = New System.Drawing.Size(23, 25)
        Me.btInformacao.TabIndex = 0
        Me.btInformacao.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btInformacao, "Consultar Dados do Registo")
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(352, 251)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 347.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(19, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(347, 100)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Outset
        Me.FlowLayoutPanel1.Controls.Add(Label2)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpDataInicioFalta)
        Me.FlowLayoutPanel1.Controls.Add(Me.ckbSegundaFaltaDia)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(341, 26)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.Gray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(145, 3)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'ckbSegundaFaltaDia
        '
        Me.ckbSegundaFaltaDia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbSegundaFaltaDia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbSegundaFaltaDia.Location = New System.Drawing.Point(241, 2)
        Me.ckbSegundaFaltaDia.Margin = New Gizmox.WebGUI.Forms.Padding(10, 2, 0, 0)
        Me.ckbSegundaFaltaDia.Name = "ckbSegundaFaltaDia"
        Me.ckbSegundaFaltaDia.Size = New System.Drawing.Size(106, 24)
        Me.ckbSegundaFaltaDia.TabIndex = 0
        Me.ckbSegundaFaltaDia.Text = "2ª falta do dia"
        Me.ckbSegundaFaltaDia.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Outset
        Me.FlowLayoutPanel2.Controls.Add(Label3)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumeroDias)
        Me.FlowLayoutPanel2.Controls.Add(Label5)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumeroTempos)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkLetiva)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 35)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(341, 24)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(36, 0)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumeroDias.MaxLength = 3
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(35, 20)
        Me.txtNumeroDias.TabIndex = 0
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumeroTempos
        '
        Me.txtNumeroTempos.AllowDrag = False
        Me.txtNumeroTempos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroTempos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroTempos.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroTempos.Location = New System.Drawing.Point(167, 0)
        Me.txtNumeroTempos.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumeroTempos.MaxLength = 1
        Me.txtNumeroTempos.Name = "txtNumeroTempos"
        Me.txtNumeroTempos.Size = New System.Drawing.Size(35, 20)
        Me.txtNumeroTempos.TabIndex = 0
        Me.txtNumeroTempos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'chkLetiva
        '
        Me.chkLetiva.Checked = True
        Me.chkLetiva.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkLetiva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLetiva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkLetiva.Location = New System.Drawing.Point(232, 2)
        Me.chkLetiva.Margin = New Gizmox.WebGUI.Forms.Padding(30, 2, 0, 0)
        Me.chkLetiva.Name = "chkLetiva"
        Me.chkLetiva.Size = New System.Drawing.Size(113, 24)
        Me.chkLetiva.TabIndex = 0
        Me.chkLetiva.Text = "Comp. Letiva"
        Me.ToolTip1.SetToolTip(Me.chkLetiva, "Falta Componente LEtiva")
        Me.chkLetiva.Visible = False
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Outset
        Me.FlowLayoutPanel3.Controls.Add(Label6)
        Me.FlowLayoutPanel3.Controls.Add(Me.txtCodigoFalta)
        Me.FlowLayoutPanel3.Controls.Add(Me.cmbTipoFalta)
        Me.FlowLayoutPanel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 65)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(341, 32)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'txtCodigoFalta
        '
        Me.txtCodigoFalta.AllowDrag = False
        Me.txtCodigoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCodigoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoFalta.Location = New System.Drawing.Point(19, 3)
        Me.txtCodigoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtCodigoFalta.Name = "txtCodigoFalta"
        Me.txtCodigoFalta.Size = New System.Drawing.Size(31, 21)
        Me.txtCodigoFalta.TabIndex = 0
        Me.txtCodigoFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbTipoFalta
        '
        Me.cmbTipoFalta.BackColor = System.Drawing.Color.White
        Me.cmbTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTipoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFalta.DropDownWidth = 400
        Me.cmbTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoFalta.Location = New System.Drawing.Point(3, 29)
        Me.cmbTipoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.cmbTipoFalta.MaxDropDownItems = 14
        Me.cmbTipoFalta.Name = "cmbTipoFalta"
        Me.cmbTipoFalta.Size = New System.Drawing.Size(293, 21)
        Me.cmbTipoFalta.TabIndex = 0
        '
        'PAMedico
        '
        Me.PAMedico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Outset
        Me.PAMedico.Controls.Add(Me.GroupBox1)
        Me.PAMedico.Controls.Add(Me.txtCedulaMedica)
        Me.PAMedico.Controls.Add(Label1)
        Me.PAMedico.Controls.Add(Me.txtConvencao)
        Me.PAMedico.Controls.Add(Me.cmbConvencao)
        Me.PAMedico.Controls.Add(Label7)
        Me.PAMedico.Location = New System.Drawing.Point(13, 98)
        Me.PAMedico.Name = "PAMedico"
        Me.PAMedico.Size = New System.Drawing.Size(347, 121)
        Me.PAMedico.TabIndex = 4
        Me.PAMedico.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCS)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCS)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 55)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Centro de Saúde (Código / Designação)"
        '
        'txtDescricaoCS
        '
        Me.txtDescricaoCS.AllowDrag = False
        Me.txtDescricaoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDescricaoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoCS.Location = New System.Drawing.Point(69, 23)
        Me.txtDescricaoCS.MaxLength = 100
        Me.txtDescricaoCS.Name = "txtDescricaoCS"
        Me.txtDescricaoCS.Size = New System.Drawing.Size(260, 20)
        Me.txtDescricaoCS.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDescricaoCS, "Designação do Centro de Saúde")
        '
        'txtCodigoCS
        '
        Me.txtCodigoCS.AllowDrag = False
        Me.txtCodigoCS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoCS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCodigoCS.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoCS.Location = New System.Drawing.Point(6, 23)
        Me.txtCodigoCS.MaxLength = 10
        Me.txtCodigoCS.Name = "txtCodigoCS"
        Me.txtCodigoCS.Size = New System.Drawing.Size(57, 20)
        Me.txtCodigoCS.TabIndex = 0
        Me.txtCodigoCS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCodigoCS, "Código do Centro de Saúde")
        '
        'txtCedulaMedica
        '
        Me.txtCedulaMedica.AllowDrag = False
        Me.txtCedulaMedica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCedulaMedica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtCedulaMedica.ForeColor = System.Drawing.Color.DimGray
        Me.txtCedulaMedica.Location = New System.Drawing.Point(98, 37)
        Me.txtCedulaMedica.MaxLength = 6
        Me.txtCedulaMedica.Name = "txtCedulaMedica"
        Me.txtCedulaMedica.Size = New System.Drawing.Size(97, 20)
        Me.txtCedulaMedica.TabIndex = 0
        Me.txtCedulaMedica.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtConvencao
        '
        Me.txtConvencao.AllowDrag = False
        Me.txtConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtConvencao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.txtConvencao.Location = New System.Drawing.Point(202, 8)
        Me.txtConvencao.MaxLength = 6
        Me.txtConvencao.Name = "txtConvencao"
        Me.txtConvencao.Size = New System.Drawing.Size(79, 21)
        Me.txtConvencao.TabIndex = 0
        Me.txtConvencao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbConvencao
        '
        Me.cmbConvencao.BackColor = System.Drawing.Color.White
        Me.cmbConvencao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbConvencao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConvencao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConvencao.Location = New System.Drawing.Point(98, 8)
        Me.cmbConvencao.Name = "cmbConvencao"
        Me.cmbConvencao.Size = New System.Drawing.Size(97, 21)
        Me.cmbConvencao.TabIndex = 0
        '
        'lblDiasMarcacao
        '
        Me.lblDiasMarcacao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.lblDiasMarcacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiasMarcacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDiasMarcacao.Location = New System.Drawing.Point(9, 222)
        Me.lblDiasMarcacao.Name = "lblDiasMarcacao"
        Me.lblDiasMarcacao.Size = New System.Drawing.Size(357, 23)
        Me.lblDiasMarcacao.TabIndex = 0
        Me.lblDiasMarcacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btJustificacao
        '
        Me.btJustificacao.BackColor = System.Drawing.Color.White
        Me.btJustificacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btJustificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btJustificacao.Location = New System.Drawing.Point(218, 251)
        Me.btJustificacao.Name = "btJustificacao"
        Me.btJustificacao.Size = New System.Drawing.Size(129, 25)
        Me.btJustificacao.TabIndex = 30
        Me.btJustificacao.Text = "Justificação da falta"
        '
        'JRegistoDocente
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btJustificacao)
        Me.Controls.Add(Me.btRegistarGenerico)
        Me.Controls.Add(Me.btInformacao)
        Me.Controls.Add(Me.lblDiasMarcacao)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.PAMedico)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(384, 282)
        Me.Text = "REGISTAR FALTA"
        Panel1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.PAMedico.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdFechar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtNumeroDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroTempos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbSegundaFaltaDia As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtCodigoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents PAMedico As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtCedulaMedica As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtConvencao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbConvencao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btInformacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblDiasMarcacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkLetiva As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtDescricaoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoCS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btRegistarGenerico As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btJustificacao As Gizmox.WebGUI.Forms.Button
End Class
