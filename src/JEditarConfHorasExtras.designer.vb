<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarConfHorasExtras
    Inherits InovarMais.Core.Web.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTA: o procedimento que se segue é necessário pelo Windows Form Designer
    'Pode ser modificado no Windows Form Designer.  
    'Não o modifique no editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNumHoras_2Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_2Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_2Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_2Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblProcesso As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim GroupBox5 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim GroupBox6 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label28 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        GroupBox5.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox1.SuspendLayout()
        GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(9, 67)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(75, 23)
        Label10.TabIndex = 0
        Label10.Text = "Mês"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(9, 44)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(75, 23)
        Label4.TabIndex = 0
        Label4.Text = "Nome"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProcesso
        '
        lblProcesso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblProcesso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblProcesso.Location = New System.Drawing.Point(9, 9)
        lblProcesso.Name = "lblProcesso"
        lblProcesso.Size = New System.Drawing.Size(75, 23)
        lblProcesso.TabIndex = 0
        lblProcesso.Text = "Processo"
        lblProcesso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        GroupBox5.Controls.Add(Label5)
        GroupBox5.Controls.Add(Label3)
        GroupBox5.Controls.Add(Me.txtNumHoras_2Hora_NocturnoR)
        GroupBox5.Controls.Add(Me.txtNumHoras_1Hora_NocturnoR)
        GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox5.Location = New System.Drawing.Point(225, 23)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(209, 80)
        GroupBox5.TabIndex = 7
        GroupBox5.TabStop = False
        GroupBox5.Text = "HORAS NOCTURNAS"
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(14, 40)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(120, 23)
        Label5.TabIndex = 0
        Label5.Text = "N.º Horas 2ª Hora"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(14, 17)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(120, 23)
        Label3.TabIndex = 0
        Label3.Text = "N.º Horas 1ª Hora"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumHoras_2Hora_NocturnoR
        '
        Me.txtNumHoras_2Hora_NocturnoR.AllowDrag = False
        Me.txtNumHoras_2Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_NocturnoR.Location = New System.Drawing.Point(139, 43)
        Me.txtNumHoras_2Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_2Hora_NocturnoR.MaxLength = 6
        Me.txtNumHoras_2Hora_NocturnoR.Name = "txtNumHoras_2Hora_NocturnoR"
        Me.txtNumHoras_2Hora_NocturnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_NocturnoR.TabIndex = 6
        Me.txtNumHoras_2Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHoras_1Hora_NocturnoR
        '
        Me.txtNumHoras_1Hora_NocturnoR.AllowDrag = False
        Me.txtNumHoras_1Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_NocturnoR.Location = New System.Drawing.Point(139, 17)
        Me.txtNumHoras_1Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_1Hora_NocturnoR.MaxLength = 6
        Me.txtNumHoras_1Hora_NocturnoR.Name = "txtNumHoras_1Hora_NocturnoR"
        Me.txtNumHoras_1Hora_NocturnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_NocturnoR.TabIndex = 6
        Me.txtNumHoras_1Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(Label6)
        GroupBox6.Controls.Add(Label2)
        GroupBox6.Controls.Add(Me.txtNumHoras_1Hora_DiurnoR)
        GroupBox6.Controls.Add(Me.txtNumHoras_2Hora_DiurnoR)
        GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox6.Location = New System.Drawing.Point(7, 23)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(209, 80)
        GroupBox6.TabIndex = 7
        GroupBox6.TabStop = False
        GroupBox6.Text = "HORAS DIURNAS"
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(13, 40)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(131, 23)
        Label6.TabIndex = 0
        Label6.Text = "N.º Horas 2ª Hora"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(13, 17)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(131, 23)
        Label2.TabIndex = 0
        Label2.Text = "N.º Horas 1ª Hora"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumHoras_1Hora_DiurnoR
        '
        Me.txtNumHoras_1Hora_DiurnoR.AllowDrag = False
        Me.txtNumHoras_1Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_DiurnoR.Location = New System.Drawing.Point(149, 17)
        Me.txtNumHoras_1Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_1Hora_DiurnoR.MaxLength = 6
        Me.txtNumHoras_1Hora_DiurnoR.Name = "txtNumHoras_1Hora_DiurnoR"
        Me.txtNumHoras_1Hora_DiurnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_DiurnoR.TabIndex = 6
        Me.txtNumHoras_1Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHoras_2Hora_DiurnoR
        '
        Me.txtNumHoras_2Hora_DiurnoR.AllowDrag = False
        Me.txtNumHoras_2Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_DiurnoR.Location = New System.Drawing.Point(149, 40)
        Me.txtNumHoras_2Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_2Hora_DiurnoR.MaxLength = 6
        Me.txtNumHoras_2Hora_DiurnoR.Name = "txtNumHoras_2Hora_DiurnoR"
        Me.txtNumHoras_2Hora_DiurnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_DiurnoR.TabIndex = 6
        Me.txtNumHoras_2Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Label8)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.Controls.Add(Me.txtNumHoras_2Hora_Nocturno)
        GroupBox1.Controls.Add(Me.txtNumHoras_1Hora_Nocturno)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(225, 27)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(209, 80)
        GroupBox1.TabIndex = 7
        GroupBox1.TabStop = False
        GroupBox1.Text = "HORAS NOCTURNAS"
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(11, 37)
        Label8.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(123, 23)
        Label8.TabIndex = 0
        Label8.Text = "N.º Horas 2ª Hora"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(11, 17)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(123, 23)
        Label1.TabIndex = 0
        Label1.Text = "N.º Horas 1ª Hora"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumHoras_2Hora_Nocturno
        '
        Me.txtNumHoras_2Hora_Nocturno.AllowDrag = False
        Me.txtNumHoras_2Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_Nocturno.Location = New System.Drawing.Point(139, 40)
        Me.txtNumHoras_2Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_2Hora_Nocturno.MaxLength = 6
        Me.txtNumHoras_2Hora_Nocturno.Name = "txtNumHoras_2Hora_Nocturno"
        Me.txtNumHoras_2Hora_Nocturno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_Nocturno.TabIndex = 6
        Me.txtNumHoras_2Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHoras_1Hora_Nocturno
        '
        Me.txtNumHoras_1Hora_Nocturno.AllowDrag = False
        Me.txtNumHoras_1Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_Nocturno.Location = New System.Drawing.Point(139, 17)
        Me.txtNumHoras_1Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_1Hora_Nocturno.MaxLength = 6
        Me.txtNumHoras_1Hora_Nocturno.Name = "txtNumHoras_1Hora_Nocturno"
        Me.txtNumHoras_1Hora_Nocturno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_Nocturno.TabIndex = 6
        Me.txtNumHoras_1Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label28.Location = New System.Drawing.Point(16, 17)
        Label28.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(128, 23)
        Label28.TabIndex = 0
        Label28.Text = "N.º Horas 1ª Hora"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Label7)
        GroupBox3.Controls.Add(Me.txtNumHoras_2Hora_Diurno)
        GroupBox3.Controls.Add(Label28)
        GroupBox3.Controls.Add(Me.txtNumHoras_1Hora_Diurno)
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox3.Location = New System.Drawing.Point(7, 27)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(209, 80)
        GroupBox3.TabIndex = 7
        GroupBox3.TabStop = False
        GroupBox3.Text = "HORAS DIURNAS"
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(16, 37)
        Label7.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(128, 23)
        Label7.TabIndex = 0
        Label7.Text = "N.º Horas 2ª Hora"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumHoras_2Hora_Diurno
        '
        Me.txtNumHoras_2Hora_Diurno.AllowDrag = False
        Me.txtNumHoras_2Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_Diurno.Location = New System.Drawing.Point(149, 40)
        Me.txtNumHoras_2Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_2Hora_Diurno.MaxLength = 6
        Me.txtNumHoras_2Hora_Diurno.Name = "txtNumHoras_2Hora_Diurno"
        Me.txtNumHoras_2Hora_Diurno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_Diurno.TabIndex = 6
        Me.txtNumHoras_2Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHoras_1Hora_Diurno
        '
        Me.txtNumHoras_1Hora_Diurno.AllowDrag = False
        Me.txtNumHoras_1Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_Diurno.Location = New System.Drawing.Point(149, 17)
        Me.txtNumHoras_1Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNumHoras_1Hora_Diurno.MaxLength = 6
        Me.txtNumHoras_1Hora_Diurno.Name = "txtNumHoras_1Hora_Diurno"
        Me.txtNumHoras_1Hora_Diurno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_Diurno.TabIndex = 6
        Me.txtNumHoras_1Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(441, 365)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 0
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.DropDownWidth = 100
        Me.cmbMes.Enabled = False
        Me.cmbMes.ForeColor = System.Drawing.Color.Gray
        Me.cmbMes.Location = New System.Drawing.Point(109, 69)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(90, 21)
        Me.cmbMes.TabIndex = 0
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(109, 44)
        Me.txtNome.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNome.MaxLength = 255
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(289, 20)
        Me.txtNome.TabIndex = 0
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer)))
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(109, 9)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcesso.MaxLength = 6
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(69, 20)
        Me.txtProcesso.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(GroupBox5)
        Me.GroupBox2.Controls.Add(GroupBox6)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(12, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(452, 121)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " ANOS ANTERIORES "
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(GroupBox1)
        Me.GroupBox4.Controls.Add(GroupBox3)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Location = New System.Drawing.Point(12, 100)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(452, 121)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " CORRENTE ANO "
        '
        'JEditarConfHorasExtras
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(lblProcesso)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Me.cmbMes)
        Me.Controls.Add(Me.btnGravar)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(479, 404)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Text = "CONFIGURAÇÃO"
        GroupBox5.ResumeLayout(False)
        GroupBox6.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumHoras_2Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_2Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtNumHoras_2Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_2Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
End Class
