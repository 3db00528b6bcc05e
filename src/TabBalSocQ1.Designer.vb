<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabBalSocQ1
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox UserControl Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The Gizmox UserControl Designer may require the following procedure
    'It can be modified using the Gizmox UserControl Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.txtNomeacaoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtNomeacaoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTermoIncertoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTermoCertoF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTermoIncertoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTermoCertoM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtCitF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtCitM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCargo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeacaoM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeacaoF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCitM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCitF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTermoCertoM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTermoCertoF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTermoIncertoM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTermoIncertoF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Controls.Add(Me.btExcel)
        Panel1.Controls.Add(Me.txtNomeacaoM)
        Panel1.Controls.Add(Me.txtNomeacaoF)
        Panel1.Controls.Add(Me.txtTotal)
        Panel1.Controls.Add(Me.txtTotalF)
        Panel1.Controls.Add(Me.txtTotalM)
        Panel1.Controls.Add(Me.txtTermoIncertoF)
        Panel1.Controls.Add(Me.txtTermoCertoF)
        Panel1.Controls.Add(Me.txtTermoIncertoM)
        Panel1.Controls.Add(Me.txtTermoCertoM)
        Panel1.Controls.Add(Me.txtCitF)
        Panel1.Controls.Add(Me.txtCitM)
        Panel1.Controls.Add(Label7)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel1.Location = New System.Drawing.Point(0, 270)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(946, 24)
        Panel1.TabIndex = 0
        '
        'txtNomeacaoM
        '
        Me.txtNomeacaoM.AllowDrag = False
        Me.txtNomeacaoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNomeacaoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeacaoM.CustomStyle = "Masked"
        Me.txtNomeacaoM.Enabled = False
        Me.txtNomeacaoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeacaoM.Location = New System.Drawing.Point(386, 3)
        Me.txtNomeacaoM.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtNomeacaoM.Name = "txtNomeacaoM"
        Me.txtNomeacaoM.ReadOnly = True
        Me.txtNomeacaoM.Size = New System.Drawing.Size(50, 20)
        Me.txtNomeacaoM.TabIndex = 1
        Me.txtNomeacaoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNomeacaoF
        '
        Me.txtNomeacaoF.AllowDrag = False
        Me.txtNomeacaoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNomeacaoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeacaoF.CustomStyle = "Masked"
        Me.txtNomeacaoF.Enabled = False
        Me.txtNomeacaoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeacaoF.Location = New System.Drawing.Point(435, 3)
        Me.txtNomeacaoF.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtNomeacaoF.Name = "txtNomeacaoF"
        Me.txtNomeacaoF.ReadOnly = True
        Me.txtNomeacaoF.Size = New System.Drawing.Size(50, 20)
        Me.txtNomeacaoF.TabIndex = 1
        Me.txtNomeacaoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotal
        '
        Me.txtTotal.AllowDrag = False
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CustomStyle = "Masked"
        Me.txtTotal.Enabled = False
        Me.txtTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal.Location = New System.Drawing.Point(876, 3)
        Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(50, 20)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalF
        '
        Me.txtTotalF.AllowDrag = False
        Me.txtTotalF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalF.CustomStyle = "Masked"
        Me.txtTotalF.Enabled = False
        Me.txtTotalF.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalF.Location = New System.Drawing.Point(827, 3)
        Me.txtTotalF.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalF.Name = "txtTotalF"
        Me.txtTotalF.ReadOnly = True
        Me.txtTotalF.Size = New System.Drawing.Size(50, 20)
        Me.txtTotalF.TabIndex = 1
        Me.txtTotalF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalM
        '
        Me.txtTotalM.AllowDrag = False
        Me.txtTotalM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalM.CustomStyle = "Masked"
        Me.txtTotalM.Enabled = False
        Me.txtTotalM.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalM.Location = New System.Drawing.Point(778, 3)
        Me.txtTotalM.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTotalM.Name = "txtTotalM"
        Me.txtTotalM.ReadOnly = True
        Me.txtTotalM.Size = New System.Drawing.Size(50, 20)
        Me.txtTotalM.TabIndex = 1
        Me.txtTotalM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTermoIncertoF
        '
        Me.txtTermoIncertoF.AllowDrag = False
        Me.txtTermoIncertoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTermoIncertoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTermoIncertoF.CustomStyle = "Masked"
        Me.txtTermoIncertoF.Enabled = False
        Me.txtTermoIncertoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtTermoIncertoF.Location = New System.Drawing.Point(729, 3)
        Me.txtTermoIncertoF.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTermoIncertoF.Name = "txtTermoIncertoF"
        Me.txtTermoIncertoF.ReadOnly = True
        Me.txtTermoIncertoF.Size = New System.Drawing.Size(50, 20)
        Me.txtTermoIncertoF.TabIndex = 1
        Me.txtTermoIncertoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTermoCertoF
        '
        Me.txtTermoCertoF.AllowDrag = False
        Me.txtTermoCertoF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTermoCertoF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTermoCertoF.CustomStyle = "Masked"
        Me.txtTermoCertoF.Enabled = False
        Me.txtTermoCertoF.ForeColor = System.Drawing.Color.DimGray
        Me.txtTermoCertoF.Location = New System.Drawing.Point(631, 3)
        Me.txtTermoCertoF.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTermoCertoF.Name = "txtTermoCertoF"
        Me.txtTermoCertoF.ReadOnly = True
        Me.txtTermoCertoF.Size = New System.Drawing.Size(50, 20)
        Me.txtTermoCertoF.TabIndex = 1
        Me.txtTermoCertoF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTermoIncertoM
        '
        Me.txtTermoIncertoM.AllowDrag = False
        Me.txtTermoIncertoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTermoIncertoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTermoIncertoM.CustomStyle = "Masked"
        Me.txtTermoIncertoM.Enabled = False
        Me.txtTermoIncertoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtTermoIncertoM.Location = New System.Drawing.Point(680, 3)
        Me.txtTermoIncertoM.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTermoIncertoM.Name = "txtTermoIncertoM"
        Me.txtTermoIncertoM.ReadOnly = True
        Me.txtTermoIncertoM.Size = New System.Drawing.Size(50, 20)
        Me.txtTermoIncertoM.TabIndex = 1
        Me.txtTermoIncertoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTermoCertoM
        '
        Me.txtTermoCertoM.AllowDrag = False
        Me.txtTermoCertoM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTermoCertoM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTermoCertoM.CustomStyle = "Masked"
        Me.txtTermoCertoM.Enabled = False
        Me.txtTermoCertoM.ForeColor = System.Drawing.Color.DimGray
        Me.txtTermoCertoM.Location = New System.Drawing.Point(582, 3)
        Me.txtTermoCertoM.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtTermoCertoM.Name = "txtTermoCertoM"
        Me.txtTermoCertoM.ReadOnly = True
        Me.txtTermoCertoM.Size = New System.Drawing.Size(50, 20)
        Me.txtTermoCertoM.TabIndex = 1
        Me.txtTermoCertoM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCitF
        '
        Me.txtCitF.AllowDrag = False
        Me.txtCitF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCitF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCitF.CustomStyle = "Masked"
        Me.txtCitF.Enabled = False
        Me.txtCitF.ForeColor = System.Drawing.Color.DimGray
        Me.txtCitF.Location = New System.Drawing.Point(533, 3)
        Me.txtCitF.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtCitF.Name = "txtCitF"
        Me.txtCitF.ReadOnly = True
        Me.txtCitF.Size = New System.Drawing.Size(50, 20)
        Me.txtCitF.TabIndex = 1
        Me.txtCitF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCitM
        '
        Me.txtCitM.AllowDrag = False
        Me.txtCitM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCitM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCitM.CustomStyle = "Masked"
        Me.txtCitM.Enabled = False
        Me.txtCitM.ForeColor = System.Drawing.Color.DimGray
        Me.txtCitM.Location = New System.Drawing.Point(484, 3)
        Me.txtCitM.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.txtCitM.Name = "txtCitM"
        Me.txtCitM.ReadOnly = True
        Me.txtCitM.Size = New System.Drawing.Size(50, 20)
        Me.txtCitM.TabIndex = 1
        Me.txtCitM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(254, 1)
        Label7.Name = "Label1"
        Label7.Size = New System.Drawing.Size(120, 23)
        Label7.TabIndex = 0
        Label7.Text = "TOTAL"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = " "
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 15
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(382, 0)
        Label1.Name = "Label2"
        Label1.Size = New System.Drawing.Size(101, 41)
        Label1.TabIndex = 0
        Label1.Text = "Nomeação Definitiva"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(482, 0)
        Label2.Name = "Label3"
        Label2.Size = New System.Drawing.Size(101, 41)
        Label2.TabIndex = 0
        Label2.Text = "CT Funções Publicas Tempo Indeterminado"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(582, 0)
        Label3.Name = "Label4"
        Label3.Size = New System.Drawing.Size(101, 41)
        Label3.TabIndex = 0
        Label3.Text = "CT Funções Publicas Termo Certo"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(682, 0)
        Label4.Name = "Label5"
        Label4.Size = New System.Drawing.Size(101, 41)
        Label4.TabIndex = 0
        Label4.Text = "CT Funções Publicas Termo Incerto"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(782, 0)
        Label5.Name = "Label6"
        Label5.Size = New System.Drawing.Size(151, 41)
        Label5.TabIndex = 0
        Label5.Text = "TOTAL"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGPessoal.ColumnHeadersHeight = 32
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCargo, Me.dgtNomeacaoM, Me.dgtNomeacaoF, Me.dgtCitM, Me.dgtCitF, Me.dgtTermoCertoM, Me.dgtTermoCertoF, Me.dgtTermoIncertoM, Me.dgtTermoIncertoF, Me.dgtTotalM, Me.dgtTotalF, Me.dgtTotal, DataGridViewTextBoxColumn2})
        Me.DGPessoal.Location = New System.Drawing.Point(0, 40)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = True
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGPessoal.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGPessoal.Size = New System.Drawing.Size(946, 229)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtCargo
        '
        Me.dgtCargo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCargo.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtCargo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargo.HeaderText = "Cargo / Carreira / Grupo"
        Me.dgtCargo.Name = "dgtCargo"
        Me.dgtCargo.ReadOnly = True
        Me.dgtCargo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargo.Width = 380
        '
        'dgtNomeacaoM
        '
        Me.dgtNomeacaoM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNomeacaoM.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtNomeacaoM.HeaderText = "M"
        Me.dgtNomeacaoM.Name = "dgtNomeacaoM"
        Me.dgtNomeacaoM.ReadOnly = True
        Me.dgtNomeacaoM.Width = 50
        '
        'dgtNomeacaoF
        '
        Me.dgtNomeacaoF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNomeacaoF.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtNomeacaoF.HeaderText = "F"
        Me.dgtNomeacaoF.Name = "dgtNomeacaoF"
        Me.dgtNomeacaoF.ReadOnly = True
        Me.dgtNomeacaoF.Width = 50
        '
        'dgtCitM
        '
        Me.dgtCitM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCitM.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtCitM.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCitM.HeaderText = "M"
        Me.dgtCitM.Name = "dgtCitM"
        Me.dgtCitM.ReadOnly = True
        Me.dgtCitM.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCitM.Width = 50
        '
        'dgtCitF
        '
        Me.dgtCitF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "0"
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCitF.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtCitF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCitF.HeaderText = "F"
        Me.dgtCitF.Name = "dgtCitF"
        Me.dgtCitF.ReadOnly = True
        Me.dgtCitF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCitF.Width = 50
        '
        'dgtTermoCertoM
        '
        Me.dgtTermoCertoM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTermoCertoM.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtTermoCertoM.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTermoCertoM.HeaderText = "M"
        Me.dgtTermoCertoM.Name = "dgtTermoCertoM"
        Me.dgtTermoCertoM.ReadOnly = True
        Me.dgtTermoCertoM.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTermoCertoM.Width = 50
        '
        'dgtTermoCertoF
        '
        Me.dgtTermoCertoF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTermoCertoF.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtTermoCertoF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTermoCertoF.HeaderText = "F"
        Me.dgtTermoCertoF.Name = "dgtTermoCertoF"
        Me.dgtTermoCertoF.ReadOnly = True
        Me.dgtTermoCertoF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTermoCertoF.Width = 50
        '
        'dgtTermoIncertoM
        '
        Me.dgtTermoIncertoM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTermoIncertoM.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtTermoIncertoM.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTermoIncertoM.HeaderText = "M"
        Me.dgtTermoIncertoM.Name = "dgtTermoIncertoM"
        Me.dgtTermoIncertoM.ReadOnly = True
        Me.dgtTermoIncertoM.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTermoIncertoM.Width = 50
        '
        'dgtTermoIncertoF
        '
        Me.dgtTermoIncertoF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.NullValue = Nothing
        Me.dgtTermoIncertoF.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtTermoIncertoF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTermoIncertoF.HeaderText = "F"
        Me.dgtTermoIncertoF.Name = "dgtTermoIncertoF"
        Me.dgtTermoIncertoF.ReadOnly = True
        Me.dgtTermoIncertoF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTermoIncertoF.Width = 50
        '
        'dgtTotalM
        '
        Me.dgtTotalM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalM.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtTotalM.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalM.HeaderText = "M"
        Me.dgtTotalM.Name = "dgtTotalM"
        Me.dgtTotalM.ReadOnly = True
        Me.dgtTotalM.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalM.Width = 50
        '
        'dgtTotalF
        '
        Me.dgtTotalF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.NullValue = Nothing
        Me.dgtTotalF.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtTotalF.HeaderText = "F"
        Me.dgtTotalF.Name = "dgtTotalF"
        Me.dgtTotalF.ReadOnly = True
        Me.dgtTotalF.Width = 50
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.NullValue = Nothing
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Width = 50
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.Controls.Add(Label5)
        Me.Panel6.Controls.Add(Label4)
        Me.Panel6.Controls.Add(Label3)
        Me.Panel6.Controls.Add(Label2)
        Me.Panel6.Controls.Add(Label1)
        Me.Panel6.Controls.Add(Me.DGPessoal)
        Me.Panel6.Controls.Add(Panel1)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(946, 294)
        Me.Panel6.TabIndex = 1
        '
        'btExcel
        '
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(1, -1)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'TabBalSocQ1
        '
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(946, 294)
        Panel1.ResumeLayout(False)
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtCitM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtCargo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCitM As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCitF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTermoCertoM As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTermoCertoF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTermoIncertoM As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTermoIncertoF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalM As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtTermoCertoF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTermoCertoM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtCitF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTermoIncertoM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtTotalF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTermoIncertoF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgtNomeacaoM As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeacaoF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNomeacaoM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtNomeacaoF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
End Class
