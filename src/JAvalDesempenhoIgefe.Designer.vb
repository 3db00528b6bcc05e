<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAvalDesempenhoIgefe
    Inherits InovarMais.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.CmbAnoLectivo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.cmbAvaliacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.dtpData = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.cmbIndice = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtAvalQuantitiva = New Pessoal.TextBoxComVirgula()
        Dim lblDataHoraGrav As Gizmox.WebGUI.Forms.Label
        Dim Panel2 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        lblDataHoraGrav = New Gizmox.WebGUI.Forms.Label()
        Panel2 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Panel2.SuspendLayout()
        Label6.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDataHoraGrav
        '
        lblDataHoraGrav.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblDataHoraGrav.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDataHoraGrav.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDataHoraGrav.Location = New System.Drawing.Point(-30, 44)
        lblDataHoraGrav.Name = "lblDia"
        lblDataHoraGrav.Size = New System.Drawing.Size(103, 23)
        lblDataHoraGrav.TabIndex = 0
        lblDataHoraGrav.Text = "Data"
        lblDataHoraGrav.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Panel2.Controls.Add(Me.Label3)
        Panel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Panel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Panel2.Location = New System.Drawing.Point(-30, 112)
        Panel2.Name = "lblDesignacao"
        Panel2.Size = New System.Drawing.Size(103, 23)
        Panel2.TabIndex = 0
        Panel2.Text = "Avaliação"
        Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(0, -28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Instituição:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(-30, 9)
        Label5.Name = "lblAnoLectivo"
        Label5.Size = New System.Drawing.Size(103, 23)
        Label5.TabIndex = 0
        Label5.Text = "Ano letivo"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label6.Controls.Add(Me.Label1)
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(-31, 78)
        Label6.Name = "Label2"
        Label6.Size = New System.Drawing.Size(103, 23)
        Label6.TabIndex = 0
        Label6.Text = "Escalão"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(0, -28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Instituição:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbAnoLectivo
        '
        Me.CmbAnoLectivo.BackColor = System.Drawing.Color.White
        Me.CmbAnoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbAnoLectivo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnoLectivo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbAnoLectivo.Location = New System.Drawing.Point(78, 9)
        Me.CmbAnoLectivo.Name = "CmbAnoLectivo"
        Me.CmbAnoLectivo.Size = New System.Drawing.Size(107, 25)
        Me.CmbAnoLectivo.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'cmbAvaliacao
        '
        Me.cmbAvaliacao.BackColor = System.Drawing.Color.White
        Me.cmbAvaliacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbAvaliacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAvaliacao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbAvaliacao.Location = New System.Drawing.Point(78, 114)
        Me.cmbAvaliacao.Name = "cmbAvaliacao"
        Me.cmbAvaliacao.Size = New System.Drawing.Size(185, 25)
        Me.cmbAvaliacao.TabIndex = 3
        '
        'dtpData
        '
        Me.dtpData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.dtpData.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.dtpData.CustomFormat = "dd-MM-yyyy"
        Me.dtpData.ForeColor = System.Drawing.Color.DimGray
        Me.dtpData.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpData.Location = New System.Drawing.Point(78, 46)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(90, 20)
        Me.dtpData.TabIndex = 1
        '
        'cmbIndice
        '
        Me.cmbIndice.BackColor = System.Drawing.Color.White
        Me.cmbIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbIndice.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndice.ForeColor = System.Drawing.Color.DimGray
        Me.cmbIndice.Location = New System.Drawing.Point(79, 78)
        Me.cmbIndice.MaxDropDownItems = 15
        Me.cmbIndice.Name = "cmbIndice"
        Me.cmbIndice.Size = New System.Drawing.Size(89, 25)
        Me.cmbIndice.TabIndex = 2
        '
        'TxtAvalQuantitiva
        '
        Me.TxtAvalQuantitiva.AllowDrag = False
        Me.TxtAvalQuantitiva.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtAvalQuantitiva.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TxtAvalQuantitiva.ForeColor = System.Drawing.Color.DimGray
        Me.TxtAvalQuantitiva.Location = New System.Drawing.Point(272, 114)
        Me.TxtAvalQuantitiva.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtAvalQuantitiva.MaxLength = 10
        Me.TxtAvalQuantitiva.Name = "TxtAvalQuantitiva"
        Me.TxtAvalQuantitiva.Size = New System.Drawing.Size(62, 20)
        Me.TxtAvalQuantitiva.TabIndex = 6
        Me.TxtAvalQuantitiva.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JAvalDesempenhoIgefe
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Controls.Add(Me.TxtAvalQuantitiva)
        Me.Controls.Add(Me.cmbIndice)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.cmbAvaliacao)
        Me.Controls.Add(Label5)
        Me.Controls.Add(lblDataHoraGrav)
        Me.Controls.Add(Me.CmbAnoLectivo)
        Me.Controls.Add(Panel2)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(420, 159)
        Me.Text = "INSERIR/EDITAR AVALIAÇÃO"
        Panel2.ResumeLayout(False)
        Label6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmbAnoLectivo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents cmbAvaliacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dtpData As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbIndice As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TxtAvalQuantitiva As Pessoal.TextBoxComVirgula

End Class
