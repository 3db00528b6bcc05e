<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSubsidioFamiliar_Abonos
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblReducaoCL As Gizmox.WebGUI.Forms.Label
        Dim lblAnoLectivo As Gizmox.WebGUI.Forms.Label
        Dim lblTermo As Gizmox.WebGUI.Forms.Label
        Dim lblHoras As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.lbl12M = New Gizmox.WebGUI.Forms.Label()
        Me.lbl36M = New Gizmox.WebGUI.Forms.Label()
        Me.lbl12M36M = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TxtFilhosMenores12 = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtFilhosMaiores12 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumFilhosDeficientes = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSubsidioGravidez = New Pessoal.TextBoxComVirgula()
        Me.txtSubsidioFilhosMenorOuIgual12Meses = New Pessoal.TextBoxComVirgula()
        Me.txtSubsidioFilhosMaiorOuIgual12Meses = New Pessoal.TextBoxComVirgula()
        Me.txtSubsidioFilhosDeficientes = New Pessoal.TextBoxComVirgula()
        Me.txtMontanteAdicional = New Pessoal.TextBoxComVirgula()
        Me.txtRetroactivosCorrenteAno = New Pessoal.TextBoxComVirgula()
        Me.txtRetroactivosAnosAnteriores = New Pessoal.TextBoxComVirgula()
        Me.txtRegimeMonoparental = New Pessoal.TextBoxComVirgula()
        Me.lblIdentificacaoEscalao = New Gizmox.WebGUI.Forms.Label()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtValorFilhos12_36 = New Pessoal.TextBoxComVirgula()
        Me.txtFilhos12_36 = New Gizmox.WebGUI.Forms.TextBox()
        lblReducaoCL = New Gizmox.WebGUI.Forms.Label()
        lblAnoLectivo = New Gizmox.WebGUI.Forms.Label()
        lblTermo = New Gizmox.WebGUI.Forms.Label()
        lblHoras = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel3.SuspendLayout
        Me.SuspendLayout
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(310, 279)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'lblReducaoCL
        '
        lblReducaoCL.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblReducaoCL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblReducaoCL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblReducaoCL.Location = New System.Drawing.Point(0, 184)
        lblReducaoCL.Name = "lblReducaoCL"
        lblReducaoCL.Size = New System.Drawing.Size(178, 23)
        lblReducaoCL.TabIndex = 0
        lblReducaoCL.Text = "Retroactivos Corrente Ano"
        lblReducaoCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnoLectivo
        '
        lblAnoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblAnoLectivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblAnoLectivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblAnoLectivo.Location = New System.Drawing.Point(0, 2)
        lblAnoLectivo.Name = "lblAnoLectivo"
        lblAnoLectivo.Size = New System.Drawing.Size(178, 23)
        lblAnoLectivo.TabIndex = 0
        lblAnoLectivo.Text = "Gravidez"
        lblAnoLectivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTermo
        '
        lblTermo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblTermo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblTermo.Location = New System.Drawing.Point(0, 104)
        lblTermo.Name = "lblTermo"
        lblTermo.Size = New System.Drawing.Size(181, 23)
        lblTermo.TabIndex = 0
        lblTermo.Text = "N.º Filhos Deficientes"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHoras
        '
        lblHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblHoras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        lblHoras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        lblHoras.Location = New System.Drawing.Point(0, 155)
        lblHoras.Name = "lblHoras"
        lblHoras.Size = New System.Drawing.Size(178, 23)
        lblHoras.TabIndex = 0
        lblHoras.Text = "Montante Adicional"
        lblHoras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Label1.Location = New System.Drawing.Point(0, 209)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(178, 23)
        Label1.TabIndex = 0
        Label1.Text = "Retroactivos Anos Anteriores"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl12M
        '
        Me.lbl12M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl12M.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl12M.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lbl12M.Location = New System.Drawing.Point(0, 28)
        Me.lbl12M.Name = "lbl12M"
        Me.lbl12M.Size = New System.Drawing.Size(181, 23)
        Me.lbl12M.TabIndex = 0
        Me.lbl12M.Text = "N.º Filhos <= 12 meses"
        Me.lbl12M.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl36M
        '
        Me.lbl36M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl36M.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl36M.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lbl36M.Location = New System.Drawing.Point(-3, 78)
        Me.lbl36M.Name = "lbl36M"
        Me.lbl36M.Size = New System.Drawing.Size(184, 23)
        Me.lbl36M.TabIndex = 0
        Me.lbl36M.Text = "N.º Filhos > 36 meses"
        Me.lbl36M.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl12M36M
        '
        Me.lbl12M36M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbl12M36M.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl12M36M.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.lbl12M36M.Location = New System.Drawing.Point(-3, 52)
        Me.lbl12M36M.Name = "lbl12M36M"
        Me.lbl12M36M.Size = New System.Drawing.Size(184, 23)
        Me.lbl12M36M.TabIndex = 0
        Me.lbl12M36M.Text = "N.º Filhos > 12 e <= 36 meses"
        Me.lbl12M36M.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(181,Byte),Integer))
        Me.Label3.Location = New System.Drawing.Point(0, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Regime Monoparental"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'TxtFilhosMenores12
        '
        Me.TxtFilhosMenores12.AllowDrag = false
        Me.TxtFilhosMenores12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtFilhosMenores12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtFilhosMenores12.ForeColor = System.Drawing.Color.DimGray
        Me.TxtFilhosMenores12.Location = New System.Drawing.Point(193, 30)
        Me.TxtFilhosMenores12.MaxLength = 2
        Me.TxtFilhosMenores12.Name = "TxtFilhosMenores12"
        Me.TxtFilhosMenores12.ReadOnly = true
        Me.TxtFilhosMenores12.Size = New System.Drawing.Size(29, 20)
        Me.TxtFilhosMenores12.TabIndex = 0
        Me.TxtFilhosMenores12.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtFilhosMaiores12
        '
        Me.TxtFilhosMaiores12.AllowDrag = false
        Me.TxtFilhosMaiores12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtFilhosMaiores12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtFilhosMaiores12.ForeColor = System.Drawing.Color.DimGray
        Me.TxtFilhosMaiores12.Location = New System.Drawing.Point(193, 80)
        Me.TxtFilhosMaiores12.MaxLength = 2
        Me.TxtFilhosMaiores12.Name = "TxtFilhosMaiores12"
        Me.TxtFilhosMaiores12.ReadOnly = true
        Me.TxtFilhosMaiores12.Size = New System.Drawing.Size(29, 20)
        Me.TxtFilhosMaiores12.TabIndex = 0
        Me.TxtFilhosMaiores12.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumFilhosDeficientes
        '
        Me.txtNumFilhosDeficientes.AllowDrag = false
        Me.txtNumFilhosDeficientes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumFilhosDeficientes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumFilhosDeficientes.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumFilhosDeficientes.Location = New System.Drawing.Point(193, 106)
        Me.txtNumFilhosDeficientes.MaxLength = 2
        Me.txtNumFilhosDeficientes.Name = "txtNumFilhosDeficientes"
        Me.txtNumFilhosDeficientes.ReadOnly = true
        Me.txtNumFilhosDeficientes.Size = New System.Drawing.Size(29, 20)
        Me.txtNumFilhosDeficientes.TabIndex = 0
        Me.txtNumFilhosDeficientes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtSubsidioGravidez
        '
        Me.txtSubsidioGravidez.AllowDrag = false
        Me.txtSubsidioGravidez.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubsidioGravidez.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubsidioGravidez.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubsidioGravidez.Location = New System.Drawing.Point(233, 5)
        Me.txtSubsidioGravidez.MaxLength = 8
        Me.txtSubsidioGravidez.Name = "txtSubsidioGravidez"
        Me.txtSubsidioGravidez.Size = New System.Drawing.Size(84, 20)
        Me.txtSubsidioGravidez.TabIndex = 0
        Me.txtSubsidioGravidez.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubsidioFilhosMenorOuIgual12Meses
        '
        Me.txtSubsidioFilhosMenorOuIgual12Meses.AllowDrag = false
        Me.txtSubsidioFilhosMenorOuIgual12Meses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubsidioFilhosMenorOuIgual12Meses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubsidioFilhosMenorOuIgual12Meses.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubsidioFilhosMenorOuIgual12Meses.Location = New System.Drawing.Point(233, 30)
        Me.txtSubsidioFilhosMenorOuIgual12Meses.MaxLength = 8
        Me.txtSubsidioFilhosMenorOuIgual12Meses.Name = "txtSubsidioFilhosMenorOuIgual12Meses"
        Me.txtSubsidioFilhosMenorOuIgual12Meses.Size = New System.Drawing.Size(84, 20)
        Me.txtSubsidioFilhosMenorOuIgual12Meses.TabIndex = 0
        Me.txtSubsidioFilhosMenorOuIgual12Meses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubsidioFilhosMaiorOuIgual12Meses
        '
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.AllowDrag = false
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.Location = New System.Drawing.Point(233, 80)
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.MaxLength = 8
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.Name = "txtSubsidioFilhosMaiorOuIgual12Meses"
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.Size = New System.Drawing.Size(84, 20)
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.TabIndex = 0
        Me.txtSubsidioFilhosMaiorOuIgual12Meses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtSubsidioFilhosDeficientes
        '
        Me.txtSubsidioFilhosDeficientes.AllowDrag = false
        Me.txtSubsidioFilhosDeficientes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSubsidioFilhosDeficientes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSubsidioFilhosDeficientes.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubsidioFilhosDeficientes.Location = New System.Drawing.Point(233, 106)
        Me.txtSubsidioFilhosDeficientes.MaxLength = 8
        Me.txtSubsidioFilhosDeficientes.Name = "txtSubsidioFilhosDeficientes"
        Me.txtSubsidioFilhosDeficientes.Size = New System.Drawing.Size(84, 20)
        Me.txtSubsidioFilhosDeficientes.TabIndex = 0
        Me.txtSubsidioFilhosDeficientes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtMontanteAdicional
        '
        Me.txtMontanteAdicional.AllowDrag = false
        Me.txtMontanteAdicional.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMontanteAdicional.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMontanteAdicional.ForeColor = System.Drawing.Color.DimGray
        Me.txtMontanteAdicional.Location = New System.Drawing.Point(233, 159)
        Me.txtMontanteAdicional.MaxLength = 8
        Me.txtMontanteAdicional.Name = "txtMontanteAdicional"
        Me.txtMontanteAdicional.Size = New System.Drawing.Size(84, 20)
        Me.txtMontanteAdicional.TabIndex = 0
        Me.txtMontanteAdicional.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRetroactivosCorrenteAno
        '
        Me.txtRetroactivosCorrenteAno.AllowDrag = false
        Me.txtRetroactivosCorrenteAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivosCorrenteAno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivosCorrenteAno.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivosCorrenteAno.Location = New System.Drawing.Point(233, 185)
        Me.txtRetroactivosCorrenteAno.MaxLength = 8
        Me.txtRetroactivosCorrenteAno.Name = "txtRetroactivosCorrenteAno"
        Me.txtRetroactivosCorrenteAno.Size = New System.Drawing.Size(84, 20)
        Me.txtRetroactivosCorrenteAno.TabIndex = 0
        Me.txtRetroactivosCorrenteAno.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRetroactivosAnosAnteriores
        '
        Me.txtRetroactivosAnosAnteriores.AllowDrag = false
        Me.txtRetroactivosAnosAnteriores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRetroactivosAnosAnteriores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRetroactivosAnosAnteriores.ForeColor = System.Drawing.Color.DimGray
        Me.txtRetroactivosAnosAnteriores.Location = New System.Drawing.Point(233, 211)
        Me.txtRetroactivosAnosAnteriores.MaxLength = 8
        Me.txtRetroactivosAnosAnteriores.Name = "txtRetroactivosAnosAnteriores"
        Me.txtRetroactivosAnosAnteriores.Size = New System.Drawing.Size(84, 20)
        Me.txtRetroactivosAnosAnteriores.TabIndex = 0
        Me.txtRetroactivosAnosAnteriores.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtRegimeMonoparental
        '
        Me.txtRegimeMonoparental.AllowDrag = false
        Me.txtRegimeMonoparental.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRegimeMonoparental.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRegimeMonoparental.ForeColor = System.Drawing.Color.DimGray
        Me.txtRegimeMonoparental.Location = New System.Drawing.Point(233, 133)
        Me.txtRegimeMonoparental.MaxLength = 8
        Me.txtRegimeMonoparental.Name = "txtRegimeMonoparental"
        Me.txtRegimeMonoparental.Size = New System.Drawing.Size(84, 20)
        Me.txtRegimeMonoparental.TabIndex = 0
        Me.txtRegimeMonoparental.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblIdentificacaoEscalao
        '
        Me.lblIdentificacaoEscalao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblIdentificacaoEscalao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblIdentificacaoEscalao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120,Byte),Integer), CType(CType(173,Byte),Integer), CType(CType(95,Byte),Integer))
        Me.lblIdentificacaoEscalao.Location = New System.Drawing.Point(0, 5)
        Me.lblIdentificacaoEscalao.Name = "lblIdentificacaoEscalao"
        Me.lblIdentificacaoEscalao.Size = New System.Drawing.Size(338, 23)
        Me.lblIdentificacaoEscalao.TabIndex = 0
        Me.lblIdentificacaoEscalao.Text = "Escalão XX"
        Me.lblIdentificacaoEscalao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl12M36M)
        Me.Panel3.Controls.Add(Me.txtValorFilhos12_36)
        Me.Panel3.Controls.Add(Me.txtFilhos12_36)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.txtRetroactivosAnosAnteriores)
        Me.Panel3.Controls.Add(Label1)
        Me.Panel3.Controls.Add(lblAnoLectivo)
        Me.Panel3.Controls.Add(Me.txtRetroactivosCorrenteAno)
        Me.Panel3.Controls.Add(Me.txtMontanteAdicional)
        Me.Panel3.Controls.Add(Me.txtNumFilhosDeficientes)
        Me.Panel3.Controls.Add(Me.TxtFilhosMaiores12)
        Me.Panel3.Controls.Add(Me.txtSubsidioFilhosDeficientes)
        Me.Panel3.Controls.Add(Me.txtRegimeMonoparental)
        Me.Panel3.Controls.Add(Me.TxtFilhosMenores12)
        Me.Panel3.Controls.Add(lblReducaoCL)
        Me.Panel3.Controls.Add(Me.txtSubsidioFilhosMaiorOuIgual12Meses)
        Me.Panel3.Controls.Add(Me.txtSubsidioFilhosMenorOuIgual12Meses)
        Me.Panel3.Controls.Add(Me.lbl12M)
        Me.Panel3.Controls.Add(lblHoras)
        Me.Panel3.Controls.Add(Me.txtSubsidioGravidez)
        Me.Panel3.Controls.Add(Me.lbl36M)
        Me.Panel3.Controls.Add(lblTermo)
        Me.Panel3.Location = New System.Drawing.Point(8, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(325, 247)
        Me.Panel3.TabIndex = 3
        '
        'txtValorFilhos12_36
        '
        Me.txtValorFilhos12_36.AllowDrag = false
        Me.txtValorFilhos12_36.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorFilhos12_36.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFilhos12_36.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFilhos12_36.Location = New System.Drawing.Point(233, 54)
        Me.txtValorFilhos12_36.MaxLength = 8
        Me.txtValorFilhos12_36.Name = "txtValorFilhos12_36"
        Me.txtValorFilhos12_36.Size = New System.Drawing.Size(84, 20)
        Me.txtValorFilhos12_36.TabIndex = 0
        Me.txtValorFilhos12_36.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtFilhos12_36
        '
        Me.txtFilhos12_36.AllowDrag = false
        Me.txtFilhos12_36.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFilhos12_36.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFilhos12_36.ForeColor = System.Drawing.Color.DimGray
        Me.txtFilhos12_36.Location = New System.Drawing.Point(193, 54)
        Me.txtFilhos12_36.MaxLength = 2
        Me.txtFilhos12_36.Name = "txtFilhos12_36"
        Me.txtFilhos12_36.ReadOnly = true
        Me.txtFilhos12_36.Size = New System.Drawing.Size(29, 20)
        Me.txtFilhos12_36.TabIndex = 0
        Me.txtFilhos12_36.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JSubsidioFamiliar_Abonos
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(246,Byte),Integer), CType(CType(221,Byte),Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(4,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblIdentificacaoEscalao)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Size = New System.Drawing.Size(347, 314)
        Me.Text = "SUBSÍDIO FAMILIAR"
        Me.Panel3.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TxtFilhosMaiores12 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TxtFilhosMenores12 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumFilhosDeficientes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSubsidioFilhosMenorOuIgual12Meses As Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubsidioFilhosMaiorOuIgual12Meses As Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubsidioFilhosDeficientes As Pessoal.TextBoxComVirgula
    Friend WithEvents txtMontanteAdicional As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRetroactivosCorrenteAno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtRetroactivosAnosAnteriores As Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubsidioGravidez As Pessoal.TextBoxComVirgula
    Friend WithEvents lblIdentificacaoEscalao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtRegimeMonoparental As Pessoal.TextBoxComVirgula
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtValorFilhos12_36 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtFilhos12_36 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbl12M As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbl36M As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbl12M36M As Gizmox.WebGUI.Forms.Label
End Class
