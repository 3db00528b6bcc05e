<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuHorasReact
    Inherits InovarMais.Core.Web.UserControlBase
    
    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridDefaultPanel1 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridDefaultPanel1_Panel3 As Gizmox.WebGUI.Forms.Panel
        Dim DataGridDefaultPanel1_Masked1_Label13 As Gizmox.WebGUI.Forms.Label
        Dim DataGridCellStyleAlternatingRows As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridColumnStylePessoal_dgtProcesso_HeaderStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStyleRows As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtProcesso_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtDocente_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtNome_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtHorasReact_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtSetembro_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtOutubro_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtNovembro_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtDezembro_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtJaneiro_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtFevereiro_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtMarco_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtAbril_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtMaio_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtJunho_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtJulho_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtAgosto_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridCellStylePessoal_dgtTotal_DefaultStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridDefaultPanel1_Masked2_Panel3 As Gizmox.WebGUI.Forms.Panel
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button
        Me.btExportar = New Gizmox.WebGUI.Forms.Button
        Me.lbLog = New Gizmox.WebGUI.Forms.Label
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.txtTotalTotal = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalHorasRect = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalSet = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalAgo = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalOut = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalJul = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalNov = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalJun = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalDez = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalMai = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalJan = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalAbr = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalFev = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalMar = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtHorasReact = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtSetembro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtOutubro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNovembro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDezembro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtJaneiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtFevereiro = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtMarco = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAbril = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtMaio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtJunho = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtJulho = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAgosto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        DataGridDefaultPanel1 = New Gizmox.WebGUI.Forms.Panel
        DataGridDefaultPanel1_Panel3 = New Gizmox.WebGUI.Forms.Panel
        DataGridDefaultPanel1_Masked1_Label13 = New Gizmox.WebGUI.Forms.Label
        DataGridDefaultPanel1_Masked2_Panel3 = New Gizmox.WebGUI.Forms.Panel
        DataGridDefaultPanel1.SuspendLayout()
        DataGridDefaultPanel1_Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridDefaultPanel1
        '
        DataGridDefaultPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        DataGridDefaultPanel1.Controls.Add(Me.btnGravar)
        DataGridDefaultPanel1.Controls.Add(Me.btExportar)
        DataGridDefaultPanel1.Controls.Add(Me.lbLog)
        DataGridDefaultPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        DataGridDefaultPanel1.Location = New System.Drawing.Point(0, 0)
        DataGridDefaultPanel1.Name = "Panel2"
        DataGridDefaultPanel1.Size = New System.Drawing.Size(973, 34)
        DataGridDefaultPanel1.TabIndex = 0
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(5, 5)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'btExportar
        '
        Me.btExportar.BackColor = System.Drawing.Color.White
        Me.btExportar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExportar.Location = New System.Drawing.Point(30, 5)
        Me.btExportar.Name = "btExportar"
        Me.btExportar.Size = New System.Drawing.Size(23, 25)
        Me.btExportar.TabIndex = 1
        Me.btExportar.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExportar, "Gerar Ficheiro")
        Me.btExportar.Visible = False
        '
        'lbLog
        '
        Me.lbLog.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lbLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbLog.Location = New System.Drawing.Point(66, 2)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(912, 32)
        Me.lbLog.TabIndex = 0
        Me.lbLog.Text = "()"
        Me.lbLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridDefaultPanel1_Panel3
        '
        DataGridDefaultPanel1_Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        DataGridDefaultPanel1_Panel3.Controls.Add(Me.Panel1)
        DataGridDefaultPanel1_Panel3.Controls.Add(Me.DGPessoal)
        DataGridDefaultPanel1_Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        DataGridDefaultPanel1_Panel3.Location = New System.Drawing.Point(0, 34)
        DataGridDefaultPanel1_Panel3.Name = "Panel5"
        DataGridDefaultPanel1_Panel3.Size = New System.Drawing.Size(973, 356)
        DataGridDefaultPanel1_Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtTotalTotal)
        Me.Panel1.Controls.Add(Me.txtTotalHorasRect)
        Me.Panel1.Controls.Add(Me.txtTotalSet)
        Me.Panel1.Controls.Add(DataGridDefaultPanel1_Masked1_Label13)
        Me.Panel1.Controls.Add(Me.txtTotalAgo)
        Me.Panel1.Controls.Add(Me.txtTotalOut)
        Me.Panel1.Controls.Add(Me.txtTotalJul)
        Me.Panel1.Controls.Add(Me.txtTotalNov)
        Me.Panel1.Controls.Add(Me.txtTotalJun)
        Me.Panel1.Controls.Add(Me.txtTotalDez)
        Me.Panel1.Controls.Add(Me.txtTotalMai)
        Me.Panel1.Controls.Add(Me.txtTotalJan)
        Me.Panel1.Controls.Add(Me.txtTotalAbr)
        Me.Panel1.Controls.Add(Me.txtTotalFev)
        Me.Panel1.Controls.Add(Me.txtTotalMar)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 331)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(968, 25)
        Me.Panel1.TabIndex = 2
        '
        'txtTotalTotal
        '
        Me.txtTotalTotal.AllowDrag = False
        Me.txtTotalTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalTotal.CustomStyle = "Masked"
        Me.txtTotalTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalTotal.Location = New System.Drawing.Point(906, 3)
        Me.txtTotalTotal.Name = "txtTotalTotal"
        Me.txtTotalTotal.ReadOnly = True
        Me.txtTotalTotal.Size = New System.Drawing.Size(50, 20)
        Me.txtTotalTotal.TabIndex = 1
        Me.txtTotalTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalHorasRect
        '
        Me.txtTotalHorasRect.AllowDrag = False
        Me.txtTotalHorasRect.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalHorasRect.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalHorasRect.CustomStyle = "Masked"
        Me.txtTotalHorasRect.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalHorasRect.Location = New System.Drawing.Point(294, 3)
        Me.txtTotalHorasRect.Name = "txtTotalHorasRect"
        Me.txtTotalHorasRect.ReadOnly = True
        Me.txtTotalHorasRect.Size = New System.Drawing.Size(85, 20)
        Me.txtTotalHorasRect.TabIndex = 1
        Me.txtTotalHorasRect.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalSet
        '
        Me.txtTotalSet.AllowDrag = False
        Me.txtTotalSet.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalSet.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSet.CustomStyle = "Masked"
        Me.txtTotalSet.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalSet.Location = New System.Drawing.Point(378, 3)
        Me.txtTotalSet.Name = "txtTotalSet"
        Me.txtTotalSet.ReadOnly = True
        Me.txtTotalSet.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalSet.TabIndex = 1
        Me.txtTotalSet.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'DataGridDefaultPanel1_Masked1_Label13
        '
        DataGridDefaultPanel1_Masked1_Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridDefaultPanel1_Masked1_Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridDefaultPanel1_Masked1_Label13.Location = New System.Drawing.Point(205, 2)
        DataGridDefaultPanel1_Masked1_Label13.Name = "Label13"
        DataGridDefaultPanel1_Masked1_Label13.Size = New System.Drawing.Size(71, 21)
        DataGridDefaultPanel1_Masked1_Label13.TabIndex = 0
        DataGridDefaultPanel1_Masked1_Label13.Text = "TOTAL"
        DataGridDefaultPanel1_Masked1_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalAgo
        '
        Me.txtTotalAgo.AllowDrag = False
        Me.txtTotalAgo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalAgo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAgo.CustomStyle = "Masked"
        Me.txtTotalAgo.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAgo.Location = New System.Drawing.Point(862, 3)
        Me.txtTotalAgo.Name = "txtTotalAgo"
        Me.txtTotalAgo.ReadOnly = True
        Me.txtTotalAgo.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalAgo.TabIndex = 1
        Me.txtTotalAgo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalOut
        '
        Me.txtTotalOut.AllowDrag = False
        Me.txtTotalOut.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalOut.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalOut.CustomStyle = "Masked"
        Me.txtTotalOut.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalOut.Location = New System.Drawing.Point(422, 3)
        Me.txtTotalOut.Name = "txtTotalOut"
        Me.txtTotalOut.ReadOnly = True
        Me.txtTotalOut.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalOut.TabIndex = 1
        Me.txtTotalOut.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalJul
        '
        Me.txtTotalJul.AllowDrag = False
        Me.txtTotalJul.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalJul.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalJul.CustomStyle = "Masked"
        Me.txtTotalJul.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalJul.Location = New System.Drawing.Point(818, 3)
        Me.txtTotalJul.Name = "txtTotalJul"
        Me.txtTotalJul.ReadOnly = True
        Me.txtTotalJul.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalJul.TabIndex = 1
        Me.txtTotalJul.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalNov
        '
        Me.txtTotalNov.AllowDrag = False
        Me.txtTotalNov.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalNov.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalNov.CustomStyle = "Masked"
        Me.txtTotalNov.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalNov.Location = New System.Drawing.Point(466, 3)
        Me.txtTotalNov.Name = "txtTotalNov"
        Me.txtTotalNov.ReadOnly = True
        Me.txtTotalNov.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalNov.TabIndex = 1
        Me.txtTotalNov.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalJun
        '
        Me.txtTotalJun.AllowDrag = False
        Me.txtTotalJun.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalJun.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalJun.CustomStyle = "Masked"
        Me.txtTotalJun.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalJun.Location = New System.Drawing.Point(774, 3)
        Me.txtTotalJun.Name = "txtTotalJun"
        Me.txtTotalJun.ReadOnly = True
        Me.txtTotalJun.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalJun.TabIndex = 1
        Me.txtTotalJun.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalDez
        '
        Me.txtTotalDez.AllowDrag = False
        Me.txtTotalDez.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalDez.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDez.CustomStyle = "Masked"
        Me.txtTotalDez.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalDez.Location = New System.Drawing.Point(510, 3)
        Me.txtTotalDez.Name = "txtTotalDez"
        Me.txtTotalDez.ReadOnly = True
        Me.txtTotalDez.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalDez.TabIndex = 1
        Me.txtTotalDez.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalMai
        '
        Me.txtTotalMai.AllowDrag = False
        Me.txtTotalMai.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalMai.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalMai.CustomStyle = "Masked"
        Me.txtTotalMai.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalMai.Location = New System.Drawing.Point(730, 3)
        Me.txtTotalMai.Name = "txtTotalMai"
        Me.txtTotalMai.ReadOnly = True
        Me.txtTotalMai.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalMai.TabIndex = 1
        Me.txtTotalMai.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalJan
        '
        Me.txtTotalJan.AllowDrag = False
        Me.txtTotalJan.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalJan.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalJan.CustomStyle = "Masked"
        Me.txtTotalJan.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalJan.Location = New System.Drawing.Point(554, 3)
        Me.txtTotalJan.Name = "txtTotalJan"
        Me.txtTotalJan.ReadOnly = True
        Me.txtTotalJan.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalJan.TabIndex = 1
        Me.txtTotalJan.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalAbr
        '
        Me.txtTotalAbr.AllowDrag = False
        Me.txtTotalAbr.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalAbr.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalAbr.CustomStyle = "Masked"
        Me.txtTotalAbr.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalAbr.Location = New System.Drawing.Point(686, 3)
        Me.txtTotalAbr.Name = "txtTotalAbr"
        Me.txtTotalAbr.ReadOnly = True
        Me.txtTotalAbr.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalAbr.TabIndex = 1
        Me.txtTotalAbr.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalFev
        '
        Me.txtTotalFev.AllowDrag = False
        Me.txtTotalFev.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalFev.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFev.CustomStyle = "Masked"
        Me.txtTotalFev.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalFev.Location = New System.Drawing.Point(598, 3)
        Me.txtTotalFev.Name = "txtTotalFev"
        Me.txtTotalFev.ReadOnly = True
        Me.txtTotalFev.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalFev.TabIndex = 1
        Me.txtTotalFev.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalMar
        '
        Me.txtTotalMar.AllowDrag = False
        Me.txtTotalMar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalMar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalMar.CustomStyle = "Masked"
        Me.txtTotalMar.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalMar.Location = New System.Drawing.Point(642, 3)
        Me.txtTotalMar.Name = "txtTotalMar"
        Me.txtTotalMar.ReadOnly = True
        Me.txtTotalMar.Size = New System.Drawing.Size(45, 20)
        Me.txtTotalMar.TabIndex = 1
        Me.txtTotalMar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridCellStyleAlternatingRows.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridCellStyleAlternatingRows.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridCellStyleAlternatingRows
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.BackColor = System.Drawing.SystemColors.Control
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridColumnStylePessoal_dgtProcesso_HeaderStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridColumnStylePessoal_dgtProcesso_HeaderStyle
        Me.DGPessoal.ColumnHeadersHeight = 26
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtDocente, Me.dgtNome, Me.dgtHorasReact, Me.dgtSetembro, Me.dgtOutubro, Me.dgtNovembro, Me.dgtDezembro, Me.dgtJaneiro, Me.dgtFevereiro, Me.dgtMarco, Me.dgtAbril, Me.dgtMaio, Me.dgtJunho, Me.dgtJulho, Me.dgtAgosto, Me.dgtTotal})
        Me.DGPessoal.Location = New System.Drawing.Point(0, 1)
        Me.DGPessoal.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridCellStyleRows.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridCellStyleRows.ForeColor = System.Drawing.Color.DimGray
        DataGridCellStyleRows.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridCellStyleRows.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridCellStyleRows.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridCellStyleRows
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.Size = New System.Drawing.Size(973, 329)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtProcesso_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtProcesso_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridCellStylePessoal_dgtProcesso_DefaultStyle
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.Frozen = True
        Me.dgtProcesso.HeaderText = "Proc."
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Width = 50
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtDocente_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtDocente_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocente.DefaultCellStyle = DataGridCellStylePessoal_dgtDocente_DefaultStyle
        Me.dgtDocente.Frozen = True
        Me.dgtDocente.HeaderText = "Doc."
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.ToolTipText = "Docente"
        Me.dgtDocente.Width = 33
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtNome_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridCellStylePessoal_dgtNome_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridCellStylePessoal_dgtNome_DefaultStyle.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtNome.DefaultCellStyle = DataGridCellStylePessoal_dgtNome_DefaultStyle
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.Frozen = True
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 200
        '
        'dgtHorasReact
        '
        Me.dgtHorasReact.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtHorasReact_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtHorasReact_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasReact.DefaultCellStyle = DataGridCellStylePessoal_dgtHorasReact_DefaultStyle
        Me.dgtHorasReact.HeaderText = "Horas React"
        Me.dgtHorasReact.Name = "dgtHorasReact"
        Me.dgtHorasReact.Width = 85
        '
        'dgtSetembro
        '
        Me.dgtSetembro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtSetembro_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtSetembro_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSetembro.DefaultCellStyle = DataGridCellStylePessoal_dgtSetembro_DefaultStyle
        Me.dgtSetembro.HeaderText = "Set."
        Me.dgtSetembro.Name = "dgtSetembro"
        Me.dgtSetembro.Width = 45
        '
        'dgtOutubro
        '
        Me.dgtOutubro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtOutubro_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtOutubro_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtOutubro.DefaultCellStyle = DataGridCellStylePessoal_dgtOutubro_DefaultStyle
        Me.dgtOutubro.HeaderText = "Out."
        Me.dgtOutubro.Name = "dgtOutubro"
        Me.dgtOutubro.Width = 45
        '
        'dgtNovembro
        '
        Me.dgtNovembro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtNovembro_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtNovembro_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNovembro.DefaultCellStyle = DataGridCellStylePessoal_dgtNovembro_DefaultStyle
        Me.dgtNovembro.HeaderText = "Nov."
        Me.dgtNovembro.Name = "dgtNovembro"
        Me.dgtNovembro.Width = 45
        '
        'dgtDezembro
        '
        Me.dgtDezembro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtDezembro_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtDezembro_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDezembro.DefaultCellStyle = DataGridCellStylePessoal_dgtDezembro_DefaultStyle
        Me.dgtDezembro.HeaderText = "Dez."
        Me.dgtDezembro.Name = "dgtDezembro"
        Me.dgtDezembro.Width = 45
        '
        'dgtJaneiro
        '
        Me.dgtJaneiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtJaneiro_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtJaneiro_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtJaneiro.DefaultCellStyle = DataGridCellStylePessoal_dgtJaneiro_DefaultStyle
        Me.dgtJaneiro.HeaderText = "Jan."
        Me.dgtJaneiro.Name = "dgtJaneiro"
        Me.dgtJaneiro.Width = 45
        '
        'dgtFevereiro
        '
        Me.dgtFevereiro.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtFevereiro_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtFevereiro_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFevereiro.DefaultCellStyle = DataGridCellStylePessoal_dgtFevereiro_DefaultStyle
        Me.dgtFevereiro.HeaderText = "Fev."
        Me.dgtFevereiro.Name = "dgtFevereiro"
        Me.dgtFevereiro.Width = 45
        '
        'dgtMarco
        '
        Me.dgtMarco.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtMarco_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtMarco_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMarco.DefaultCellStyle = DataGridCellStylePessoal_dgtMarco_DefaultStyle
        Me.dgtMarco.HeaderText = "Mar."
        Me.dgtMarco.Name = "dgtMarco"
        Me.dgtMarco.Width = 45
        '
        'dgtAbril
        '
        Me.dgtAbril.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtAbril_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtAbril_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAbril.DefaultCellStyle = DataGridCellStylePessoal_dgtAbril_DefaultStyle
        Me.dgtAbril.HeaderText = "Abr."
        Me.dgtAbril.Name = "dgtAbril"
        Me.dgtAbril.Width = 45
        '
        'dgtMaio
        '
        Me.dgtMaio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtMaio_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtMaio_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMaio.DefaultCellStyle = DataGridCellStylePessoal_dgtMaio_DefaultStyle
        Me.dgtMaio.HeaderText = "Mai."
        Me.dgtMaio.Name = "dgtMaio"
        Me.dgtMaio.Width = 45
        '
        'dgtJunho
        '
        Me.dgtJunho.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtJunho_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtJunho_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtJunho.DefaultCellStyle = DataGridCellStylePessoal_dgtJunho_DefaultStyle
        Me.dgtJunho.HeaderText = "Jun."
        Me.dgtJunho.Name = "dgtJunho"
        Me.dgtJunho.Width = 45
        '
        'dgtJulho
        '
        Me.dgtJulho.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtJulho_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtJulho_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtJulho.DefaultCellStyle = DataGridCellStylePessoal_dgtJulho_DefaultStyle
        Me.dgtJulho.HeaderText = "Jul."
        Me.dgtJulho.Name = "dgtJulho"
        Me.dgtJulho.Width = 45
        '
        'dgtAgosto
        '
        Me.dgtAgosto.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtAgosto_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtAgosto_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAgosto.DefaultCellStyle = DataGridCellStylePessoal_dgtAgosto_DefaultStyle
        Me.dgtAgosto.HeaderText = "Ago."
        Me.dgtAgosto.Name = "dgtAgosto"
        Me.dgtAgosto.Width = 45
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridCellStylePessoal_dgtTotal_DefaultStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridCellStylePessoal_dgtTotal_DefaultStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotal.DefaultCellStyle = DataGridCellStylePessoal_dgtTotal_DefaultStyle
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Width = 50
        '
        'DataGridDefaultPanel1_Masked2_Panel3
        '
        DataGridDefaultPanel1_Masked2_Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        DataGridDefaultPanel1_Masked2_Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        DataGridDefaultPanel1_Masked2_Panel3.Location = New System.Drawing.Point(690, 38)
        DataGridDefaultPanel1_Masked2_Panel3.Name = "Panel3"
        DataGridDefaultPanel1_Masked2_Panel3.Size = New System.Drawing.Size(294, 193)
        DataGridDefaultPanel1_Masked2_Panel3.TabIndex = 0
        '
        'MenuHorasReact
        '
        Me.Controls.Add(DataGridDefaultPanel1_Panel3)
        Me.Controls.Add(DataGridDefaultPanel1)
        Me.Size = New System.Drawing.Size(973, 390)
        DataGridDefaultPanel1.ResumeLayout(False)
        DataGridDefaultPanel1_Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btExportar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtHorasReact As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSetembro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNovembro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDezembro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtJaneiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFevereiro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMarco As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAbril As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMaio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtJunho As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtJulho As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAgosto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtOutubro As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtTotalTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalAgo As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalJul As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalJun As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalMai As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalAbr As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalMar As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalFev As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalJan As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDez As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalNov As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalOut As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalSet As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalHorasRect As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
End Class
