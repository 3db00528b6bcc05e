<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDetalheHExtraRetro
    Inherits InovarMais.Core.Web.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido pelo Windows UI Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitNumHoras = New Gizmox.WebGUI.Forms.Label
        Me.lblTit1Hora = New Gizmox.WebGUI.Forms.Label
        Me.lblTit2Hora = New Gizmox.WebGUI.Forms.Label
        Me.lblTitRetroativo = New Gizmox.WebGUI.Forms.Label
        Me.lblTitHLetivas1 = New Gizmox.WebGUI.Forms.Label
        Me.lblTitHNLetivas1 = New Gizmox.WebGUI.Forms.Label
        Me.lblTitHLetivas2 = New Gizmox.WebGUI.Forms.Label
        Me.lblTitHNLetivas2 = New Gizmox.WebGUI.Forms.Label
        Me.lblRowDiurnas = New Gizmox.WebGUI.Forms.Label
        Me.lblRowNoturnas = New Gizmox.WebGUI.Forms.Label
        Me.lblRowDiurnasAA = New Gizmox.WebGUI.Forms.Label
        Me.lblRowNoturnasAA = New Gizmox.WebGUI.Forms.Label
        Me.lblTitCorrente = New Gizmox.WebGUI.Forms.Label
        Me.lblTitAA = New Gizmox.WebGUI.Forms.Label
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.txtH1LD = New Pessoal.TextBoxComVirgula
        Me.txtH1NLD = New Pessoal.TextBoxComVirgula
        Me.txtH2LD = New Pessoal.TextBoxComVirgula
        Me.txtH2NLD = New Pessoal.TextBoxComVirgula
        Me.txtNumHorasD = New Pessoal.TextBoxComVirgula
        Me.txtRetroD = New Pessoal.TextBoxComVirgula
        Me.txtH1LN = New Pessoal.TextBoxComVirgula
        Me.txtH1NLN = New Pessoal.TextBoxComVirgula
        Me.txtH2LN = New Pessoal.TextBoxComVirgula
        Me.txtH2NLN = New Pessoal.TextBoxComVirgula
        Me.txtNumHorasN = New Pessoal.TextBoxComVirgula
        Me.txtRetroN = New Pessoal.TextBoxComVirgula
        Me.txtH1LDR = New Pessoal.TextBoxComVirgula
        Me.txtH1NLDR = New Pessoal.TextBoxComVirgula
        Me.txtH2LDR = New Pessoal.TextBoxComVirgula
        Me.txtH2NLDR = New Pessoal.TextBoxComVirgula
        Me.txtNumHorasDR = New Pessoal.TextBoxComVirgula
        Me.txtRetroDR = New Pessoal.TextBoxComVirgula
        Me.txtH1LNR = New Pessoal.TextBoxComVirgula
        Me.txtH1NLNR = New Pessoal.TextBoxComVirgula
        Me.txtH2LNR = New Pessoal.TextBoxComVirgula
        Me.txtH2NLNR = New Pessoal.TextBoxComVirgula
        Me.txtNumHorasNR = New Pessoal.TextBoxComVirgula
        Me.txtRetroNR = New Pessoal.TextBoxComVirgula
        Me.txtTotal = New Gizmox.WebGUI.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblTitNumHoras
        '
        Me.lblTitNumHoras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitNumHoras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitNumHoras.Location = New System.Drawing.Point(5, 5)
        Me.lblTitNumHoras.Name = "lblTitNumHoras"
        Me.lblTitNumHoras.Size = New System.Drawing.Size(65, 36)
        Me.lblTitNumHoras.TabIndex = 0
        Me.lblTitNumHoras.Text = "Nº Horas"
        Me.lblTitNumHoras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTit1Hora
        '
        Me.lblTit1Hora.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTit1Hora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTit1Hora.Location = New System.Drawing.Point(73, 5)
        Me.lblTit1Hora.Name = "lblTit1Hora"
        Me.lblTit1Hora.Size = New System.Drawing.Size(156, 18)
        Me.lblTit1Hora.TabIndex = 0
        Me.lblTit1Hora.Text = "1ª Hora"
        Me.lblTit1Hora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTit2Hora
        '
        Me.lblTit2Hora.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTit2Hora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTit2Hora.Location = New System.Drawing.Point(232, 5)
        Me.lblTit2Hora.Name = "lblTit2Hora"
        Me.lblTit2Hora.Size = New System.Drawing.Size(156, 18)
        Me.lblTit2Hora.TabIndex = 0
        Me.lblTit2Hora.Text = "2ª Hora"
        Me.lblTit2Hora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitRetroativo
        '
        Me.lblTitRetroativo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitRetroativo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitRetroativo.Location = New System.Drawing.Point(391, 5)
        Me.lblTitRetroativo.Name = "lblTitRetroativo"
        Me.lblTitRetroativo.Size = New System.Drawing.Size(75, 36)
        Me.lblTitRetroativo.TabIndex = 0
        Me.lblTitRetroativo.Text = "Retroativo"
        Me.lblTitRetroativo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitHLetivas1
        '
        Me.lblTitHLetivas1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitHLetivas1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitHLetivas1.Location = New System.Drawing.Point(73, 23)
        Me.lblTitHLetivas1.Name = "lblTitHLetivas1"
        Me.lblTitHLetivas1.Size = New System.Drawing.Size(76, 18)
        Me.lblTitHLetivas1.TabIndex = 0
        Me.lblTitHLetivas1.Text = "H Letivas"
        Me.lblTitHLetivas1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitHNLetivas1
        '
        Me.lblTitHNLetivas1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitHNLetivas1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitHNLetivas1.Location = New System.Drawing.Point(152, 23)
        Me.lblTitHNLetivas1.Name = "lblTitHNLetivas1"
        Me.lblTitHNLetivas1.Size = New System.Drawing.Size(76, 18)
        Me.lblTitHNLetivas1.TabIndex = 0
        Me.lblTitHNLetivas1.Text = "H N Letivas"
        Me.lblTitHNLetivas1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitHLetivas2
        '
        Me.lblTitHLetivas2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitHLetivas2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitHLetivas2.Location = New System.Drawing.Point(232, 23)
        Me.lblTitHLetivas2.Name = "lblTitHLetivas2"
        Me.lblTitHLetivas2.Size = New System.Drawing.Size(76, 18)
        Me.lblTitHLetivas2.TabIndex = 0
        Me.lblTitHLetivas2.Text = "H Letivas"
        Me.lblTitHLetivas2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitHNLetivas2
        '
        Me.lblTitHNLetivas2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitHNLetivas2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitHNLetivas2.Location = New System.Drawing.Point(311, 23)
        Me.lblTitHNLetivas2.Name = "lblTitHNLetivas2"
        Me.lblTitHNLetivas2.Size = New System.Drawing.Size(76, 18)
        Me.lblTitHNLetivas2.TabIndex = 0
        Me.lblTitHNLetivas2.Text = "H N Letivas"
        Me.lblTitHNLetivas2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRowDiurnas
        '
        Me.lblRowDiurnas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRowDiurnas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblRowDiurnas.Location = New System.Drawing.Point(5, 60)
        Me.lblRowDiurnas.Name = "lblRowDiurnas"
        Me.lblRowDiurnas.Size = New System.Drawing.Size(65, 20)
        Me.lblRowDiurnas.TabIndex = 0
        Me.lblRowDiurnas.Text = "Diurnas"
        Me.lblRowDiurnas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRowNoturnas
        '
        Me.lblRowNoturnas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRowNoturnas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblRowNoturnas.Location = New System.Drawing.Point(5, 84)
        Me.lblRowNoturnas.Name = "lblRowNoturnas"
        Me.lblRowNoturnas.Size = New System.Drawing.Size(65, 20)
        Me.lblRowNoturnas.TabIndex = 0
        Me.lblRowNoturnas.Text = "Noturnas"
        Me.lblRowNoturnas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRowDiurnasAA
        '
        Me.lblRowDiurnasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRowDiurnasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblRowDiurnasAA.Location = New System.Drawing.Point(5, 128)
        Me.lblRowDiurnasAA.Name = "lblRowDiurnasAA"
        Me.lblRowDiurnasAA.Size = New System.Drawing.Size(65, 20)
        Me.lblRowDiurnasAA.TabIndex = 0
        Me.lblRowDiurnasAA.Text = "Diurnas"
        Me.lblRowDiurnasAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRowNoturnasAA
        '
        Me.lblRowNoturnasAA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRowNoturnasAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblRowNoturnasAA.Location = New System.Drawing.Point(5, 152)
        Me.lblRowNoturnasAA.Name = "lblRowNoturnasAA"
        Me.lblRowNoturnasAA.Size = New System.Drawing.Size(65, 20)
        Me.lblRowNoturnasAA.TabIndex = 0
        Me.lblRowNoturnasAA.Text = "Noturnas"
        Me.lblRowNoturnasAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitCorrente
        '
        Me.lblTitCorrente.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitCorrente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblTitCorrente.Location = New System.Drawing.Point(5, 44)
        Me.lblTitCorrente.Name = "lblTitCorrente"
        Me.lblTitCorrente.Size = New System.Drawing.Size(460, 14)
        Me.lblTitCorrente.TabIndex = 0
        Me.lblTitCorrente.Text = "CORRENTE ANO"
        Me.lblTitCorrente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitAA
        '
        Me.lblTitAA.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblTitAA.Location = New System.Drawing.Point(5, 110)
        Me.lblTitAA.Name = "lblTitAA"
        Me.lblTitAA.Size = New System.Drawing.Size(460, 14)
        Me.lblTitAA.TabIndex = 0
        Me.lblTitAA.Text = "ANOS ANTERIORES"
        Me.lblTitAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(310, 179)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(75, 20)
        Me.lblTotal.TabIndex = 109
        Me.lblTotal.Text = "Total:"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtOk_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(442, 211)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 17
        Me.btnGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'txtH1LD
        '
        Me.txtH1LD.AllowDrag = False
        Me.txtH1LD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1LD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1LD.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1LD.Location = New System.Drawing.Point(73, 60)
        Me.txtH1LD.MaxLength = 6
        Me.txtH1LD.Name = "txtH1LD"
        Me.txtH1LD.Size = New System.Drawing.Size(76, 20)
        Me.txtH1LD.TabIndex = 1
        Me.txtH1LD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH1NLD
        '
        Me.txtH1NLD.AllowDrag = False
        Me.txtH1NLD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1NLD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1NLD.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1NLD.Location = New System.Drawing.Point(152, 60)
        Me.txtH1NLD.MaxLength = 6
        Me.txtH1NLD.Name = "txtH1NLD"
        Me.txtH1NLD.Size = New System.Drawing.Size(76, 20)
        Me.txtH1NLD.TabIndex = 2
        Me.txtH1NLD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2LD
        '
        Me.txtH2LD.AllowDrag = False
        Me.txtH2LD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2LD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2LD.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2LD.Location = New System.Drawing.Point(232, 60)
        Me.txtH2LD.MaxLength = 6
        Me.txtH2LD.Name = "txtH2LD"
        Me.txtH2LD.Size = New System.Drawing.Size(76, 20)
        Me.txtH2LD.TabIndex = 3
        Me.txtH2LD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2NLD
        '
        Me.txtH2NLD.AllowDrag = False
        Me.txtH2NLD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2NLD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2NLD.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2NLD.Location = New System.Drawing.Point(311, 60)
        Me.txtH2NLD.MaxLength = 6
        Me.txtH2NLD.Name = "txtH2NLD"
        Me.txtH2NLD.Size = New System.Drawing.Size(76, 20)
        Me.txtH2NLD.TabIndex = 4
        Me.txtH2NLD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHorasD
        '
        Me.txtNumHorasD.AllowDrag = False
        Me.txtNumHorasD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHorasD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHorasD.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHorasD.Location = New System.Drawing.Point(5, 60)
        Me.txtNumHorasD.Name = "txtNumHorasD"
        Me.txtNumHorasD.ReadOnly = True
        Me.txtNumHorasD.Size = New System.Drawing.Size(65, 20)
        Me.txtNumHorasD.TabIndex = 100
        Me.txtNumHorasD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumHorasD.Visible = False
        '
        'txtRetroD
        '
        Me.txtRetroD.AllowDrag = False
        Me.txtRetroD.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroD.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroD.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroD.Location = New System.Drawing.Point(391, 60)
        Me.txtRetroD.Name = "txtRetroD"
        Me.txtRetroD.Size = New System.Drawing.Size(75, 20)
        Me.txtRetroD.TabIndex = 101
        Me.txtRetroD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtH1LN
        '
        Me.txtH1LN.AllowDrag = False
        Me.txtH1LN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1LN.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1LN.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1LN.Location = New System.Drawing.Point(73, 84)
        Me.txtH1LN.MaxLength = 6
        Me.txtH1LN.Name = "txtH1LN"
        Me.txtH1LN.Size = New System.Drawing.Size(76, 20)
        Me.txtH1LN.TabIndex = 5
        Me.txtH1LN.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH1NLN
        '
        Me.txtH1NLN.AllowDrag = False
        Me.txtH1NLN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1NLN.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1NLN.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1NLN.Location = New System.Drawing.Point(152, 84)
        Me.txtH1NLN.MaxLength = 6
        Me.txtH1NLN.Name = "txtH1NLN"
        Me.txtH1NLN.Size = New System.Drawing.Size(76, 20)
        Me.txtH1NLN.TabIndex = 6
        Me.txtH1NLN.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2LN
        '
        Me.txtH2LN.AllowDrag = False
        Me.txtH2LN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2LN.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2LN.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2LN.Location = New System.Drawing.Point(232, 84)
        Me.txtH2LN.MaxLength = 6
        Me.txtH2LN.Name = "txtH2LN"
        Me.txtH2LN.Size = New System.Drawing.Size(76, 20)
        Me.txtH2LN.TabIndex = 7
        Me.txtH2LN.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2NLN
        '
        Me.txtH2NLN.AllowDrag = False
        Me.txtH2NLN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2NLN.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2NLN.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2NLN.Location = New System.Drawing.Point(311, 84)
        Me.txtH2NLN.MaxLength = 6
        Me.txtH2NLN.Name = "txtH2NLN"
        Me.txtH2NLN.Size = New System.Drawing.Size(76, 20)
        Me.txtH2NLN.TabIndex = 8
        Me.txtH2NLN.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHorasN
        '
        Me.txtNumHorasN.AllowDrag = False
        Me.txtNumHorasN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHorasN.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHorasN.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHorasN.Location = New System.Drawing.Point(5, 84)
        Me.txtNumHorasN.Name = "txtNumHorasN"
        Me.txtNumHorasN.ReadOnly = True
        Me.txtNumHorasN.Size = New System.Drawing.Size(65, 20)
        Me.txtNumHorasN.TabIndex = 102
        Me.txtNumHorasN.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumHorasN.Visible = False
        '
        'txtRetroN
        '
        Me.txtRetroN.AllowDrag = False
        Me.txtRetroN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroN.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroN.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroN.Location = New System.Drawing.Point(391, 84)
        Me.txtRetroN.Name = "txtRetroN"
        Me.txtRetroN.Size = New System.Drawing.Size(75, 20)
        Me.txtRetroN.TabIndex = 103
        Me.txtRetroN.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtH1LDR
        '
        Me.txtH1LDR.AllowDrag = False
        Me.txtH1LDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1LDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1LDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1LDR.Location = New System.Drawing.Point(73, 128)
        Me.txtH1LDR.MaxLength = 6
        Me.txtH1LDR.Name = "txtH1LDR"
        Me.txtH1LDR.Size = New System.Drawing.Size(76, 20)
        Me.txtH1LDR.TabIndex = 9
        Me.txtH1LDR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH1NLDR
        '
        Me.txtH1NLDR.AllowDrag = False
        Me.txtH1NLDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1NLDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1NLDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1NLDR.Location = New System.Drawing.Point(152, 128)
        Me.txtH1NLDR.MaxLength = 6
        Me.txtH1NLDR.Name = "txtH1NLDR"
        Me.txtH1NLDR.Size = New System.Drawing.Size(76, 20)
        Me.txtH1NLDR.TabIndex = 10
        Me.txtH1NLDR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2LDR
        '
        Me.txtH2LDR.AllowDrag = False
        Me.txtH2LDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2LDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2LDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2LDR.Location = New System.Drawing.Point(232, 128)
        Me.txtH2LDR.MaxLength = 6
        Me.txtH2LDR.Name = "txtH2LDR"
        Me.txtH2LDR.Size = New System.Drawing.Size(76, 20)
        Me.txtH2LDR.TabIndex = 11
        Me.txtH2LDR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2NLDR
        '
        Me.txtH2NLDR.AllowDrag = False
        Me.txtH2NLDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2NLDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2NLDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2NLDR.Location = New System.Drawing.Point(311, 128)
        Me.txtH2NLDR.MaxLength = 6
        Me.txtH2NLDR.Name = "txtH2NLDR"
        Me.txtH2NLDR.Size = New System.Drawing.Size(76, 20)
        Me.txtH2NLDR.TabIndex = 12
        Me.txtH2NLDR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHorasDR
        '
        Me.txtNumHorasDR.AllowDrag = False
        Me.txtNumHorasDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHorasDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHorasDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHorasDR.Location = New System.Drawing.Point(5, 128)
        Me.txtNumHorasDR.Name = "txtNumHorasDR"
        Me.txtNumHorasDR.ReadOnly = True
        Me.txtNumHorasDR.Size = New System.Drawing.Size(65, 20)
        Me.txtNumHorasDR.TabIndex = 104
        Me.txtNumHorasDR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumHorasDR.Visible = False
        '
        'txtRetroDR
        '
        Me.txtRetroDR.AllowDrag = False
        Me.txtRetroDR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroDR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroDR.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroDR.Location = New System.Drawing.Point(391, 128)
        Me.txtRetroDR.Name = "txtRetroDR"
        Me.txtRetroDR.Size = New System.Drawing.Size(75, 20)
        Me.txtRetroDR.TabIndex = 105
        Me.txtRetroDR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtH1LNR
        '
        Me.txtH1LNR.AllowDrag = False
        Me.txtH1LNR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1LNR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1LNR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1LNR.Location = New System.Drawing.Point(73, 152)
        Me.txtH1LNR.MaxLength = 6
        Me.txtH1LNR.Name = "txtH1LNR"
        Me.txtH1LNR.Size = New System.Drawing.Size(76, 20)
        Me.txtH1LNR.TabIndex = 13
        Me.txtH1LNR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH1NLNR
        '
        Me.txtH1NLNR.AllowDrag = False
        Me.txtH1NLNR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH1NLNR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH1NLNR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH1NLNR.Location = New System.Drawing.Point(152, 152)
        Me.txtH1NLNR.MaxLength = 6
        Me.txtH1NLNR.Name = "txtH1NLNR"
        Me.txtH1NLNR.Size = New System.Drawing.Size(76, 20)
        Me.txtH1NLNR.TabIndex = 14
        Me.txtH1NLNR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2LNR
        '
        Me.txtH2LNR.AllowDrag = False
        Me.txtH2LNR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2LNR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2LNR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2LNR.Location = New System.Drawing.Point(232, 152)
        Me.txtH2LNR.MaxLength = 6
        Me.txtH2LNR.Name = "txtH2LNR"
        Me.txtH2LNR.Size = New System.Drawing.Size(76, 20)
        Me.txtH2LNR.TabIndex = 15
        Me.txtH2LNR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtH2NLNR
        '
        Me.txtH2NLNR.AllowDrag = False
        Me.txtH2NLNR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtH2NLNR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtH2NLNR.ForeColor = System.Drawing.Color.DimGray
        Me.txtH2NLNR.Location = New System.Drawing.Point(311, 152)
        Me.txtH2NLNR.MaxLength = 6
        Me.txtH2NLNR.Name = "txtH2NLNR"
        Me.txtH2NLNR.Size = New System.Drawing.Size(76, 20)
        Me.txtH2NLNR.TabIndex = 16
        Me.txtH2NLNR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumHorasNR
        '
        Me.txtNumHorasNR.AllowDrag = False
        Me.txtNumHorasNR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumHorasNR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumHorasNR.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumHorasNR.Location = New System.Drawing.Point(5, 152)
        Me.txtNumHorasNR.Name = "txtNumHorasNR"
        Me.txtNumHorasNR.ReadOnly = True
        Me.txtNumHorasNR.Size = New System.Drawing.Size(65, 20)
        Me.txtNumHorasNR.TabIndex = 106
        Me.txtNumHorasNR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.txtNumHorasNR.Visible = False
        '
        'txtRetroNR
        '
        Me.txtRetroNR.AllowDrag = False
        Me.txtRetroNR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroNR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroNR.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroNR.Location = New System.Drawing.Point(391, 152)
        Me.txtRetroNR.Name = "txtRetroNR"
        Me.txtRetroNR.Size = New System.Drawing.Size(75, 20)
        Me.txtRetroNR.TabIndex = 107
        Me.txtRetroNR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotal
        '
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.txtTotal.Location = New System.Drawing.Point(391, 179)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(75, 20)
        Me.txtTotal.TabIndex = 108
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JDetalheHExtraRetro
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtRetroNR)
        Me.Controls.Add(Me.txtH2NLNR)
        Me.Controls.Add(Me.txtH2LNR)
        Me.Controls.Add(Me.txtH1NLNR)
        Me.Controls.Add(Me.txtH1LNR)
        Me.Controls.Add(Me.txtNumHorasNR)
        Me.Controls.Add(Me.lblRowNoturnasAA)
        Me.Controls.Add(Me.txtRetroDR)
        Me.Controls.Add(Me.txtH2NLDR)
        Me.Controls.Add(Me.txtH2LDR)
        Me.Controls.Add(Me.txtH1NLDR)
        Me.Controls.Add(Me.txtH1LDR)
        Me.Controls.Add(Me.txtNumHorasDR)
        Me.Controls.Add(Me.lblRowDiurnasAA)
        Me.Controls.Add(Me.lblTitAA)
        Me.Controls.Add(Me.txtRetroN)
        Me.Controls.Add(Me.txtH2NLN)
        Me.Controls.Add(Me.txtH2LN)
        Me.Controls.Add(Me.txtH1NLN)
        Me.Controls.Add(Me.txtH1LN)
        Me.Controls.Add(Me.txtNumHorasN)
        Me.Controls.Add(Me.lblRowNoturnas)
        Me.Controls.Add(Me.txtRetroD)
        Me.Controls.Add(Me.txtH2NLD)
        Me.Controls.Add(Me.txtH2LD)
        Me.Controls.Add(Me.txtH1NLD)
        Me.Controls.Add(Me.txtH1LD)
        Me.Controls.Add(Me.txtNumHorasD)
        Me.Controls.Add(Me.lblRowDiurnas)
        Me.Controls.Add(Me.lblTitCorrente)
        Me.Controls.Add(Me.lblTitHNLetivas2)
        Me.Controls.Add(Me.lblTitHLetivas2)
        Me.Controls.Add(Me.lblTitHNLetivas1)
        Me.Controls.Add(Me.lblTitHLetivas1)
        Me.Controls.Add(Me.lblTitRetroativo)
        Me.Controls.Add(Me.lblTit2Hora)
        Me.Controls.Add(Me.lblTit1Hora)
        Me.Controls.Add(Me.lblTitNumHoras)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(480, 245)
        Me.Text = "DETALHE RETROATIVO HORAS EXTRA"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtH1LD As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH1NLD As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2LD As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2NLD As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHorasD As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRetroD As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH1LN As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH1NLN As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2LN As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2NLN As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHorasN As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRetroN As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH1LDR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH1NLDR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2LDR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2NLDR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHorasDR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRetroDR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH1LNR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH1NLNR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2LNR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtH2NLNR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHorasNR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRetroNR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblTitNumHoras As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTit1Hora As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTit2Hora As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTitRetroativo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTitHLetivas1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTitHNLetivas1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTitHLetivas2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTitHNLetivas2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblRowDiurnas As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblRowNoturnas As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblRowDiurnasAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblRowNoturnasAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTitCorrente As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTitAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label

End Class
