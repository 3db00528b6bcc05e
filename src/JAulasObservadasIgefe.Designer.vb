<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAulasObservadasIgefe
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Forms Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Forms Designer
    'It can be modified using the Web Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblDia As Gizmox.WebGUI.Forms.Label
        Dim lblObservacoes As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btVerAnexo = New Gizmox.WebGUI.Forms.Button()
        Me.txtAnexo = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkDispensado = New Gizmox.WebGUI.Forms.CheckBox()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.dtpData = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.cmbIndice = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbMobiliza = New Gizmox.WebGUI.Forms.ComboBox()
        lblDia = New Gizmox.WebGUI.Forms.Label()
        lblObservacoes = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        lblObservacoes.SuspendLayout()
        Label2.SuspendLayout()
        Label6.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDia
        '
        lblDia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblDia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblDia.Location = New System.Drawing.Point(-30, 12)
        lblDia.Name = "lblDia"
        lblDia.Size = New System.Drawing.Size(103, 23)
        lblDia.TabIndex = 0
        lblDia.Text = "Data"
        lblDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblObservacoes
        '
        lblObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        lblObservacoes.Controls.Add(Me.Label3)
        lblObservacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblObservacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblObservacoes.Location = New System.Drawing.Point(-24, 141)
        lblObservacoes.Name = "lblObservacoes"
        lblObservacoes.Size = New System.Drawing.Size(103, 23)
        lblObservacoes.TabIndex = 0
        lblObservacoes.Text = "Observações"
        lblObservacoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(0, -28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Instituição:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label2.Controls.Add(Me.Label1)
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(-31, 46)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(103, 23)
        Label2.TabIndex = 0
        Label2.Text = "Escalão"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(0, -28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Instituição:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(-24, 239)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(96, 23)
        Label4.TabIndex = 0
        Label4.Text = "Anexo"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Label6.Controls.Add(Me.Label5)
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(-30, 109)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(103, 23)
        Label6.TabIndex = 0
        Label6.Text = "Mobiliza"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.Gray, System.Drawing.Color))
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(0, -28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Instituição:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btVerAnexo
        '
        Me.btVerAnexo.BackColor = System.Drawing.Color.White
        Me.btVerAnexo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerAnexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btVerAnexo.Location = New System.Drawing.Point(367, 242)
        Me.btVerAnexo.Name = "btVerAnexo"
        Me.btVerAnexo.Size = New System.Drawing.Size(21, 23)
        Me.btVerAnexo.TabIndex = 0
        Me.btVerAnexo.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btVerAnexo, "Ver anexo")
        Me.btVerAnexo.Visible = False
        '
        'txtAnexo
        '
        Me.txtAnexo.AllowDrag = False
        Me.txtAnexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.txtAnexo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAnexo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtAnexo.ForeColor = System.Drawing.Color.DimGray
        Me.txtAnexo.Location = New System.Drawing.Point(78, 242)
        Me.txtAnexo.Margin = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.txtAnexo.MaxLength = 255
        Me.txtAnexo.Name = "txtAnexo"
        Me.txtAnexo.ReadOnly = True
        Me.txtAnexo.Size = New System.Drawing.Size(285, 20)
        Me.txtAnexo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAnexo, "Duplo Click para Inserir/Alterar Anexo")
        '
        'chkDispensado
        '
        Me.chkDispensado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDispensado.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkDispensado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkDispensado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkDispensado.Location = New System.Drawing.Point(3, 80)
        Me.chkDispensado.Name = "chkDispensado"
        Me.chkDispensado.Size = New System.Drawing.Size(91, 20)
        Me.chkDispensado.TabIndex = 8
        Me.chkDispensado.Text = "Dispensado"
        Me.ToolTip1.SetToolTip(Me.chkDispensado, "Dispensado do requisito da observação")
        '
        'dtpData
        '
        Me.dtpData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.dtpData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpData.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.dtpData.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpData.CustomFormat = "dd-MM-yyyy"
        Me.dtpData.ForeColor = System.Drawing.Color.DimGray
        Me.dtpData.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpData.Location = New System.Drawing.Point(78, 14)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(90, 20)
        Me.dtpData.TabIndex = 1
        '
        'cmbIndice
        '
        Me.cmbIndice.BackColor = System.Drawing.Color.White
        Me.cmbIndice.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.cmbIndice.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndice.ForeColor = System.Drawing.Color.DimGray
        Me.cmbIndice.Location = New System.Drawing.Point(78, 48)
        Me.cmbIndice.MaxDropDownItems = 15
        Me.cmbIndice.Name = "cmbIndice"
        Me.cmbIndice.Size = New System.Drawing.Size(69, 21)
        Me.cmbIndice.TabIndex = 2
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.DarkGray, System.Drawing.Color))
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(79, 144)
        Me.txtObservacoes.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtObservacoes.MaxLength = 8000
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(332, 86)
        Me.txtObservacoes.TabIndex = 6
        '
        'cmbMobiliza
        '
        Me.cmbMobiliza.BackColor = System.Drawing.Color.White
        Me.cmbMobiliza.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.White, System.Drawing.Color))
        Me.cmbMobiliza.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMobiliza.ForeColor = System.Drawing.Color.DimGray
        Me.cmbMobiliza.Location = New System.Drawing.Point(79, 111)
        Me.cmbMobiliza.MaxDropDownItems = 15
        Me.cmbMobiliza.Name = "cmbMobiliza"
        Me.cmbMobiliza.Size = New System.Drawing.Size(69, 21)
        Me.cmbMobiliza.TabIndex = 2
        '
        'JAulasObservadasIgefe
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)), System.Drawing.Color))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkDispensado)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.cmbMobiliza)
        Me.Controls.Add(Me.txtObservacoes)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.txtAnexo)
        Me.Controls.Add(Me.btVerAnexo)
        Me.Controls.Add(Me.cmbIndice)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(lblDia)
        Me.Controls.Add(lblObservacoes)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(420, 316)
        Me.Text = "INSERIR/EDITAR AULAS OBSERVADAS"
        lblObservacoes.ResumeLayout(False)
        Label2.ResumeLayout(False)
        Label6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents dtpData As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbIndice As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btVerAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAnexo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbMobiliza As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkDispensado As Gizmox.WebGUI.Forms.CheckBox
End Class
