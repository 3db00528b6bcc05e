Partial Class JHorasExtraordinarias
    Inherits InovarMais.Core.Web.FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GBNoturnas = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtHoras2N_L = New Pessoal.TextBoxComVirgula()
        Me.txtValor2N_L = New Pessoal.TextBoxComVirgula()
        Me.txtHoras1N_L = New Pessoal.TextBoxComVirgula()
        Me.txtValor1N_L = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal1Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente2Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal2Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente1Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_2Hora_Nocturno = New Pessoal.TextBoxComVirgula()
        Me.GBDiurnas = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtHoras2D_L = New Pessoal.TextBoxComVirgula()
        Me.txtValor2D_L = New Pessoal.TextBoxComVirgula()
        Me.txtHoras1D_L = New Pessoal.TextBoxComVirgula()
        Me.txtValor1D_L = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente2Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal1Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente1Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal2Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_2Hora_Diurno = New Pessoal.TextBoxComVirgula()
        Me.GBNoturnasAA = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtHoras2N_LR = New Pessoal.TextBoxComVirgula()
        Me.txtValor2N_LR = New Pessoal.TextBoxComVirgula()
        Me.txtHoras1N_LR = New Pessoal.TextBoxComVirgula()
        Me.txtValor1N_LR = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal1Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente2Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal2Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente1Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_2Hora_NocturnoR = New Pessoal.TextBoxComVirgula()
        Me.GBDiurnasAA = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtHoras2D_LR = New Pessoal.TextBoxComVirgula()
        Me.txtValor2D_LR = New Pessoal.TextBoxComVirgula()
        Me.txtHoras1D_LR = New Pessoal.TextBoxComVirgula()
        Me.txtValor1D_LR = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente2Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal1Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_1Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.txtCoeficiente1Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.txtValorTotal2Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.txtNumHoras_2Hora_DiurnoR = New Pessoal.TextBoxComVirgula()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btnRetroativos = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtValorFixo = New Pessoal.TextBoxComVirgula()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtValorFixoR = New Pessoal.TextBoxComVirgula()
        Dim Label18 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label17 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label16 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label23 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label27 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label24 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label28 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label7 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label22 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label21 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label11 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label20 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label19 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label12 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label14 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label13 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label15 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label25 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label26 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label29 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label30 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.GBNoturnas.SuspendLayout
        Me.GBDiurnas.SuspendLayout
        Me.GBNoturnasAA.SuspendLayout
        Me.GBDiurnasAA.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.SuspendLayout
        '
        'Label18
        '
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label18.Location = New System.Drawing.Point(212, 48)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(60, 23)
        Label18.TabIndex = 0
        Label18.Text = "N.º Horas"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label17.Location = New System.Drawing.Point(212, 20)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(60, 23)
        Label17.TabIndex = 0
        Label17.Text = "N.º Horas"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label1.Location = New System.Drawing.Point(5, 48)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(120, 23)
        Label1.TabIndex = 0
        Label1.Text = "Coeficiente 2ª Hora"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label3.Location = New System.Drawing.Point(5, 20)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(120, 23)
        Label3.TabIndex = 0
        Label3.Text = "Coeficiente 1ª Hora"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label5.Location = New System.Drawing.Point(409, 20)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(60, 23)
        Label5.TabIndex = 0
        Label5.Text = "N.º Horas"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label2.Location = New System.Drawing.Point(409, 48)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(60, 23)
        Label2.TabIndex = 0
        Label2.Text = "N.º Horas"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label16.Location = New System.Drawing.Point(212, 20)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(60, 23)
        Label16.TabIndex = 4
        Label16.Text = "N.º Horas"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label4.Location = New System.Drawing.Point(212, 48)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(60, 23)
        Label4.TabIndex = 0
        Label4.Text = "N.º Horas"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label23.Location = New System.Drawing.Point(5, 48)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(120, 23)
        Label23.TabIndex = 0
        Label23.Text = "Coeficiente 2ª Hora"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label27.Location = New System.Drawing.Point(5, 20)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(120, 23)
        Label27.TabIndex = 2
        Label27.Text = "Coeficiente 1ª Hora"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label24.Location = New System.Drawing.Point(409, 48)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(60, 23)
        Label24.TabIndex = 0
        Label24.Text = "N.º Horas"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label28.Location = New System.Drawing.Point(409, 20)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(60, 23)
        Label28.TabIndex = 0
        Label28.Text = "N.º Horas"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label6.Location = New System.Drawing.Point(437, 11)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(83, 23)
        Label6.TabIndex = 0
        Label6.Text = "VALOR FIXO "
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label7.Location = New System.Drawing.Point(437, 13)
        Label7.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(83, 23)
        Label7.TabIndex = 0
        Label7.Text = "VALOR FIXO "
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label22.Location = New System.Drawing.Point(212, 54)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(60, 23)
        Label22.TabIndex = 0
        Label22.Text = "N.º Horas"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label21.Location = New System.Drawing.Point(212, 26)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(60, 23)
        Label21.TabIndex = 0
        Label21.Text = "N.º Horas"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label8.Location = New System.Drawing.Point(5, 54)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(120, 23)
        Label8.TabIndex = 0
        Label8.Text = "Coeficiente 2ª Hora"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label10.Location = New System.Drawing.Point(5, 26)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(120, 23)
        Label10.TabIndex = 0
        Label10.Text = "Coeficiente 1ª Hora"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label11.Location = New System.Drawing.Point(409, 26)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(60, 23)
        Label11.TabIndex = 0
        Label11.Text = "N.º Horas"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label9.Location = New System.Drawing.Point(409, 54)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(60, 23)
        Label9.TabIndex = 0
        Label9.Text = "N.º Horas"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label20.Location = New System.Drawing.Point(212, 29)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(60, 23)
        Label20.TabIndex = 0
        Label20.Text = "N.º Horas"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label19.Location = New System.Drawing.Point(212, 54)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(60, 23)
        Label19.TabIndex = 0
        Label19.Text = "N.º Horas"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label12.Location = New System.Drawing.Point(5, 54)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(120, 23)
        Label12.TabIndex = 0
        Label12.Text = "Coeficiente 2ª Hora"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label14.Location = New System.Drawing.Point(5, 29)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(120, 23)
        Label14.TabIndex = 0
        Label14.Text = "Coeficiente 1ª Hora"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label13.Location = New System.Drawing.Point(409, 54)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(60, 23)
        Label13.TabIndex = 0
        Label13.Text = "N.º Horas"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label15.Location = New System.Drawing.Point(409, 29)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(60, 23)
        Label15.TabIndex = 0
        Label15.Text = "N.º Horas"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label25.Location = New System.Drawing.Point(219, 49)
        Label25.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(185, 23)
        Label25.TabIndex = 0
        Label25.Text = "HORAS LETIVAS"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Label26.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label26.Location = New System.Drawing.Point(412, 49)
        Label26.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(185, 23)
        Label26.TabIndex = 0
        Label26.Text = "HORAS NÃO LETIVAS"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Label29.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label29.Location = New System.Drawing.Point(412, 48)
        Label29.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(185, 23)
        Label29.TabIndex = 0
        Label29.Text = "HORAS NÃO LETIVAS"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Label30.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Label30.Location = New System.Drawing.Point(219, 48)
        Label30.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(185, 23)
        Label30.TabIndex = 0
        Label30.Text = "HORAS LETIVAS"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GBNoturnas
        '
        Me.GBNoturnas.Controls.Add(Me.txtHoras2N_L)
        Me.GBNoturnas.Controls.Add(Me.txtValor2N_L)
        Me.GBNoturnas.Controls.Add(Label18)
        Me.GBNoturnas.Controls.Add(Label17)
        Me.GBNoturnas.Controls.Add(Me.txtHoras1N_L)
        Me.GBNoturnas.Controls.Add(Me.txtValor1N_L)
        Me.GBNoturnas.Controls.Add(Label1)
        Me.GBNoturnas.Controls.Add(Label3)
        Me.GBNoturnas.Controls.Add(Me.txtValorTotal1Hora_Nocturno)
        Me.GBNoturnas.Controls.Add(Me.txtCoeficiente2Hora_Nocturno)
        Me.GBNoturnas.Controls.Add(Me.txtNumHoras_1Hora_Nocturno)
        Me.GBNoturnas.Controls.Add(Label5)
        Me.GBNoturnas.Controls.Add(Label2)
        Me.GBNoturnas.Controls.Add(Me.txtValorTotal2Hora_Nocturno)
        Me.GBNoturnas.Controls.Add(Me.txtCoeficiente1Hora_Nocturno)
        Me.GBNoturnas.Controls.Add(Me.txtNumHoras_2Hora_Nocturno)
        Me.GBNoturnas.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBNoturnas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GBNoturnas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GBNoturnas.Location = New System.Drawing.Point(7, 146)
        Me.GBNoturnas.Name = "GBNoturnas"
        Me.GBNoturnas.Size = New System.Drawing.Size(591, 78)
        Me.GBNoturnas.TabIndex = 7
        Me.GBNoturnas.TabStop = false
        Me.GBNoturnas.Text = " NOCTURNAS"
        '
        'txtHoras2N_L
        '
        Me.txtHoras2N_L.AllowDrag = false
        Me.txtHoras2N_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras2N_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras2N_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras2N_L.Location = New System.Drawing.Point(277, 48)
        Me.txtHoras2N_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras2N_L.MaxLength = 6
        Me.txtHoras2N_L.Name = "txtHoras2N_L"
        Me.txtHoras2N_L.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras2N_L.TabIndex = 19
        Me.txtHoras2N_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor2N_L
        '
        Me.txtValor2N_L.AllowDrag = false
        Me.txtValor2N_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor2N_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor2N_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor2N_L.Location = New System.Drawing.Point(321, 48)
        Me.txtValor2N_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor2N_L.MaxLength = 8
        Me.txtValor2N_L.Name = "txtValor2N_L"
        Me.txtValor2N_L.Size = New System.Drawing.Size(62, 20)
        Me.txtValor2N_L.TabIndex = 20
        Me.txtValor2N_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtHoras1N_L
        '
        Me.txtHoras1N_L.AllowDrag = false
        Me.txtHoras1N_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras1N_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras1N_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras1N_L.Location = New System.Drawing.Point(277, 20)
        Me.txtHoras1N_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras1N_L.MaxLength = 6
        Me.txtHoras1N_L.Name = "txtHoras1N_L"
        Me.txtHoras1N_L.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras1N_L.TabIndex = 14
        Me.txtHoras1N_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor1N_L
        '
        Me.txtValor1N_L.AllowDrag = false
        Me.txtValor1N_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor1N_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor1N_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor1N_L.Location = New System.Drawing.Point(321, 20)
        Me.txtValor1N_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor1N_L.MaxLength = 8
        Me.txtValor1N_L.Name = "txtValor1N_L"
        Me.txtValor1N_L.Size = New System.Drawing.Size(62, 20)
        Me.txtValor1N_L.TabIndex = 15
        Me.txtValor1N_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal1Hora_Nocturno
        '
        Me.txtValorTotal1Hora_Nocturno.AllowDrag = false
        Me.txtValorTotal1Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal1Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal1Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal1Hora_Nocturno.Location = New System.Drawing.Point(518, 20)
        Me.txtValorTotal1Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal1Hora_Nocturno.MaxLength = 8
        Me.txtValorTotal1Hora_Nocturno.Name = "txtValorTotal1Hora_Nocturno"
        Me.txtValorTotal1Hora_Nocturno.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal1Hora_Nocturno.TabIndex = 17
        Me.txtValorTotal1Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoeficiente2Hora_Nocturno
        '
        Me.txtCoeficiente2Hora_Nocturno.AllowDrag = false
        Me.txtCoeficiente2Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente2Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente2Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente2Hora_Nocturno.Location = New System.Drawing.Point(130, 48)
        Me.txtCoeficiente2Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente2Hora_Nocturno.MaxLength = 8
        Me.txtCoeficiente2Hora_Nocturno.Name = "txtCoeficiente2Hora_Nocturno"
        Me.txtCoeficiente2Hora_Nocturno.ReadOnly = true
        Me.txtCoeficiente2Hora_Nocturno.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente2Hora_Nocturno.TabIndex = 18
        Me.txtCoeficiente2Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_1Hora_Nocturno
        '
        Me.txtNumHoras_1Hora_Nocturno.AllowDrag = false
        Me.txtNumHoras_1Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_Nocturno.Location = New System.Drawing.Point(474, 20)
        Me.txtNumHoras_1Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_1Hora_Nocturno.MaxLength = 6
        Me.txtNumHoras_1Hora_Nocturno.Name = "txtNumHoras_1Hora_Nocturno"
        Me.txtNumHoras_1Hora_Nocturno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_Nocturno.TabIndex = 16
        Me.txtNumHoras_1Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorTotal2Hora_Nocturno
        '
        Me.txtValorTotal2Hora_Nocturno.AllowDrag = false
        Me.txtValorTotal2Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal2Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal2Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal2Hora_Nocturno.Location = New System.Drawing.Point(518, 48)
        Me.txtValorTotal2Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal2Hora_Nocturno.MaxLength = 8
        Me.txtValorTotal2Hora_Nocturno.Name = "txtValorTotal2Hora_Nocturno"
        Me.txtValorTotal2Hora_Nocturno.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal2Hora_Nocturno.TabIndex = 22
        Me.txtValorTotal2Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoeficiente1Hora_Nocturno
        '
        Me.txtCoeficiente1Hora_Nocturno.AllowDrag = false
        Me.txtCoeficiente1Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente1Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente1Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente1Hora_Nocturno.Location = New System.Drawing.Point(130, 20)
        Me.txtCoeficiente1Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente1Hora_Nocturno.MaxLength = 8
        Me.txtCoeficiente1Hora_Nocturno.Name = "txtCoeficiente1Hora_Nocturno"
        Me.txtCoeficiente1Hora_Nocturno.ReadOnly = true
        Me.txtCoeficiente1Hora_Nocturno.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente1Hora_Nocturno.TabIndex = 13
        Me.txtCoeficiente1Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_2Hora_Nocturno
        '
        Me.txtNumHoras_2Hora_Nocturno.AllowDrag = false
        Me.txtNumHoras_2Hora_Nocturno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_Nocturno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_Nocturno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_Nocturno.Location = New System.Drawing.Point(474, 48)
        Me.txtNumHoras_2Hora_Nocturno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_2Hora_Nocturno.MaxLength = 6
        Me.txtNumHoras_2Hora_Nocturno.Name = "txtNumHoras_2Hora_Nocturno"
        Me.txtNumHoras_2Hora_Nocturno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_Nocturno.TabIndex = 21
        Me.txtNumHoras_2Hora_Nocturno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GBDiurnas
        '
        Me.GBDiurnas.Controls.Add(Me.txtHoras2D_L)
        Me.GBDiurnas.Controls.Add(Me.txtValor2D_L)
        Me.GBDiurnas.Controls.Add(Label16)
        Me.GBDiurnas.Controls.Add(Label4)
        Me.GBDiurnas.Controls.Add(Me.txtHoras1D_L)
        Me.GBDiurnas.Controls.Add(Me.txtValor1D_L)
        Me.GBDiurnas.Controls.Add(Label23)
        Me.GBDiurnas.Controls.Add(Label27)
        Me.GBDiurnas.Controls.Add(Me.txtCoeficiente2Hora_Diurno)
        Me.GBDiurnas.Controls.Add(Me.txtValorTotal1Hora_Diurno)
        Me.GBDiurnas.Controls.Add(Me.txtNumHoras_1Hora_Diurno)
        Me.GBDiurnas.Controls.Add(Label24)
        Me.GBDiurnas.Controls.Add(Label28)
        Me.GBDiurnas.Controls.Add(Me.txtCoeficiente1Hora_Diurno)
        Me.GBDiurnas.Controls.Add(Me.txtValorTotal2Hora_Diurno)
        Me.GBDiurnas.Controls.Add(Me.txtNumHoras_2Hora_Diurno)
        Me.GBDiurnas.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBDiurnas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GBDiurnas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GBDiurnas.Location = New System.Drawing.Point(7, 62)
        Me.GBDiurnas.Name = "GBDiurnas"
        Me.GBDiurnas.Size = New System.Drawing.Size(591, 78)
        Me.GBDiurnas.TabIndex = 7
        Me.GBDiurnas.TabStop = false
        Me.GBDiurnas.Text = " DIURNAS"
        '
        'txtHoras2D_L
        '
        Me.txtHoras2D_L.AllowDrag = false
        Me.txtHoras2D_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras2D_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras2D_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras2D_L.Location = New System.Drawing.Point(277, 48)
        Me.txtHoras2D_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras2D_L.MaxLength = 6
        Me.txtHoras2D_L.Name = "txtHoras2D_L"
        Me.txtHoras2D_L.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras2D_L.TabIndex = 9
        Me.txtHoras2D_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor2D_L
        '
        Me.txtValor2D_L.AllowDrag = false
        Me.txtValor2D_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor2D_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor2D_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor2D_L.Location = New System.Drawing.Point(321, 48)
        Me.txtValor2D_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor2D_L.MaxLength = 8
        Me.txtValor2D_L.Name = "txtValor2D_L"
        Me.txtValor2D_L.Size = New System.Drawing.Size(62, 20)
        Me.txtValor2D_L.TabIndex = 10
        Me.txtValor2D_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtHoras1D_L
        '
        Me.txtHoras1D_L.AllowDrag = false
        Me.txtHoras1D_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras1D_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras1D_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras1D_L.Location = New System.Drawing.Point(277, 20)
        Me.txtHoras1D_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras1D_L.MaxLength = 6
        Me.txtHoras1D_L.Name = "txtHoras1D_L"
        Me.txtHoras1D_L.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras1D_L.TabIndex = 4
        Me.txtHoras1D_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor1D_L
        '
        Me.txtValor1D_L.AllowDrag = false
        Me.txtValor1D_L.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor1D_L.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor1D_L.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor1D_L.Location = New System.Drawing.Point(321, 20)
        Me.txtValor1D_L.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor1D_L.MaxLength = 8
        Me.txtValor1D_L.Name = "txtValor1D_L"
        Me.txtValor1D_L.Size = New System.Drawing.Size(62, 20)
        Me.txtValor1D_L.TabIndex = 5
        Me.txtValor1D_L.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoeficiente2Hora_Diurno
        '
        Me.txtCoeficiente2Hora_Diurno.AllowDrag = false
        Me.txtCoeficiente2Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente2Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente2Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente2Hora_Diurno.Location = New System.Drawing.Point(130, 48)
        Me.txtCoeficiente2Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente2Hora_Diurno.MaxLength = 8
        Me.txtCoeficiente2Hora_Diurno.Name = "txtCoeficiente2Hora_Diurno"
        Me.txtCoeficiente2Hora_Diurno.ReadOnly = true
        Me.txtCoeficiente2Hora_Diurno.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente2Hora_Diurno.TabIndex = 8
        Me.txtCoeficiente2Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal1Hora_Diurno
        '
        Me.txtValorTotal1Hora_Diurno.AllowDrag = false
        Me.txtValorTotal1Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal1Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal1Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal1Hora_Diurno.Location = New System.Drawing.Point(518, 20)
        Me.txtValorTotal1Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal1Hora_Diurno.MaxLength = 8
        Me.txtValorTotal1Hora_Diurno.Name = "txtValorTotal1Hora_Diurno"
        Me.txtValorTotal1Hora_Diurno.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal1Hora_Diurno.TabIndex = 7
        Me.txtValorTotal1Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_1Hora_Diurno
        '
        Me.txtNumHoras_1Hora_Diurno.AllowDrag = false
        Me.txtNumHoras_1Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_Diurno.Location = New System.Drawing.Point(474, 20)
        Me.txtNumHoras_1Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_1Hora_Diurno.MaxLength = 6
        Me.txtNumHoras_1Hora_Diurno.Name = "txtNumHoras_1Hora_Diurno"
        Me.txtNumHoras_1Hora_Diurno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_Diurno.TabIndex = 6
        Me.txtNumHoras_1Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCoeficiente1Hora_Diurno
        '
        Me.txtCoeficiente1Hora_Diurno.AllowDrag = false
        Me.txtCoeficiente1Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente1Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente1Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente1Hora_Diurno.Location = New System.Drawing.Point(130, 20)
        Me.txtCoeficiente1Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente1Hora_Diurno.MaxLength = 8
        Me.txtCoeficiente1Hora_Diurno.Name = "txtCoeficiente1Hora_Diurno"
        Me.txtCoeficiente1Hora_Diurno.ReadOnly = true
        Me.txtCoeficiente1Hora_Diurno.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente1Hora_Diurno.TabIndex = 3
        Me.txtCoeficiente1Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal2Hora_Diurno
        '
        Me.txtValorTotal2Hora_Diurno.AllowDrag = false
        Me.txtValorTotal2Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal2Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal2Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal2Hora_Diurno.Location = New System.Drawing.Point(518, 48)
        Me.txtValorTotal2Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal2Hora_Diurno.MaxLength = 8
        Me.txtValorTotal2Hora_Diurno.Name = "txtValorTotal2Hora_Diurno"
        Me.txtValorTotal2Hora_Diurno.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal2Hora_Diurno.TabIndex = 12
        Me.txtValorTotal2Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_2Hora_Diurno
        '
        Me.txtNumHoras_2Hora_Diurno.AllowDrag = false
        Me.txtNumHoras_2Hora_Diurno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_Diurno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_Diurno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_Diurno.Location = New System.Drawing.Point(474, 48)
        Me.txtNumHoras_2Hora_Diurno.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_2Hora_Diurno.MaxLength = 6
        Me.txtNumHoras_2Hora_Diurno.Name = "txtNumHoras_2Hora_Diurno"
        Me.txtNumHoras_2Hora_Diurno.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_Diurno.TabIndex = 11
        Me.txtNumHoras_2Hora_Diurno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GBNoturnasAA
        '
        Me.GBNoturnasAA.Controls.Add(Me.txtHoras2N_LR)
        Me.GBNoturnasAA.Controls.Add(Me.txtValor2N_LR)
        Me.GBNoturnasAA.Controls.Add(Label22)
        Me.GBNoturnasAA.Controls.Add(Label21)
        Me.GBNoturnasAA.Controls.Add(Me.txtHoras1N_LR)
        Me.GBNoturnasAA.Controls.Add(Me.txtValor1N_LR)
        Me.GBNoturnasAA.Controls.Add(Label8)
        Me.GBNoturnasAA.Controls.Add(Label10)
        Me.GBNoturnasAA.Controls.Add(Me.txtValorTotal1Hora_NocturnoR)
        Me.GBNoturnasAA.Controls.Add(Me.txtCoeficiente2Hora_NocturnoR)
        Me.GBNoturnasAA.Controls.Add(Me.txtNumHoras_1Hora_NocturnoR)
        Me.GBNoturnasAA.Controls.Add(Label11)
        Me.GBNoturnasAA.Controls.Add(Label9)
        Me.GBNoturnasAA.Controls.Add(Me.txtValorTotal2Hora_NocturnoR)
        Me.GBNoturnasAA.Controls.Add(Me.txtCoeficiente1Hora_NocturnoR)
        Me.GBNoturnasAA.Controls.Add(Me.txtNumHoras_2Hora_NocturnoR)
        Me.GBNoturnasAA.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBNoturnasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GBNoturnasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GBNoturnasAA.Location = New System.Drawing.Point(7, 147)
        Me.GBNoturnasAA.Name = "GBNoturnasAA"
        Me.GBNoturnasAA.Size = New System.Drawing.Size(591, 78)
        Me.GBNoturnasAA.TabIndex = 7
        Me.GBNoturnasAA.TabStop = false
        Me.GBNoturnasAA.Text = " NOCTURNAS"
        '
        'txtHoras2N_LR
        '
        Me.txtHoras2N_LR.AllowDrag = false
        Me.txtHoras2N_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras2N_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras2N_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras2N_LR.Location = New System.Drawing.Point(277, 54)
        Me.txtHoras2N_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras2N_LR.MaxLength = 6
        Me.txtHoras2N_LR.Name = "txtHoras2N_LR"
        Me.txtHoras2N_LR.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras2N_LR.TabIndex = 40
        Me.txtHoras2N_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor2N_LR
        '
        Me.txtValor2N_LR.AllowDrag = false
        Me.txtValor2N_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor2N_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor2N_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor2N_LR.Location = New System.Drawing.Point(321, 54)
        Me.txtValor2N_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor2N_LR.MaxLength = 8
        Me.txtValor2N_LR.Name = "txtValor2N_LR"
        Me.txtValor2N_LR.Size = New System.Drawing.Size(62, 20)
        Me.txtValor2N_LR.TabIndex = 41
        Me.txtValor2N_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtHoras1N_LR
        '
        Me.txtHoras1N_LR.AllowDrag = false
        Me.txtHoras1N_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras1N_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras1N_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras1N_LR.Location = New System.Drawing.Point(277, 26)
        Me.txtHoras1N_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras1N_LR.MaxLength = 6
        Me.txtHoras1N_LR.Name = "txtHoras1N_LR"
        Me.txtHoras1N_LR.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras1N_LR.TabIndex = 35
        Me.txtHoras1N_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor1N_LR
        '
        Me.txtValor1N_LR.AllowDrag = false
        Me.txtValor1N_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor1N_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor1N_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor1N_LR.Location = New System.Drawing.Point(321, 26)
        Me.txtValor1N_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor1N_LR.MaxLength = 8
        Me.txtValor1N_LR.Name = "txtValor1N_LR"
        Me.txtValor1N_LR.Size = New System.Drawing.Size(62, 20)
        Me.txtValor1N_LR.TabIndex = 36
        Me.txtValor1N_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal1Hora_NocturnoR
        '
        Me.txtValorTotal1Hora_NocturnoR.AllowDrag = false
        Me.txtValorTotal1Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal1Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal1Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal1Hora_NocturnoR.Location = New System.Drawing.Point(518, 26)
        Me.txtValorTotal1Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal1Hora_NocturnoR.MaxLength = 8
        Me.txtValorTotal1Hora_NocturnoR.Name = "txtValorTotal1Hora_NocturnoR"
        Me.txtValorTotal1Hora_NocturnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal1Hora_NocturnoR.TabIndex = 38
        Me.txtValorTotal1Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoeficiente2Hora_NocturnoR
        '
        Me.txtCoeficiente2Hora_NocturnoR.AllowDrag = false
        Me.txtCoeficiente2Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente2Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente2Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente2Hora_NocturnoR.Location = New System.Drawing.Point(130, 54)
        Me.txtCoeficiente2Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente2Hora_NocturnoR.MaxLength = 8
        Me.txtCoeficiente2Hora_NocturnoR.Name = "txtCoeficiente2Hora_NocturnoR"
        Me.txtCoeficiente2Hora_NocturnoR.ReadOnly = true
        Me.txtCoeficiente2Hora_NocturnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente2Hora_NocturnoR.TabIndex = 39
        Me.txtCoeficiente2Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_1Hora_NocturnoR
        '
        Me.txtNumHoras_1Hora_NocturnoR.AllowDrag = false
        Me.txtNumHoras_1Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_NocturnoR.Location = New System.Drawing.Point(474, 26)
        Me.txtNumHoras_1Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_1Hora_NocturnoR.MaxLength = 6
        Me.txtNumHoras_1Hora_NocturnoR.Name = "txtNumHoras_1Hora_NocturnoR"
        Me.txtNumHoras_1Hora_NocturnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_NocturnoR.TabIndex = 37
        Me.txtNumHoras_1Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorTotal2Hora_NocturnoR
        '
        Me.txtValorTotal2Hora_NocturnoR.AllowDrag = false
        Me.txtValorTotal2Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal2Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal2Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal2Hora_NocturnoR.Location = New System.Drawing.Point(518, 54)
        Me.txtValorTotal2Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal2Hora_NocturnoR.MaxLength = 8
        Me.txtValorTotal2Hora_NocturnoR.Name = "txtValorTotal2Hora_NocturnoR"
        Me.txtValorTotal2Hora_NocturnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal2Hora_NocturnoR.TabIndex = 43
        Me.txtValorTotal2Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoeficiente1Hora_NocturnoR
        '
        Me.txtCoeficiente1Hora_NocturnoR.AllowDrag = false
        Me.txtCoeficiente1Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente1Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente1Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente1Hora_NocturnoR.Location = New System.Drawing.Point(130, 26)
        Me.txtCoeficiente1Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente1Hora_NocturnoR.MaxLength = 8
        Me.txtCoeficiente1Hora_NocturnoR.Name = "txtCoeficiente1Hora_NocturnoR"
        Me.txtCoeficiente1Hora_NocturnoR.ReadOnly = true
        Me.txtCoeficiente1Hora_NocturnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente1Hora_NocturnoR.TabIndex = 34
        Me.txtCoeficiente1Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_2Hora_NocturnoR
        '
        Me.txtNumHoras_2Hora_NocturnoR.AllowDrag = false
        Me.txtNumHoras_2Hora_NocturnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_NocturnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_NocturnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_NocturnoR.Location = New System.Drawing.Point(474, 54)
        Me.txtNumHoras_2Hora_NocturnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_2Hora_NocturnoR.MaxLength = 6
        Me.txtNumHoras_2Hora_NocturnoR.Name = "txtNumHoras_2Hora_NocturnoR"
        Me.txtNumHoras_2Hora_NocturnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_NocturnoR.TabIndex = 42
        Me.txtNumHoras_2Hora_NocturnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'GBDiurnasAA
        '
        Me.GBDiurnasAA.Controls.Add(Me.txtHoras2D_LR)
        Me.GBDiurnasAA.Controls.Add(Me.txtValor2D_LR)
        Me.GBDiurnasAA.Controls.Add(Label20)
        Me.GBDiurnasAA.Controls.Add(Label19)
        Me.GBDiurnasAA.Controls.Add(Me.txtHoras1D_LR)
        Me.GBDiurnasAA.Controls.Add(Me.txtValor1D_LR)
        Me.GBDiurnasAA.Controls.Add(Label12)
        Me.GBDiurnasAA.Controls.Add(Label14)
        Me.GBDiurnasAA.Controls.Add(Me.txtCoeficiente2Hora_DiurnoR)
        Me.GBDiurnasAA.Controls.Add(Me.txtValorTotal1Hora_DiurnoR)
        Me.GBDiurnasAA.Controls.Add(Me.txtNumHoras_1Hora_DiurnoR)
        Me.GBDiurnasAA.Controls.Add(Label13)
        Me.GBDiurnasAA.Controls.Add(Label15)
        Me.GBDiurnasAA.Controls.Add(Me.txtCoeficiente1Hora_DiurnoR)
        Me.GBDiurnasAA.Controls.Add(Me.txtValorTotal2Hora_DiurnoR)
        Me.GBDiurnasAA.Controls.Add(Me.txtNumHoras_2Hora_DiurnoR)
        Me.GBDiurnasAA.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBDiurnasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GBDiurnasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.GBDiurnasAA.Location = New System.Drawing.Point(7, 63)
        Me.GBDiurnasAA.Name = "GBDiurnasAA"
        Me.GBDiurnasAA.Size = New System.Drawing.Size(591, 80)
        Me.GBDiurnasAA.TabIndex = 7
        Me.GBDiurnasAA.TabStop = false
        Me.GBDiurnasAA.Text = " DIURNAS"
        '
        'txtHoras2D_LR
        '
        Me.txtHoras2D_LR.AllowDrag = false
        Me.txtHoras2D_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras2D_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras2D_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras2D_LR.Location = New System.Drawing.Point(277, 54)
        Me.txtHoras2D_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras2D_LR.MaxLength = 6
        Me.txtHoras2D_LR.Name = "txtHoras2D_LR"
        Me.txtHoras2D_LR.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras2D_LR.TabIndex = 30
        Me.txtHoras2D_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor2D_LR
        '
        Me.txtValor2D_LR.AllowDrag = false
        Me.txtValor2D_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor2D_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor2D_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor2D_LR.Location = New System.Drawing.Point(321, 54)
        Me.txtValor2D_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor2D_LR.MaxLength = 8
        Me.txtValor2D_LR.Name = "txtValor2D_LR"
        Me.txtValor2D_LR.Size = New System.Drawing.Size(62, 20)
        Me.txtValor2D_LR.TabIndex = 31
        Me.txtValor2D_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtHoras1D_LR
        '
        Me.txtHoras1D_LR.AllowDrag = false
        Me.txtHoras1D_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras1D_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras1D_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras1D_LR.Location = New System.Drawing.Point(277, 29)
        Me.txtHoras1D_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtHoras1D_LR.MaxLength = 6
        Me.txtHoras1D_LR.Name = "txtHoras1D_LR"
        Me.txtHoras1D_LR.Size = New System.Drawing.Size(34, 20)
        Me.txtHoras1D_LR.TabIndex = 25
        Me.txtHoras1D_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValor1D_LR
        '
        Me.txtValor1D_LR.AllowDrag = false
        Me.txtValor1D_LR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor1D_LR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValor1D_LR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValor1D_LR.Location = New System.Drawing.Point(321, 29)
        Me.txtValor1D_LR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValor1D_LR.MaxLength = 8
        Me.txtValor1D_LR.Name = "txtValor1D_LR"
        Me.txtValor1D_LR.Size = New System.Drawing.Size(62, 20)
        Me.txtValor1D_LR.TabIndex = 26
        Me.txtValor1D_LR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtCoeficiente2Hora_DiurnoR
        '
        Me.txtCoeficiente2Hora_DiurnoR.AllowDrag = false
        Me.txtCoeficiente2Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente2Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente2Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente2Hora_DiurnoR.Location = New System.Drawing.Point(130, 54)
        Me.txtCoeficiente2Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente2Hora_DiurnoR.MaxLength = 8
        Me.txtCoeficiente2Hora_DiurnoR.Name = "txtCoeficiente2Hora_DiurnoR"
        Me.txtCoeficiente2Hora_DiurnoR.ReadOnly = true
        Me.txtCoeficiente2Hora_DiurnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente2Hora_DiurnoR.TabIndex = 29
        Me.txtCoeficiente2Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal1Hora_DiurnoR
        '
        Me.txtValorTotal1Hora_DiurnoR.AllowDrag = false
        Me.txtValorTotal1Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal1Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal1Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal1Hora_DiurnoR.Location = New System.Drawing.Point(518, 29)
        Me.txtValorTotal1Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal1Hora_DiurnoR.MaxLength = 8
        Me.txtValorTotal1Hora_DiurnoR.Name = "txtValorTotal1Hora_DiurnoR"
        Me.txtValorTotal1Hora_DiurnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal1Hora_DiurnoR.TabIndex = 28
        Me.txtValorTotal1Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_1Hora_DiurnoR
        '
        Me.txtNumHoras_1Hora_DiurnoR.AllowDrag = false
        Me.txtNumHoras_1Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_1Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_1Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_1Hora_DiurnoR.Location = New System.Drawing.Point(474, 29)
        Me.txtNumHoras_1Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_1Hora_DiurnoR.MaxLength = 6
        Me.txtNumHoras_1Hora_DiurnoR.Name = "txtNumHoras_1Hora_DiurnoR"
        Me.txtNumHoras_1Hora_DiurnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_1Hora_DiurnoR.TabIndex = 27
        Me.txtNumHoras_1Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCoeficiente1Hora_DiurnoR
        '
        Me.txtCoeficiente1Hora_DiurnoR.AllowDrag = false
        Me.txtCoeficiente1Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCoeficiente1Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCoeficiente1Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtCoeficiente1Hora_DiurnoR.Location = New System.Drawing.Point(130, 29)
        Me.txtCoeficiente1Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCoeficiente1Hora_DiurnoR.MaxLength = 8
        Me.txtCoeficiente1Hora_DiurnoR.Name = "txtCoeficiente1Hora_DiurnoR"
        Me.txtCoeficiente1Hora_DiurnoR.ReadOnly = true
        Me.txtCoeficiente1Hora_DiurnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtCoeficiente1Hora_DiurnoR.TabIndex = 24
        Me.txtCoeficiente1Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorTotal2Hora_DiurnoR
        '
        Me.txtValorTotal2Hora_DiurnoR.AllowDrag = false
        Me.txtValorTotal2Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal2Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal2Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal2Hora_DiurnoR.Location = New System.Drawing.Point(518, 54)
        Me.txtValorTotal2Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorTotal2Hora_DiurnoR.MaxLength = 8
        Me.txtValorTotal2Hora_DiurnoR.Name = "txtValorTotal2Hora_DiurnoR"
        Me.txtValorTotal2Hora_DiurnoR.Size = New System.Drawing.Size(62, 20)
        Me.txtValorTotal2Hora_DiurnoR.TabIndex = 33
        Me.txtValorTotal2Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNumHoras_2Hora_DiurnoR
        '
        Me.txtNumHoras_2Hora_DiurnoR.AllowDrag = false
        Me.txtNumHoras_2Hora_DiurnoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHoras_2Hora_DiurnoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHoras_2Hora_DiurnoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHoras_2Hora_DiurnoR.Location = New System.Drawing.Point(474, 54)
        Me.txtNumHoras_2Hora_DiurnoR.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumHoras_2Hora_DiurnoR.MaxLength = 6
        Me.txtNumHoras_2Hora_DiurnoR.Name = "txtNumHoras_2Hora_DiurnoR"
        Me.txtNumHoras_2Hora_DiurnoR.Size = New System.Drawing.Size(34, 20)
        Me.txtNumHoras_2Hora_DiurnoR.TabIndex = 32
        Me.txtNumHoras_2Hora_DiurnoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top  _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(591, 494)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'btnRetroativos
        '
        Me.btnRetroativos.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top  _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnRetroativos.BackColor = System.Drawing.Color.White
        Me.btnRetroativos.CustomTemplate = "BtSoTexto"
        Me.btnRetroativos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnRetroativos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.btnRetroativos.Location = New System.Drawing.Point(510, 494)
        Me.btnRetroativos.Name = "btnRetroativos"
        Me.btnRetroativos.Size = New System.Drawing.Size(75, 25)
        Me.btnRetroativos.TabIndex = 24
        Me.btnRetroativos.Text = "Retroativos"
        Me.ToolTip1.SetToolTip(Me.btnRetroativos, "Retroativos Horas Extra")
        '
        'txtValorFixo
        '
        Me.txtValorFixo.AllowDrag = false
        Me.txtValorFixo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFixo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFixo.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFixo.Location = New System.Drawing.Point(524, 13)
        Me.txtValorFixo.MaxLength = 8
        Me.txtValorFixo.Name = "txtValorFixo"
        Me.txtValorFixo.Size = New System.Drawing.Size(62, 20)
        Me.txtValorFixo.TabIndex = 1
        Me.txtValorFixo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Label26)
        Me.GroupBox4.Controls.Add(Label25)
        Me.GroupBox4.Controls.Add(Label6)
        Me.GroupBox4.Controls.Add(Me.txtValorFixo)
        Me.GroupBox4.Controls.Add(Me.GBNoturnas)
        Me.GroupBox4.Controls.Add(Me.GBDiurnas)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(604, 232)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = " CORRENTE ANO "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Label30)
        Me.GroupBox2.Controls.Add(Label29)
        Me.GroupBox2.Controls.Add(Label7)
        Me.GroupBox2.Controls.Add(Me.txtValorFixoR)
        Me.GroupBox2.Controls.Add(Me.GBNoturnasAA)
        Me.GroupBox2.Controls.Add(Me.GBDiurnasAA)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(10, 253)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(604, 232)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = " ANOS ANTERIORES "
        '
        'txtValorFixoR
        '
        Me.txtValorFixoR.AllowDrag = false
        Me.txtValorFixoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFixoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFixoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFixoR.Location = New System.Drawing.Point(524, 13)
        Me.txtValorFixoR.MaxLength = 8
        Me.txtValorFixoR.Name = "txtValorFixoR"
        Me.txtValorFixoR.Size = New System.Drawing.Size(62, 20)
        Me.txtValorFixoR.TabIndex = 23
        Me.txtValorFixoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JHorasExtraordinarias
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(246,Byte),Integer), CType(CType(221,Byte),Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(4,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnRetroativos)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Size = New System.Drawing.Size(623, 522)
        Me.Text = "HORAS EXTRAORDINÁRIAS"
        Me.GBNoturnas.ResumeLayout(false)
        Me.GBDiurnas.ResumeLayout(false)
        Me.GBNoturnasAA.ResumeLayout(false)
        Me.GBDiurnasAA.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

End Class
