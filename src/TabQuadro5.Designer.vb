<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabQuadro5
    Inherits InovarMais.Core.Web.UserControlBase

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
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.txtMenos4M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMenos4F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt4M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt4F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt6M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt6F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt9M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt9F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt11M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt11F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt12M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt12F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtBacharM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtBacharF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDoutF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMestrF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDoutM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMestrM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtLicencF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtLicencM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCargo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt2529 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt2529F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt3034M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt3034F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt3539M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt3539F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt4044M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt4044F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt4549M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt4549F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt5054M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt5054F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt5559M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt5559F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt6064M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt6064F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt6569M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt6569F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMais70M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMais70F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Controls.Add(Me.btExcel)
        Panel1.Controls.Add(Me.txtMenos4M)
        Panel1.Controls.Add(Me.txtMenos4F)
        Panel1.Controls.Add(Me.txt4M)
        Panel1.Controls.Add(Me.txt4F)
        Panel1.Controls.Add(Me.txt6M)
        Panel1.Controls.Add(Me.txt6F)
        Panel1.Controls.Add(Me.txt9M)
        Panel1.Controls.Add(Me.txt9F)
        Panel1.Controls.Add(Me.txt11M)
        Panel1.Controls.Add(Me.txt11F)
        Panel1.Controls.Add(Me.txt12M)
        Panel1.Controls.Add(Me.txt12F)
        Panel1.Controls.Add(Me.txtBacharM)
        Panel1.Controls.Add(Me.txtBacharF)
        Panel1.Controls.Add(Me.txtTotal)
        Panel1.Controls.Add(Me.txtTotalF)
        Panel1.Controls.Add(Me.txtTotalM)
        Panel1.Controls.Add(Me.txtDoutF)
        Panel1.Controls.Add(Me.txtMestrF)
        Panel1.Controls.Add(Me.txtDoutM)
        Panel1.Controls.Add(Me.txtMestrM)
        Panel1.Controls.Add(Me.txtLicencF)
        Panel1.Controls.Add(Me.txtLicencM)
        Panel1.Controls.Add(Label1)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel1.Location = New System.Drawing.Point(0, 270)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(946, 24)
        Panel1.TabIndex = 0
        '
        'txtMenos4M
        '
        Me.txtMenos4M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMenos4M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMenos4M.Enabled = False
        Me.txtMenos4M.ForeColor = System.Drawing.Color.DimGray
        Me.txtMenos4M.Location = New System.Drawing.Point(339, 3)
        Me.txtMenos4M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMenos4M.Name = "txtMenos4M"
        Me.txtMenos4M.ReadOnly = True
        Me.txtMenos4M.Size = New System.Drawing.Size(25, 20)
        Me.txtMenos4M.TabIndex = 1
        Me.txtMenos4M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMenos4F
        '
        Me.txtMenos4F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMenos4F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMenos4F.Enabled = False
        Me.txtMenos4F.ForeColor = System.Drawing.Color.DimGray
        Me.txtMenos4F.Location = New System.Drawing.Point(364, 3)
        Me.txtMenos4F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMenos4F.Name = "txtMenos4F"
        Me.txtMenos4F.ReadOnly = True
        Me.txtMenos4F.Size = New System.Drawing.Size(25, 20)
        Me.txtMenos4F.TabIndex = 1
        Me.txtMenos4F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt4M
        '
        Me.txt4M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt4M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt4M.Enabled = False
        Me.txt4M.ForeColor = System.Drawing.Color.DimGray
        Me.txt4M.Location = New System.Drawing.Point(389, 3)
        Me.txt4M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt4M.Name = "txt4M"
        Me.txt4M.ReadOnly = True
        Me.txt4M.Size = New System.Drawing.Size(25, 20)
        Me.txt4M.TabIndex = 1
        Me.txt4M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt4F
        '
        Me.txt4F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt4F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt4F.Enabled = False
        Me.txt4F.ForeColor = System.Drawing.Color.DimGray
        Me.txt4F.Location = New System.Drawing.Point(414, 3)
        Me.txt4F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt4F.Name = "txt4F"
        Me.txt4F.ReadOnly = True
        Me.txt4F.Size = New System.Drawing.Size(25, 20)
        Me.txt4F.TabIndex = 1
        Me.txt4F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt6M
        '
        Me.txt6M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt6M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt6M.Enabled = False
        Me.txt6M.ForeColor = System.Drawing.Color.DimGray
        Me.txt6M.Location = New System.Drawing.Point(439, 3)
        Me.txt6M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt6M.Name = "txt6M"
        Me.txt6M.ReadOnly = True
        Me.txt6M.Size = New System.Drawing.Size(25, 20)
        Me.txt6M.TabIndex = 1
        Me.txt6M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt6F
        '
        Me.txt6F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt6F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt6F.Enabled = False
        Me.txt6F.ForeColor = System.Drawing.Color.DimGray
        Me.txt6F.Location = New System.Drawing.Point(464, 3)
        Me.txt6F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt6F.Name = "txt6F"
        Me.txt6F.ReadOnly = True
        Me.txt6F.Size = New System.Drawing.Size(25, 20)
        Me.txt6F.TabIndex = 1
        Me.txt6F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt9M
        '
        Me.txt9M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt9M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt9M.Enabled = False
        Me.txt9M.ForeColor = System.Drawing.Color.DimGray
        Me.txt9M.Location = New System.Drawing.Point(489, 3)
        Me.txt9M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt9M.Name = "txt9M"
        Me.txt9M.ReadOnly = True
        Me.txt9M.Size = New System.Drawing.Size(25, 20)
        Me.txt9M.TabIndex = 1
        Me.txt9M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt9F
        '
        Me.txt9F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt9F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt9F.Enabled = False
        Me.txt9F.ForeColor = System.Drawing.Color.DimGray
        Me.txt9F.Location = New System.Drawing.Point(514, 3)
        Me.txt9F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt9F.Name = "txt9F"
        Me.txt9F.ReadOnly = True
        Me.txt9F.Size = New System.Drawing.Size(25, 20)
        Me.txt9F.TabIndex = 1
        Me.txt9F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt11M
        '
        Me.txt11M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt11M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt11M.Enabled = False
        Me.txt11M.ForeColor = System.Drawing.Color.DimGray
        Me.txt11M.Location = New System.Drawing.Point(539, 3)
        Me.txt11M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt11M.Name = "txt11M"
        Me.txt11M.ReadOnly = True
        Me.txt11M.Size = New System.Drawing.Size(25, 20)
        Me.txt11M.TabIndex = 1
        Me.txt11M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt11F
        '
        Me.txt11F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt11F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt11F.Enabled = False
        Me.txt11F.ForeColor = System.Drawing.Color.DimGray
        Me.txt11F.Location = New System.Drawing.Point(564, 3)
        Me.txt11F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt11F.Name = "txt11F"
        Me.txt11F.ReadOnly = True
        Me.txt11F.Size = New System.Drawing.Size(25, 20)
        Me.txt11F.TabIndex = 1
        Me.txt11F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt12M
        '
        Me.txt12M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt12M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt12M.Enabled = False
        Me.txt12M.ForeColor = System.Drawing.Color.DimGray
        Me.txt12M.Location = New System.Drawing.Point(589, 3)
        Me.txt12M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt12M.Name = "txt12M"
        Me.txt12M.ReadOnly = True
        Me.txt12M.Size = New System.Drawing.Size(25, 20)
        Me.txt12M.TabIndex = 1
        Me.txt12M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt12F
        '
        Me.txt12F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt12F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt12F.Enabled = False
        Me.txt12F.ForeColor = System.Drawing.Color.DimGray
        Me.txt12F.Location = New System.Drawing.Point(614, 3)
        Me.txt12F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt12F.Name = "txt12F"
        Me.txt12F.ReadOnly = True
        Me.txt12F.Size = New System.Drawing.Size(25, 20)
        Me.txt12F.TabIndex = 1
        Me.txt12F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtBacharM
        '
        Me.txtBacharM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtBacharM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtBacharM.Enabled = False
        Me.txtBacharM.ForeColor = System.Drawing.Color.DimGray
        Me.txtBacharM.Location = New System.Drawing.Point(639, 3)
        Me.txtBacharM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtBacharM.Name = "txtBacharM"
        Me.txtBacharM.ReadOnly = True
        Me.txtBacharM.Size = New System.Drawing.Size(25, 20)
        Me.txtBacharM.TabIndex = 1
        Me.txtBacharM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtBacharF
        '
        Me.txtBacharF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtBacharF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtBacharF.Enabled = False
        Me.txtBacharF.ForeColor = System.Drawing.Color.DimGray
        Me.txtBacharF.Location = New System.Drawing.Point(664, 3)
        Me.txtBacharF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtBacharF.Name = "txtBacharF"
        Me.txtBacharF.ReadOnly = True
        Me.txtBacharF.Size = New System.Drawing.Size(25, 20)
        Me.txtBacharF.TabIndex = 1
        Me.txtBacharF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotal
        '
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Enabled = False
        Me.txtTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal.Location = New System.Drawing.Point(899, 3)
        Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(35, 20)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalF
        '
        Me.txtTotalF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalF.Enabled = False
        Me.txtTotalF.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalF.Location = New System.Drawing.Point(869, 3)
        Me.txtTotalF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalF.Name = "txtTotalF"
        Me.txtTotalF.ReadOnly = True
        Me.txtTotalF.Size = New System.Drawing.Size(30, 20)
        Me.txtTotalF.TabIndex = 1
        Me.txtTotalF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalM
        '
        Me.txtTotalM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalM.Enabled = False
        Me.txtTotalM.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalM.Location = New System.Drawing.Point(839, 3)
        Me.txtTotalM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalM.Name = "txtTotalM"
        Me.txtTotalM.ReadOnly = True
        Me.txtTotalM.Size = New System.Drawing.Size(30, 20)
        Me.txtTotalM.TabIndex = 1
        Me.txtTotalM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDoutF
        '
        Me.txtDoutF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDoutF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDoutF.Enabled = False
        Me.txtDoutF.ForeColor = System.Drawing.Color.DimGray
        Me.txtDoutF.Location = New System.Drawing.Point(814, 3)
        Me.txtDoutF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDoutF.Name = "txtDoutF"
        Me.txtDoutF.ReadOnly = True
        Me.txtDoutF.Size = New System.Drawing.Size(25, 20)
        Me.txtDoutF.TabIndex = 1
        Me.txtDoutF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMestrF
        '
        Me.txtMestrF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMestrF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMestrF.Enabled = False
        Me.txtMestrF.ForeColor = System.Drawing.Color.DimGray
        Me.txtMestrF.Location = New System.Drawing.Point(764, 3)
        Me.txtMestrF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMestrF.Name = "txtMestrF"
        Me.txtMestrF.ReadOnly = True
        Me.txtMestrF.Size = New System.Drawing.Size(25, 20)
        Me.txtMestrF.TabIndex = 1
        Me.txtMestrF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDoutM
        '
        Me.txtDoutM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDoutM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDoutM.Enabled = False
        Me.txtDoutM.ForeColor = System.Drawing.Color.DimGray
        Me.txtDoutM.Location = New System.Drawing.Point(789, 3)
        Me.txtDoutM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDoutM.Name = "txtDoutM"
        Me.txtDoutM.ReadOnly = True
        Me.txtDoutM.Size = New System.Drawing.Size(25, 20)
        Me.txtDoutM.TabIndex = 1
        Me.txtDoutM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMestrM
        '
        Me.txtMestrM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMestrM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMestrM.Enabled = False
        Me.txtMestrM.ForeColor = System.Drawing.Color.DimGray
        Me.txtMestrM.Location = New System.Drawing.Point(739, 3)
        Me.txtMestrM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMestrM.Name = "txtMestrM"
        Me.txtMestrM.ReadOnly = True
        Me.txtMestrM.Size = New System.Drawing.Size(25, 20)
        Me.txtMestrM.TabIndex = 1
        Me.txtMestrM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtLicencF
        '
        Me.txtLicencF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtLicencF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtLicencF.Enabled = False
        Me.txtLicencF.ForeColor = System.Drawing.Color.DimGray
        Me.txtLicencF.Location = New System.Drawing.Point(714, 3)
        Me.txtLicencF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtLicencF.Name = "txtLicencF"
        Me.txtLicencF.ReadOnly = True
        Me.txtLicencF.Size = New System.Drawing.Size(25, 20)
        Me.txtLicencF.TabIndex = 1
        Me.txtLicencF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtLicencM
        '
        Me.txtLicencM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtLicencM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtLicencM.Enabled = False
        Me.txtLicencM.ForeColor = System.Drawing.Color.DimGray
        Me.txtLicencM.Location = New System.Drawing.Point(689, 3)
        Me.txtLicencM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtLicencM.Name = "txtLicencM"
        Me.txtLicencM.ReadOnly = True
        Me.txtLicencM.Size = New System.Drawing.Size(25, 20)
        Me.txtLicencM.TabIndex = 1
        Me.txtLicencM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(170, 1)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(149, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 15
        '
        'Label6
        '
        Label6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(842, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(59, 21)
        Label6.TabIndex = 0
        Label6.Text = "TOTAL"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(342, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(51, 21)
        Label4.TabIndex = 0
        Label4.Text = "< 4º"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(392, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(51, 21)
        Label5.TabIndex = 0
        Label5.Text = "4º"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Label7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(442, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(51, 21)
        Label7.TabIndex = 0
        Label7.Text = "6º"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(492, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(51, 21)
        Label8.TabIndex = 0
        Label8.Text = "9º"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(542, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(51, 21)
        Label9.TabIndex = 0
        Label9.Text = "11º"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(592, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(51, 21)
        Label10.TabIndex = 0
        Label10.Text = "12º"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(642, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(51, 21)
        Label11.TabIndex = 0
        Label11.Text = "Bachar."
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Label12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(692, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(51, 21)
        Label12.TabIndex = 0
        Label12.Text = "Licenc."
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(742, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(51, 21)
        Label13.TabIndex = 0
        Label13.Text = "Mestr."
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Label14.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(792, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(51, 21)
        Label14.TabIndex = 0
        Label14.Text = "Dout."
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGPessoal.ColumnHeadersHeight = 32
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCargo, Me.dgt2529, Me.dgt2529F, Me.dgt3034M, Me.dgt3034F, Me.dgt3539M, Me.dgt3539F, Me.dgt4044M, Me.dgt4044F, Me.dgt4549M, Me.dgt4549F, Me.dgt5054M, Me.dgt5054F, Me.dgt5559M, Me.dgt5559F, Me.dgt6064M, Me.dgt6064F, Me.dgt6569M, Me.dgt6569F, Me.dgtMais70M, Me.dgtMais70F, Me.dgtTotalM, Me.dgtTotalF, Me.dgtTotal, DataGridViewTextBoxColumn1})
        Me.DGPessoal.Location = New System.Drawing.Point(0, 20)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = True
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGPessoal.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGPessoal.Size = New System.Drawing.Size(946, 249)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtCargo
        '
        Me.dgtCargo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCargo.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtCargo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargo.HeaderText = "Cargo / Carreira / Grupo"
        Me.dgtCargo.Name = "dgtCargo"
        Me.dgtCargo.ReadOnly = True
        Me.dgtCargo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargo.Width = 340
        '
        'dgt2529
        '
        Me.dgt2529.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt2529.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgt2529.HeaderText = "M"
        Me.dgt2529.Name = "dgt2529"
        Me.dgt2529.ReadOnly = True
        Me.dgt2529.Width = 25
        '
        'dgt2529F
        '
        Me.dgt2529F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt2529F.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgt2529F.HeaderText = "F"
        Me.dgt2529F.Name = "dgt2529F"
        Me.dgt2529F.ReadOnly = True
        Me.dgt2529F.Width = 25
        '
        'dgt3034M
        '
        Me.dgt3034M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3034M.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgt3034M.HeaderText = "M"
        Me.dgt3034M.Name = "dgt3034M"
        Me.dgt3034M.ReadOnly = True
        Me.dgt3034M.Width = 25
        '
        'dgt3034F
        '
        Me.dgt3034F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3034F.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgt3034F.HeaderText = "F"
        Me.dgt3034F.Name = "dgt3034F"
        Me.dgt3034F.ReadOnly = True
        Me.dgt3034F.Width = 25
        '
        'dgt3539M
        '
        Me.dgt3539M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3539M.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgt3539M.HeaderText = "M"
        Me.dgt3539M.Name = "dgt3539M"
        Me.dgt3539M.ReadOnly = True
        Me.dgt3539M.Width = 25
        '
        'dgt3539F
        '
        Me.dgt3539F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3539F.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgt3539F.HeaderText = "F"
        Me.dgt3539F.Name = "dgt3539F"
        Me.dgt3539F.ReadOnly = True
        Me.dgt3539F.Width = 25
        '
        'dgt4044M
        '
        Me.dgt4044M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4044M.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgt4044M.HeaderText = "M"
        Me.dgt4044M.Name = "dgt4044M"
        Me.dgt4044M.ReadOnly = True
        Me.dgt4044M.Width = 25
        '
        'dgt4044F
        '
        Me.dgt4044F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4044F.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgt4044F.HeaderText = "F"
        Me.dgt4044F.Name = "dgt4044F"
        Me.dgt4044F.ReadOnly = True
        Me.dgt4044F.Width = 25
        '
        'dgt4549M
        '
        Me.dgt4549M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4549M.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgt4549M.HeaderText = "M"
        Me.dgt4549M.Name = "dgt4549M"
        Me.dgt4549M.ReadOnly = True
        Me.dgt4549M.Width = 25
        '
        'dgt4549F
        '
        Me.dgt4549F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4549F.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgt4549F.HeaderText = "F"
        Me.dgt4549F.Name = "dgt4549F"
        Me.dgt4549F.ReadOnly = True
        Me.dgt4549F.Width = 25
        '
        'dgt5054M
        '
        Me.dgt5054M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5054M.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgt5054M.HeaderText = "M"
        Me.dgt5054M.Name = "dgt5054M"
        Me.dgt5054M.ReadOnly = True
        Me.dgt5054M.Width = 25
        '
        'dgt5054F
        '
        Me.dgt5054F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5054F.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgt5054F.HeaderText = "F"
        Me.dgt5054F.Name = "dgt5054F"
        Me.dgt5054F.ReadOnly = True
        Me.dgt5054F.Width = 25
        '
        'dgt5559M
        '
        Me.dgt5559M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5559M.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgt5559M.HeaderText = "M"
        Me.dgt5559M.Name = "dgt5559M"
        Me.dgt5559M.ReadOnly = True
        Me.dgt5559M.Width = 25
        '
        'dgt5559F
        '
        Me.dgt5559F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5559F.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgt5559F.HeaderText = "F"
        Me.dgt5559F.Name = "dgt5559F"
        Me.dgt5559F.ReadOnly = True
        Me.dgt5559F.Width = 25
        '
        'dgt6064M
        '
        Me.dgt6064M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6064M.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgt6064M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6064M.HeaderText = "M"
        Me.dgt6064M.Name = "dgt6064M"
        Me.dgt6064M.ReadOnly = True
        Me.dgt6064M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6064M.Width = 25
        '
        'dgt6064F
        '
        Me.dgt6064F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.Format = "0"
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6064F.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgt6064F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6064F.HeaderText = "F"
        Me.dgt6064F.Name = "dgt6064F"
        Me.dgt6064F.ReadOnly = True
        Me.dgt6064F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6064F.Width = 25
        '
        'dgt6569M
        '
        Me.dgt6569M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6569M.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgt6569M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6569M.HeaderText = "M"
        Me.dgt6569M.Name = "dgt6569M"
        Me.dgt6569M.ReadOnly = True
        Me.dgt6569M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6569M.Width = 25
        '
        'dgt6569F
        '
        Me.dgt6569F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6569F.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgt6569F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6569F.HeaderText = "F"
        Me.dgt6569F.Name = "dgt6569F"
        Me.dgt6569F.ReadOnly = True
        Me.dgt6569F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6569F.Width = 25
        '
        'dgtMais70M
        '
        Me.dgtMais70M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMais70M.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtMais70M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMais70M.HeaderText = "M"
        Me.dgtMais70M.Name = "dgtMais70M"
        Me.dgtMais70M.ReadOnly = True
        Me.dgtMais70M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMais70M.Width = 25
        '
        'dgtMais70F
        '
        Me.dgtMais70F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.NullValue = Nothing
        Me.dgtMais70F.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtMais70F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMais70F.HeaderText = "F"
        Me.dgtMais70F.Name = "dgtMais70F"
        Me.dgtMais70F.ReadOnly = True
        Me.dgtMais70F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMais70F.Width = 25
        '
        'dgtTotalM
        '
        Me.dgtTotalM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalM.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtTotalM.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalM.HeaderText = "M"
        Me.dgtTotalM.Name = "dgtTotalM"
        Me.dgtTotalM.ReadOnly = True
        Me.dgtTotalM.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalM.Width = 30
        '
        'dgtTotalF
        '
        Me.dgtTotalF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.NullValue = Nothing
        Me.dgtTotalF.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgtTotalF.HeaderText = "F"
        Me.dgtTotalF.Name = "dgtTotalF"
        Me.dgtTotalF.ReadOnly = True
        Me.dgtTotalF.Width = 30
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.NullValue = Nothing
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Width = 35
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.Controls.Add(Label14)
        Me.Panel6.Controls.Add(Label13)
        Me.Panel6.Controls.Add(Label12)
        Me.Panel6.Controls.Add(Label11)
        Me.Panel6.Controls.Add(Label10)
        Me.Panel6.Controls.Add(Label9)
        Me.Panel6.Controls.Add(Label8)
        Me.Panel6.Controls.Add(Label7)
        Me.Panel6.Controls.Add(Label5)
        Me.Panel6.Controls.Add(Label4)
        Me.Panel6.Controls.Add(Label6)
        Me.Panel6.Controls.Add(Me.DGPessoal)
        Me.Panel6.Controls.Add(Panel1)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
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
        Me.btExcel.Location = New System.Drawing.Point(0, -1)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'TabQuadro5
        '
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(946, 294)
        Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtLicencM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtCargo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt6064M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt6064F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt6569M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt6569F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMais70M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMais70F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalM As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtMestrF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMestrM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtLicencF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDoutM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtTotalF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDoutF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgt5559M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt5559F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtBacharM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtBacharF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgt2529 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt2529F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt3034M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt3034F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt3539M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt3539F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt4044M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt4044F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt4549M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt4549F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt5054M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt5054F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMenos4M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMenos4F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt4M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt4F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt6M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt6F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt9M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt9F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt11M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt11F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt12M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt12F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button

End Class
