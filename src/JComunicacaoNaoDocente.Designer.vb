<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JComunicacaoNaoDocente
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbHoras = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbMeioDia = New Gizmox.WebGUI.Forms.CheckBox()
        Me.FlowLayoutPanel4 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.DarkGray
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(136, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data de início da falta"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.DarkGray
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(144, 23)
        Label2.TabIndex = 0
        Label2.Text = "Motivo / Observações:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(136, 23)
        Label3.TabIndex = 0
        Label3.Text = "Data de início da falta"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(3, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(144, 23)
        Label5.TabIndex = 0
        Label5.Text = "Observações:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(3, 0)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 4)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(31, 23)
        Label6.TabIndex = 1
        Label6.Text = "Dias"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(72, 0)
        Label7.Margin = New Gizmox.WebGUI.Forms.Padding(57, 0, 0, 4)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(40, 23)
        Label7.TabIndex = 0
        Label7.Text = "Horas"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(344, 162)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtObservacoes, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(347, 150)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpDataInicioFalta)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(341, 28)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(145, 3)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Label6)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumeroDias)
        Me.FlowLayoutPanel2.Controls.Add(Label7)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbHoras)
        Me.FlowLayoutPanel2.Controls.Add(Me.ckbMeioDia)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 37)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(341, 24)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(40, 3)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(26, 20)
        Me.txtNumeroDias.TabIndex = 0
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbHoras
        '
        Me.cmbHoras.BackColor = System.Drawing.Color.White
        Me.cmbHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbHoras.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoras.ForeColor = System.Drawing.Color.DimGray
        Me.cmbHoras.Location = New System.Drawing.Point(118, 3)
        Me.cmbHoras.Name = "cmbHoras"
        Me.cmbHoras.Size = New System.Drawing.Size(49, 21)
        Me.cmbHoras.TabIndex = 0
        '
        'ckbMeioDia
        '
        Me.ckbMeioDia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbMeioDia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbMeioDia.Location = New System.Drawing.Point(173, 3)
        Me.ckbMeioDia.Margin = New Gizmox.WebGUI.Forms.Padding(58, 2, 0, 0)
        Me.ckbMeioDia.Name = "ckbMeioDia"
        Me.ckbMeioDia.Size = New System.Drawing.Size(73, 24)
        Me.ckbMeioDia.TabIndex = 0
        Me.ckbMeioDia.Text = "Meio dia"
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel4.Controls.Add(Label5)
        Me.FlowLayoutPanel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 67)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(341, 18)
        Me.FlowLayoutPanel4.TabIndex = 0
        Me.FlowLayoutPanel4.WrapContents = False
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(3, 91)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(340, 55)
        Me.txtObservacoes.TabIndex = 0
        '
        'JComunicacaoNaoDocente
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(386, 192)
        Me.Text = "COMUNICAR FALTA"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents ckbMeioDia As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbHoras As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
