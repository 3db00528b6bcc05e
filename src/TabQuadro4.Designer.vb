<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabQuadro4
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
        Dim dgStyleHeader As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleCargo As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleMenos20M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleMenos20F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle2024M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle2024F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle2529 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle2529F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle3034M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle3034F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle3539M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle3539F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle4044M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle4044F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle4549M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle4549F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle5054M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle5054F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle5559M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle5559F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle6064M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle6064F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle6569M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyle6569F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleMais70M As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleMais70F As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleTotalM As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleTotalF As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgStyleTotal As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.txtMenos20M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMenos20F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt2024M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt2024F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt2529M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt2529F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt3034M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt3034F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt3539M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt3539F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt4044M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt4044F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt4549M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt4549F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt5054M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt5054F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt5559M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt5559F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotal = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalF = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtTotalM = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMais70F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt6569F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtMais70M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt6569M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt6064F = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txt6064M = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCargo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMenos20M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMenos20F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt2024M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt2024F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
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
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim dgtCNIF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Dim Label21 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        dgtCNIF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label20 = New Gizmox.WebGUI.Forms.Label()
        Label21 = New Gizmox.WebGUI.Forms.Label()
        Label22 = New Gizmox.WebGUI.Forms.Label()
        Label24 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Controls.Add(Me.btExcel)
        Panel1.Controls.Add(Me.txtMenos20M)
        Panel1.Controls.Add(Me.txtMenos20F)
        Panel1.Controls.Add(Me.txt2024M)
        Panel1.Controls.Add(Me.txt2024F)
        Panel1.Controls.Add(Me.txt2529M)
        Panel1.Controls.Add(Me.txt2529F)
        Panel1.Controls.Add(Me.txt3034M)
        Panel1.Controls.Add(Me.txt3034F)
        Panel1.Controls.Add(Me.txt3539M)
        Panel1.Controls.Add(Me.txt3539F)
        Panel1.Controls.Add(Me.txt4044M)
        Panel1.Controls.Add(Me.txt4044F)
        Panel1.Controls.Add(Me.txt4549M)
        Panel1.Controls.Add(Me.txt4549F)
        Panel1.Controls.Add(Me.txt5054M)
        Panel1.Controls.Add(Me.txt5054F)
        Panel1.Controls.Add(Me.txt5559M)
        Panel1.Controls.Add(Me.txt5559F)
        Panel1.Controls.Add(Me.txtTotal)
        Panel1.Controls.Add(Me.txtTotalF)
        Panel1.Controls.Add(Me.txtTotalM)
        Panel1.Controls.Add(Me.txtMais70F)
        Panel1.Controls.Add(Me.txt6569F)
        Panel1.Controls.Add(Me.txtMais70M)
        Panel1.Controls.Add(Me.txt6569M)
        Panel1.Controls.Add(Me.txt6064F)
        Panel1.Controls.Add(Me.txt6064M)
        Panel1.Controls.Add(Label3)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel1.Location = New System.Drawing.Point(0, 270)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(946, 24)
        Panel1.TabIndex = 0
        '
        'txtMenos20M
        '
        Me.txtMenos20M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMenos20M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMenos20M.Enabled = False
        Me.txtMenos20M.ForeColor = System.Drawing.Color.DimGray
        Me.txtMenos20M.Location = New System.Drawing.Point(242, 3)
        Me.txtMenos20M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMenos20M.Name = "txtMenos20M"
        Me.txtMenos20M.ReadOnly = True
        Me.txtMenos20M.Size = New System.Drawing.Size(25, 20)
        Me.txtMenos20M.TabIndex = 1
        Me.txtMenos20M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMenos20F
        '
        Me.txtMenos20F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMenos20F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMenos20F.Enabled = False
        Me.txtMenos20F.ForeColor = System.Drawing.Color.DimGray
        Me.txtMenos20F.Location = New System.Drawing.Point(266, 3)
        Me.txtMenos20F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMenos20F.Name = "txtMenos20F"
        Me.txtMenos20F.ReadOnly = True
        Me.txtMenos20F.Size = New System.Drawing.Size(25, 20)
        Me.txtMenos20F.TabIndex = 1
        Me.txtMenos20F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2024M
        '
        Me.txt2024M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2024M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt2024M.Enabled = False
        Me.txt2024M.ForeColor = System.Drawing.Color.DimGray
        Me.txt2024M.Location = New System.Drawing.Point(290, 3)
        Me.txt2024M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2024M.Name = "txt2024M"
        Me.txt2024M.ReadOnly = True
        Me.txt2024M.Size = New System.Drawing.Size(25, 20)
        Me.txt2024M.TabIndex = 1
        Me.txt2024M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2024F
        '
        Me.txt2024F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2024F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt2024F.Enabled = False
        Me.txt2024F.ForeColor = System.Drawing.Color.DimGray
        Me.txt2024F.Location = New System.Drawing.Point(314, 3)
        Me.txt2024F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2024F.Name = "txt2024F"
        Me.txt2024F.ReadOnly = True
        Me.txt2024F.Size = New System.Drawing.Size(25, 20)
        Me.txt2024F.TabIndex = 1
        Me.txt2024F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2529M
        '
        Me.txt2529M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2529M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt2529M.Enabled = False
        Me.txt2529M.ForeColor = System.Drawing.Color.DimGray
        Me.txt2529M.Location = New System.Drawing.Point(339, 3)
        Me.txt2529M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2529M.Name = "txt2529M"
        Me.txt2529M.ReadOnly = True
        Me.txt2529M.Size = New System.Drawing.Size(25, 20)
        Me.txt2529M.TabIndex = 1
        Me.txt2529M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2529F
        '
        Me.txt2529F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2529F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt2529F.Enabled = False
        Me.txt2529F.ForeColor = System.Drawing.Color.DimGray
        Me.txt2529F.Location = New System.Drawing.Point(364, 3)
        Me.txt2529F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2529F.Name = "txt2529F"
        Me.txt2529F.ReadOnly = True
        Me.txt2529F.Size = New System.Drawing.Size(25, 20)
        Me.txt2529F.TabIndex = 1
        Me.txt2529F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt3034M
        '
        Me.txt3034M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3034M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt3034M.Enabled = False
        Me.txt3034M.ForeColor = System.Drawing.Color.DimGray
        Me.txt3034M.Location = New System.Drawing.Point(389, 3)
        Me.txt3034M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3034M.Name = "txt3034M"
        Me.txt3034M.ReadOnly = True
        Me.txt3034M.Size = New System.Drawing.Size(25, 20)
        Me.txt3034M.TabIndex = 1
        Me.txt3034M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt3034F
        '
        Me.txt3034F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3034F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt3034F.Enabled = False
        Me.txt3034F.ForeColor = System.Drawing.Color.DimGray
        Me.txt3034F.Location = New System.Drawing.Point(414, 3)
        Me.txt3034F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3034F.Name = "txt3034F"
        Me.txt3034F.ReadOnly = True
        Me.txt3034F.Size = New System.Drawing.Size(25, 20)
        Me.txt3034F.TabIndex = 1
        Me.txt3034F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt3539M
        '
        Me.txt3539M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3539M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt3539M.Enabled = False
        Me.txt3539M.ForeColor = System.Drawing.Color.DimGray
        Me.txt3539M.Location = New System.Drawing.Point(439, 3)
        Me.txt3539M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3539M.Name = "txt3539M"
        Me.txt3539M.ReadOnly = True
        Me.txt3539M.Size = New System.Drawing.Size(25, 20)
        Me.txt3539M.TabIndex = 1
        Me.txt3539M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt3539F
        '
        Me.txt3539F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3539F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt3539F.Enabled = False
        Me.txt3539F.ForeColor = System.Drawing.Color.DimGray
        Me.txt3539F.Location = New System.Drawing.Point(464, 3)
        Me.txt3539F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3539F.Name = "txt3539F"
        Me.txt3539F.ReadOnly = True
        Me.txt3539F.Size = New System.Drawing.Size(25, 20)
        Me.txt3539F.TabIndex = 1
        Me.txt3539F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt4044M
        '
        Me.txt4044M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt4044M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt4044M.Enabled = False
        Me.txt4044M.ForeColor = System.Drawing.Color.DimGray
        Me.txt4044M.Location = New System.Drawing.Point(489, 3)
        Me.txt4044M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt4044M.Name = "txt4044M"
        Me.txt4044M.ReadOnly = True
        Me.txt4044M.Size = New System.Drawing.Size(25, 20)
        Me.txt4044M.TabIndex = 1
        Me.txt4044M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt4044F
        '
        Me.txt4044F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt4044F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt4044F.Enabled = False
        Me.txt4044F.ForeColor = System.Drawing.Color.DimGray
        Me.txt4044F.Location = New System.Drawing.Point(514, 3)
        Me.txt4044F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt4044F.Name = "txt4044F"
        Me.txt4044F.ReadOnly = True
        Me.txt4044F.Size = New System.Drawing.Size(25, 20)
        Me.txt4044F.TabIndex = 1
        Me.txt4044F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt4549M
        '
        Me.txt4549M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt4549M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt4549M.Enabled = False
        Me.txt4549M.ForeColor = System.Drawing.Color.DimGray
        Me.txt4549M.Location = New System.Drawing.Point(539, 3)
        Me.txt4549M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt4549M.Name = "txt4549M"
        Me.txt4549M.ReadOnly = True
        Me.txt4549M.Size = New System.Drawing.Size(25, 20)
        Me.txt4549M.TabIndex = 1
        Me.txt4549M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt4549F
        '
        Me.txt4549F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt4549F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt4549F.Enabled = False
        Me.txt4549F.ForeColor = System.Drawing.Color.DimGray
        Me.txt4549F.Location = New System.Drawing.Point(564, 3)
        Me.txt4549F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt4549F.Name = "txt4549F"
        Me.txt4549F.ReadOnly = True
        Me.txt4549F.Size = New System.Drawing.Size(25, 20)
        Me.txt4549F.TabIndex = 1
        Me.txt4549F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt5054M
        '
        Me.txt5054M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt5054M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt5054M.Enabled = False
        Me.txt5054M.ForeColor = System.Drawing.Color.DimGray
        Me.txt5054M.Location = New System.Drawing.Point(589, 3)
        Me.txt5054M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt5054M.Name = "txt5054M"
        Me.txt5054M.ReadOnly = True
        Me.txt5054M.Size = New System.Drawing.Size(25, 20)
        Me.txt5054M.TabIndex = 1
        Me.txt5054M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt5054F
        '
        Me.txt5054F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt5054F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt5054F.Enabled = False
        Me.txt5054F.ForeColor = System.Drawing.Color.DimGray
        Me.txt5054F.Location = New System.Drawing.Point(614, 3)
        Me.txt5054F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt5054F.Name = "txt5054F"
        Me.txt5054F.ReadOnly = True
        Me.txt5054F.Size = New System.Drawing.Size(25, 20)
        Me.txt5054F.TabIndex = 1
        Me.txt5054F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt5559M
        '
        Me.txt5559M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt5559M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt5559M.Enabled = False
        Me.txt5559M.ForeColor = System.Drawing.Color.DimGray
        Me.txt5559M.Location = New System.Drawing.Point(639, 3)
        Me.txt5559M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt5559M.Name = "txt5559M"
        Me.txt5559M.ReadOnly = True
        Me.txt5559M.Size = New System.Drawing.Size(25, 20)
        Me.txt5559M.TabIndex = 1
        Me.txt5559M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt5559F
        '
        Me.txt5559F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt5559F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt5559F.Enabled = False
        Me.txt5559F.ForeColor = System.Drawing.Color.DimGray
        Me.txt5559F.Location = New System.Drawing.Point(664, 3)
        Me.txt5559F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt5559F.Name = "txt5559F"
        Me.txt5559F.ReadOnly = True
        Me.txt5559F.Size = New System.Drawing.Size(25, 20)
        Me.txt5559F.TabIndex = 1
        Me.txt5559F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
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
        'txtMais70F
        '
        Me.txtMais70F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMais70F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMais70F.Enabled = False
        Me.txtMais70F.ForeColor = System.Drawing.Color.DimGray
        Me.txtMais70F.Location = New System.Drawing.Point(814, 3)
        Me.txtMais70F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMais70F.Name = "txtMais70F"
        Me.txtMais70F.ReadOnly = True
        Me.txtMais70F.Size = New System.Drawing.Size(25, 20)
        Me.txtMais70F.TabIndex = 1
        Me.txtMais70F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt6569F
        '
        Me.txt6569F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt6569F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt6569F.Enabled = False
        Me.txt6569F.ForeColor = System.Drawing.Color.DimGray
        Me.txt6569F.Location = New System.Drawing.Point(764, 3)
        Me.txt6569F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt6569F.Name = "txt6569F"
        Me.txt6569F.ReadOnly = True
        Me.txt6569F.Size = New System.Drawing.Size(25, 20)
        Me.txt6569F.TabIndex = 1
        Me.txt6569F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMais70M
        '
        Me.txtMais70M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMais70M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMais70M.Enabled = False
        Me.txtMais70M.ForeColor = System.Drawing.Color.DimGray
        Me.txtMais70M.Location = New System.Drawing.Point(789, 3)
        Me.txtMais70M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMais70M.Name = "txtMais70M"
        Me.txtMais70M.ReadOnly = True
        Me.txtMais70M.Size = New System.Drawing.Size(25, 20)
        Me.txtMais70M.TabIndex = 1
        Me.txtMais70M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt6569M
        '
        Me.txt6569M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt6569M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt6569M.Enabled = False
        Me.txt6569M.ForeColor = System.Drawing.Color.DimGray
        Me.txt6569M.Location = New System.Drawing.Point(739, 3)
        Me.txt6569M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt6569M.Name = "txt6569M"
        Me.txt6569M.ReadOnly = True
        Me.txt6569M.Size = New System.Drawing.Size(25, 20)
        Me.txt6569M.TabIndex = 1
        Me.txt6569M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt6064F
        '
        Me.txt6064F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt6064F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt6064F.Enabled = False
        Me.txt6064F.ForeColor = System.Drawing.Color.DimGray
        Me.txt6064F.Location = New System.Drawing.Point(714, 3)
        Me.txt6064F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt6064F.Name = "txt6064F"
        Me.txt6064F.ReadOnly = True
        Me.txt6064F.Size = New System.Drawing.Size(25, 20)
        Me.txt6064F.TabIndex = 1
        Me.txt6064F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt6064M
        '
        Me.txt6064M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt6064M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txt6064M.Enabled = False
        Me.txt6064M.ForeColor = System.Drawing.Color.DimGray
        Me.txt6064M.Location = New System.Drawing.Point(689, 3)
        Me.txt6064M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt6064M.Name = "txt6064M"
        Me.txt6064M.ReadOnly = True
        Me.txt6064M.Size = New System.Drawing.Size(25, 20)
        Me.txt6064M.TabIndex = 1
        Me.txt6064M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(170, 1)
        Label3.Name = "Label1"
        Label3.Size = New System.Drawing.Size(57, 23)
        Label3.TabIndex = 0
        Label3.Text = "TOTAL"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn2
        '
        dgtCNIF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgtCNIF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtCNIF.HeaderText = " "
        dgtCNIF.Name = "DataGridViewTextBoxColumn2"
        dgtCNIF.ReadOnly = True
        dgtCNIF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtCNIF.Width = 15
        '
        'Label20
        '
        Label20.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label20.Location = New System.Drawing.Point(242, 0)
        Label20.Name = "Label2"
        Label20.Size = New System.Drawing.Size(51, 21)
        Label20.TabIndex = 0
        Label20.Text = "<=20"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Label21.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label21.Location = New System.Drawing.Point(842, 0)
        Label21.Name = "Label6"
        Label21.Size = New System.Drawing.Size(59, 21)
        Label21.TabIndex = 0
        Label21.Text = "TOTAL"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Label22.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label22.Location = New System.Drawing.Point(292, 0)
        Label22.Name = "Label3"
        Label22.Size = New System.Drawing.Size(51, 21)
        Label22.TabIndex = 0
        Label22.Text = "20-24"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label24.Location = New System.Drawing.Point(342, 0)
        Label24.Name = "Label4"
        Label24.Size = New System.Drawing.Size(51, 21)
        Label24.TabIndex = 0
        Label24.Text = "25-29"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(392, 0)
        Label1.Name = "Label5"
        Label1.Size = New System.Drawing.Size(51, 21)
        Label1.TabIndex = 0
        Label1.Text = "30-34"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(442, 0)
        Label2.Name = "Label7"
        Label2.Size = New System.Drawing.Size(51, 21)
        Label2.TabIndex = 0
        Label2.Text = "35-39"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(492, 0)
        Label4.Name = "Label8"
        Label4.Size = New System.Drawing.Size(51, 21)
        Label4.TabIndex = 0
        Label4.Text = "40-44"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(542, 0)
        Label5.Name = "Label9"
        Label5.Size = New System.Drawing.Size(51, 21)
        Label5.TabIndex = 0
        Label5.Text = "45-49"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Label6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(592, 0)
        Label6.Name = "Label10"
        Label6.Size = New System.Drawing.Size(51, 21)
        Label6.TabIndex = 0
        Label6.Text = "50-54"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Label7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(642, 0)
        Label7.Name = "Label11"
        Label7.Size = New System.Drawing.Size(51, 21)
        Label7.TabIndex = 0
        Label7.Text = "55-59"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(692, 0)
        Label8.Name = "Label12"
        Label8.Size = New System.Drawing.Size(51, 21)
        Label8.TabIndex = 0
        Label8.Text = "60-64"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(742, 0)
        Label9.Name = "Label13"
        Label9.Size = New System.Drawing.Size(51, 21)
        Label9.TabIndex = 0
        Label9.Text = "65-69"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(792, 0)
        Label10.Name = "Label14"
        Label10.Size = New System.Drawing.Size(51, 21)
        Label10.TabIndex = 0
        Label10.Text = ">=70"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        dgStyleHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        dgStyleHeader.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = dgStyleHeader
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPessoal.ColumnHeadersHeight = 32
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCargo, Me.dgtMenos20M, Me.dgtMenos20F, Me.dgt2024M, Me.dgt2024F, Me.dgt2529, Me.dgt2529F, Me.dgt3034M, Me.dgt3034F, Me.dgt3539M, Me.dgt3539F, Me.dgt4044M, Me.dgt4044F, Me.dgt4549M, Me.dgt4549F, Me.dgt5054M, Me.dgt5054F, Me.dgt5559M, Me.dgt5559F, Me.dgt6064M, Me.dgt6064F, Me.dgt6569M, Me.dgt6569F, Me.dgtMais70M, Me.dgtMais70F, Me.dgtTotalM, Me.dgtTotalF, Me.dgtTotal, dgtCNIF})
        Me.DGPessoal.Location = New System.Drawing.Point(0, 20)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = True
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle2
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
        dgStyleCargo.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dgStyleCargo.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCargo.DefaultCellStyle = dgStyleCargo
        Me.dgtCargo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargo.HeaderText = "Cargo / Carreira / Grupo"
        Me.dgtCargo.Name = "dgtCargo"
        Me.dgtCargo.ReadOnly = True
        Me.dgtCargo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargo.Width = 240
        '
        'dgtMenos20M
        '
        Me.dgtMenos20M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyleMenos20M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyleMenos20M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMenos20M.DefaultCellStyle = dgStyleMenos20M
        Me.dgtMenos20M.HeaderText = "M"
        Me.dgtMenos20M.Name = "dgtMenos20M"
        Me.dgtMenos20M.ReadOnly = True
        Me.dgtMenos20M.Width = 25
        '
        'dgtMenos20F
        '
        Me.dgtMenos20F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyleMenos20F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyleMenos20F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMenos20F.DefaultCellStyle = dgStyleMenos20F
        Me.dgtMenos20F.HeaderText = "F"
        Me.dgtMenos20F.Name = "dgtMenos20F"
        Me.dgtMenos20F.ReadOnly = True
        Me.dgtMenos20F.Width = 25
        '
        'dgt2024M
        '
        Me.dgt2024M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle2024M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle2024M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt2024M.DefaultCellStyle = dgStyle2024M
        Me.dgt2024M.HeaderText = "M"
        Me.dgt2024M.Name = "dgt2024M"
        Me.dgt2024M.ReadOnly = True
        Me.dgt2024M.Width = 25
        '
        'dgt2024F
        '
        Me.dgt2024F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle2024F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle2024F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt2024F.DefaultCellStyle = dgStyle2024F
        Me.dgt2024F.HeaderText = "F"
        Me.dgt2024F.Name = "dgt2024F"
        Me.dgt2024F.ReadOnly = True
        Me.dgt2024F.Width = 25
        '
        'dgt2529
        '
        Me.dgt2529.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle2529.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle2529.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt2529.DefaultCellStyle = dgStyle2529
        Me.dgt2529.HeaderText = "M"
        Me.dgt2529.Name = "dgt2529"
        Me.dgt2529.ReadOnly = True
        Me.dgt2529.Width = 25
        '
        'dgt2529F
        '
        Me.dgt2529F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle2529F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle2529F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt2529F.DefaultCellStyle = dgStyle2529F
        Me.dgt2529F.HeaderText = "F"
        Me.dgt2529F.Name = "dgt2529F"
        Me.dgt2529F.ReadOnly = True
        Me.dgt2529F.Width = 25
        '
        'dgt3034M
        '
        Me.dgt3034M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle3034M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle3034M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3034M.DefaultCellStyle = dgStyle3034M
        Me.dgt3034M.HeaderText = "M"
        Me.dgt3034M.Name = "dgt3034M"
        Me.dgt3034M.ReadOnly = True
        Me.dgt3034M.Width = 25
        '
        'dgt3034F
        '
        Me.dgt3034F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle3034F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle3034F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3034F.DefaultCellStyle = dgStyle3034F
        Me.dgt3034F.HeaderText = "F"
        Me.dgt3034F.Name = "dgt3034F"
        Me.dgt3034F.ReadOnly = True
        Me.dgt3034F.Width = 25
        '
        'dgt3539M
        '
        Me.dgt3539M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle3539M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle3539M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3539M.DefaultCellStyle = dgStyle3539M
        Me.dgt3539M.HeaderText = "M"
        Me.dgt3539M.Name = "dgt3539M"
        Me.dgt3539M.ReadOnly = True
        Me.dgt3539M.Width = 25
        '
        'dgt3539F
        '
        Me.dgt3539F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle3539F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle3539F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3539F.DefaultCellStyle = dgStyle3539F
        Me.dgt3539F.HeaderText = "F"
        Me.dgt3539F.Name = "dgt3539F"
        Me.dgt3539F.ReadOnly = True
        Me.dgt3539F.Width = 25
        '
        'dgt4044M
        '
        Me.dgt4044M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle4044M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle4044M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4044M.DefaultCellStyle = dgStyle4044M
        Me.dgt4044M.HeaderText = "M"
        Me.dgt4044M.Name = "dgt4044M"
        Me.dgt4044M.ReadOnly = True
        Me.dgt4044M.Width = 25
        '
        'dgt4044F
        '
        Me.dgt4044F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle4044F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle4044F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4044F.DefaultCellStyle = dgStyle4044F
        Me.dgt4044F.HeaderText = "F"
        Me.dgt4044F.Name = "dgt4044F"
        Me.dgt4044F.ReadOnly = True
        Me.dgt4044F.Width = 25
        '
        'dgt4549M
        '
        Me.dgt4549M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle4549M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle4549M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4549M.DefaultCellStyle = dgStyle4549M
        Me.dgt4549M.HeaderText = "M"
        Me.dgt4549M.Name = "dgt4549M"
        Me.dgt4549M.ReadOnly = True
        Me.dgt4549M.Width = 25
        '
        'dgt4549F
        '
        Me.dgt4549F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle4549F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle4549F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4549F.DefaultCellStyle = dgStyle4549F
        Me.dgt4549F.HeaderText = "F"
        Me.dgt4549F.Name = "dgt4549F"
        Me.dgt4549F.ReadOnly = True
        Me.dgt4549F.Width = 25
        '
        'dgt5054M
        '
        Me.dgt5054M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle5054M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle5054M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5054M.DefaultCellStyle = dgStyle5054M
        Me.dgt5054M.HeaderText = "M"
        Me.dgt5054M.Name = "dgt5054M"
        Me.dgt5054M.ReadOnly = True
        Me.dgt5054M.Width = 25
        '
        'dgt5054F
        '
        Me.dgt5054F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle5054F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle5054F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5054F.DefaultCellStyle = dgStyle5054F
        Me.dgt5054F.HeaderText = "F"
        Me.dgt5054F.Name = "dgt5054F"
        Me.dgt5054F.ReadOnly = True
        Me.dgt5054F.Width = 25
        '
        'dgt5559M
        '
        Me.dgt5559M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle5559M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle5559M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5559M.DefaultCellStyle = dgStyle5559M
        Me.dgt5559M.HeaderText = "M"
        Me.dgt5559M.Name = "dgt5559M"
        Me.dgt5559M.ReadOnly = True
        Me.dgt5559M.Width = 25
        '
        'dgt5559F
        '
        Me.dgt5559F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle5559F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle5559F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5559F.DefaultCellStyle = dgStyle5559F
        Me.dgt5559F.HeaderText = "F"
        Me.dgt5559F.Name = "dgt5559F"
        Me.dgt5559F.ReadOnly = True
        Me.dgt5559F.Width = 25
        '
        'dgt6064M
        '
        Me.dgt6064M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyle6064M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle6064M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6064M.DefaultCellStyle = dgStyle6064M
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
        dgStyle6064F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle6064F.Format = "0"
        dgStyle6064F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6064F.DefaultCellStyle = dgStyle6064F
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
        dgStyle6569M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle6569M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6569M.DefaultCellStyle = dgStyle6569M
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
        dgStyle6569F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyle6569F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6569F.DefaultCellStyle = dgStyle6569F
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
        dgStyleMais70M.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyleMais70M.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMais70M.DefaultCellStyle = dgStyleMais70M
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
        dgStyleMais70F.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyleMais70F.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgStyleMais70F.NullValue = Nothing
        Me.dgtMais70F.DefaultCellStyle = dgStyleMais70F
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
        dgStyleTotalM.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyleTotalM.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalM.DefaultCellStyle = dgStyleTotalM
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
        dgStyleTotalF.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyleTotalF.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgStyleTotalF.NullValue = Nothing
        Me.dgtTotalF.DefaultCellStyle = dgStyleTotalF
        Me.dgtTotalF.HeaderText = "F"
        Me.dgtTotalF.Name = "dgtTotalF"
        Me.dgtTotalF.ReadOnly = True
        Me.dgtTotalF.Width = 30
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        dgStyleTotal.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dgStyleTotal.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgStyleTotal.NullValue = Nothing
        Me.dgtTotal.DefaultCellStyle = dgStyleTotal
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Width = 35
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.Controls.Add(Label10)
        Me.Panel6.Controls.Add(Label9)
        Me.Panel6.Controls.Add(Label8)
        Me.Panel6.Controls.Add(Label7)
        Me.Panel6.Controls.Add(Label6)
        Me.Panel6.Controls.Add(Label5)
        Me.Panel6.Controls.Add(Label4)
        Me.Panel6.Controls.Add(Label2)
        Me.Panel6.Controls.Add(Label1)
        Me.Panel6.Controls.Add(Label24)
        Me.Panel6.Controls.Add(Label22)
        Me.Panel6.Controls.Add(Label21)
        Me.Panel6.Controls.Add(Label20)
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
        Me.btExcel.Location = New System.Drawing.Point(0, -1)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(946, 294)
        Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt6064M As Gizmox.WebGUI.Forms.MaskedTextBox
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
    Friend WithEvents txt6569F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt6569M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt6064F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMais70M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtTotalF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMais70F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgt5559M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt5559F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt5559M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt5559F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgtMenos20M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMenos20F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt2024M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt2024F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents txtMenos20M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMenos20F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt2024M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt2024F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt2529M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt2529F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt3034M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt3034F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt3539M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt3539F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt4044M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt4044F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt4549M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt4549F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt5054M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt5054F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button

End Class
