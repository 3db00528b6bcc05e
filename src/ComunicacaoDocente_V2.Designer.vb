<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComunicacaoDocente_V2
    Inherits UserControlWithAnoLectivo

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
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtAnexoEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.btApagarAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.cmbTipoFalta = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNumeroTempos = New Gizmox.WebGUI.Forms.TextBox()
        Me.ckbEntregouPlanoAulas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.txtDescricaoMotivo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.btInfoTipoFaltas = New Gizmox.WebGUI.Forms.Panel()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(14, 204)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(48, 18)
        Label7.TabIndex = 1
        Label7.Text = "Anexo"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(14, 32)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(85, 18)
        Label6.TabIndex = 1
        Label6.Text = "Tipo de falta"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(331, 3)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(54, 23)
        Label4.TabIndex = 1
        Label4.Text = "Tempos"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(14, 56)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(192, 23)
        Label2.TabIndex = 0
        Label2.Text = "Motivo / Observações:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(14, 3)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(136, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data de início da falta"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(249, 3)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(31, 18)
        Label3.TabIndex = 1
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAnexoEmail
        '
        Me.txtAnexoEmail.AllowDrag = False
        Me.txtAnexoEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAnexoEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexoEmail.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexoEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexoEmail.Location = New System.Drawing.Point(62, 205)
        Me.txtAnexoEmail.MaxLength = 100
        Me.txtAnexoEmail.Name = "txtAnexoEmail"
        Me.txtAnexoEmail.ReadOnly = True
        Me.txtAnexoEmail.Size = New System.Drawing.Size(294, 20)
        Me.txtAnexoEmail.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtAnexoEmail, "Click para inserir/visualizar o anexo")
        '
        'btApagarAnexo
        '
        Me.btApagarAnexo.BackColor = System.Drawing.Color.White
        Me.btApagarAnexo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btApagarAnexo.CustomTemplate = "BtApagar_Style"
        Me.btApagarAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarAnexo.Location = New System.Drawing.Point(362, 201)
        Me.btApagarAnexo.Name = "btApagarAnexo"
        Me.btApagarAnexo.Size = New System.Drawing.Size(23, 25)
        Me.btApagarAnexo.TabIndex = 1
        Me.btApagarAnexo.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btApagarAnexo, "Apagar anexo")
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(402, 201)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'cmbTipoFalta
        '
        Me.cmbTipoFalta.BackColor = System.Drawing.Color.White
        Me.cmbTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTipoFalta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFalta.DropDownWidth = 758
        Me.cmbTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoFalta.Location = New System.Drawing.Point(118, 32)
        Me.cmbTipoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.cmbTipoFalta.MaxDropDownItems = 14
        Me.cmbTipoFalta.Name = "cmbTipoFalta"
        Me.cmbTipoFalta.Size = New System.Drawing.Size(307, 21)
        Me.cmbTipoFalta.TabIndex = 0
        '
        'txtNumeroTempos
        '
        Me.txtNumeroTempos.AllowDrag = False
        Me.txtNumeroTempos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroTempos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroTempos.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroTempos.Location = New System.Drawing.Point(390, 3)
        Me.txtNumeroTempos.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroTempos.MaxLength = 1
        Me.txtNumeroTempos.Name = "txtNumeroTempos"
        Me.txtNumeroTempos.Size = New System.Drawing.Size(35, 20)
        Me.txtNumeroTempos.TabIndex = 0
        Me.txtNumeroTempos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ckbEntregouPlanoAulas
        '
        Me.ckbEntregouPlanoAulas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEntregouPlanoAulas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbEntregouPlanoAulas.Location = New System.Drawing.Point(17, 179)
        Me.ckbEntregouPlanoAulas.Name = "ckbEntregouPlanoAulas"
        Me.ckbEntregouPlanoAulas.Size = New System.Drawing.Size(179, 24)
        Me.ckbEntregouPlanoAulas.TabIndex = 0
        Me.ckbEntregouPlanoAulas.Text = "Entregou plano de aulas"
        Me.ckbEntregouPlanoAulas.Visible = False
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(150, 3)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(84, 21)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'txtDescricaoMotivo
        '
        Me.txtDescricaoMotivo.AllowDrag = False
        Me.txtDescricaoMotivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoMotivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoMotivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoMotivo.Location = New System.Drawing.Point(17, 81)
        Me.txtDescricaoMotivo.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDescricaoMotivo.Multiline = True
        Me.txtDescricaoMotivo.Name = "txtDescricaoMotivo"
        Me.txtDescricaoMotivo.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricaoMotivo.Size = New System.Drawing.Size(409, 97)
        Me.txtDescricaoMotivo.TabIndex = 0
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(286, 3)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(36, 20)
        Me.txtNumeroDias.TabIndex = 0
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'btInfoTipoFaltas
        '
        Me.btInfoTipoFaltas.BackColor = System.Drawing.Color.White
        Me.btInfoTipoFaltas.CustomTemplate = "pnlInfo"
        Me.btInfoTipoFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btInfoTipoFaltas.ForeColor = System.Drawing.Color.Blue
        Me.btInfoTipoFaltas.Location = New System.Drawing.Point(98, 33)
        Me.btInfoTipoFaltas.Name = "btInfoTipoFaltas"
        Me.btInfoTipoFaltas.Size = New System.Drawing.Size(16, 16)
        Me.btInfoTipoFaltas.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btInfoTipoFaltas, "Tipos de faltas")
        '
        'ComunicacaoDocente_V2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Controls.Add(Me.btInfoTipoFaltas)
        Me.Controls.Add(Me.txtNumeroDias)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtDescricaoMotivo)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.dtpDataInicioFalta)
        Me.Controls.Add(Me.ckbEntregouPlanoAulas)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.txtNumeroTempos)
        Me.Controls.Add(Me.cmbTipoFalta)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.btApagarAnexo)
        Me.Controls.Add(Me.txtAnexoEmail)
        Me.Size = New System.Drawing.Size(440, 228)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtAnexoEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btApagarAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbTipoFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNumeroTempos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbEntregouPlanoAulas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtDescricaoMotivo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Private WithEvents btInfoTipoFaltas As Gizmox.WebGUI.Forms.Panel
End Class
