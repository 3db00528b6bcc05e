<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabBalSocQ3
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.txtMenos5M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtMenos5F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt59M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt59F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt1014M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt1014F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt1519M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt1519F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt2024M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt2024F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt2529M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt2529F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotal = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalF = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtTotalM = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtMais4F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt3539F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtMais40M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt3539M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt3034F = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txt3034M = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView
        Me.dgtCargo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt3034M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt3034F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt3539M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt3539F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt4044M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt4044F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt4549M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt4549F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt5054M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt5054F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt5559M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt5559F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt6064M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt6064F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt6569M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgt6569F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtMais70M = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtMais70F = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTotalM = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTotalF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel
        Me.btExcel = New Gizmox.WebGUI.Forms.Button
        Panel1 = New Gizmox.WebGUI.Forms.Panel
        Label1 = New Gizmox.WebGUI.Forms.Label
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Label6 = New Gizmox.WebGUI.Forms.Label
        Label5 = New Gizmox.WebGUI.Forms.Label
        Label7 = New Gizmox.WebGUI.Forms.Label
        Label8 = New Gizmox.WebGUI.Forms.Label
        Label9 = New Gizmox.WebGUI.Forms.Label
        Label10 = New Gizmox.WebGUI.Forms.Label
        Label11 = New Gizmox.WebGUI.Forms.Label
        Label12 = New Gizmox.WebGUI.Forms.Label
        Label13 = New Gizmox.WebGUI.Forms.Label
        Label14 = New Gizmox.WebGUI.Forms.Label
        Panel1.SuspendLayout()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Panel1.Controls.Add(Me.btExcel)
        Panel1.Controls.Add(Me.txtMenos5M)
        Panel1.Controls.Add(Me.txtMenos5F)
        Panel1.Controls.Add(Me.txt59M)
        Panel1.Controls.Add(Me.txt59F)
        Panel1.Controls.Add(Me.txt1014M)
        Panel1.Controls.Add(Me.txt1014F)
        Panel1.Controls.Add(Me.txt1519M)
        Panel1.Controls.Add(Me.txt1519F)
        Panel1.Controls.Add(Me.txt2024M)
        Panel1.Controls.Add(Me.txt2024F)
        Panel1.Controls.Add(Me.txt2529M)
        Panel1.Controls.Add(Me.txt2529F)
        Panel1.Controls.Add(Me.txtTotal)
        Panel1.Controls.Add(Me.txtTotalF)
        Panel1.Controls.Add(Me.txtTotalM)
        Panel1.Controls.Add(Me.txtMais4F)
        Panel1.Controls.Add(Me.txt3539F)
        Panel1.Controls.Add(Me.txtMais40M)
        Panel1.Controls.Add(Me.txt3539M)
        Panel1.Controls.Add(Me.txt3034F)
        Panel1.Controls.Add(Me.txt3034M)
        Panel1.Controls.Add(Label1)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel1.Location = New System.Drawing.Point(0, 270)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(946, 24)
        Panel1.TabIndex = 0
        '
        'txtMenos5M
        '
        Me.txtMenos5M.AllowDrag = False
        Me.txtMenos5M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMenos5M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txtMenos5M.CustomStyle = "Masked"
        Me.txtMenos5M.Enabled = False
        Me.txtMenos5M.ForeColor = System.Drawing.Color.DimGray
        Me.txtMenos5M.Location = New System.Drawing.Point(389, 3)
        Me.txtMenos5M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMenos5M.Name = "txtMenos5M"
        Me.txtMenos5M.ReadOnly = True
        Me.txtMenos5M.Size = New System.Drawing.Size(25, 20)
        Me.txtMenos5M.TabIndex = 1
        Me.txtMenos5M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtMenos5F
        '
        Me.txtMenos5F.AllowDrag = False
        Me.txtMenos5F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMenos5F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txtMenos5F.CustomStyle = "Masked"
        Me.txtMenos5F.Enabled = False
        Me.txtMenos5F.ForeColor = System.Drawing.Color.DimGray
        Me.txtMenos5F.Location = New System.Drawing.Point(414, 3)
        Me.txtMenos5F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMenos5F.Name = "txtMenos5F"
        Me.txtMenos5F.ReadOnly = True
        Me.txtMenos5F.Size = New System.Drawing.Size(25, 20)
        Me.txtMenos5F.TabIndex = 1
        Me.txtMenos5F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt59M
        '
        Me.txt59M.AllowDrag = False
        Me.txt59M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt59M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt59M.CustomStyle = "Masked"
        Me.txt59M.Enabled = False
        Me.txt59M.ForeColor = System.Drawing.Color.DimGray
        Me.txt59M.Location = New System.Drawing.Point(439, 3)
        Me.txt59M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt59M.Name = "txt59M"
        Me.txt59M.ReadOnly = True
        Me.txt59M.Size = New System.Drawing.Size(25, 20)
        Me.txt59M.TabIndex = 1
        Me.txt59M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt59F
        '
        Me.txt59F.AllowDrag = False
        Me.txt59F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt59F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt59F.CustomStyle = "Masked"
        Me.txt59F.Enabled = False
        Me.txt59F.ForeColor = System.Drawing.Color.DimGray
        Me.txt59F.Location = New System.Drawing.Point(464, 3)
        Me.txt59F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt59F.Name = "txt59F"
        Me.txt59F.ReadOnly = True
        Me.txt59F.Size = New System.Drawing.Size(25, 20)
        Me.txt59F.TabIndex = 1
        Me.txt59F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt1014M
        '
        Me.txt1014M.AllowDrag = False
        Me.txt1014M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt1014M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt1014M.CustomStyle = "Masked"
        Me.txt1014M.Enabled = False
        Me.txt1014M.ForeColor = System.Drawing.Color.DimGray
        Me.txt1014M.Location = New System.Drawing.Point(489, 3)
        Me.txt1014M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt1014M.Name = "txt1014M"
        Me.txt1014M.ReadOnly = True
        Me.txt1014M.Size = New System.Drawing.Size(25, 20)
        Me.txt1014M.TabIndex = 1
        Me.txt1014M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt1014F
        '
        Me.txt1014F.AllowDrag = False
        Me.txt1014F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt1014F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt1014F.CustomStyle = "Masked"
        Me.txt1014F.Enabled = False
        Me.txt1014F.ForeColor = System.Drawing.Color.DimGray
        Me.txt1014F.Location = New System.Drawing.Point(514, 3)
        Me.txt1014F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt1014F.Name = "txt1014F"
        Me.txt1014F.ReadOnly = True
        Me.txt1014F.Size = New System.Drawing.Size(25, 20)
        Me.txt1014F.TabIndex = 1
        Me.txt1014F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt1519M
        '
        Me.txt1519M.AllowDrag = False
        Me.txt1519M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt1519M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt1519M.CustomStyle = "Masked"
        Me.txt1519M.Enabled = False
        Me.txt1519M.ForeColor = System.Drawing.Color.DimGray
        Me.txt1519M.Location = New System.Drawing.Point(539, 3)
        Me.txt1519M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt1519M.Name = "txt1519M"
        Me.txt1519M.ReadOnly = True
        Me.txt1519M.Size = New System.Drawing.Size(25, 20)
        Me.txt1519M.TabIndex = 1
        Me.txt1519M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt1519F
        '
        Me.txt1519F.AllowDrag = False
        Me.txt1519F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt1519F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt1519F.CustomStyle = "Masked"
        Me.txt1519F.Enabled = False
        Me.txt1519F.ForeColor = System.Drawing.Color.DimGray
        Me.txt1519F.Location = New System.Drawing.Point(564, 3)
        Me.txt1519F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt1519F.Name = "txt1519F"
        Me.txt1519F.ReadOnly = True
        Me.txt1519F.Size = New System.Drawing.Size(25, 20)
        Me.txt1519F.TabIndex = 1
        Me.txt1519F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt2024M
        '
        Me.txt2024M.AllowDrag = False
        Me.txt2024M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2024M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt2024M.CustomStyle = "Masked"
        Me.txt2024M.Enabled = False
        Me.txt2024M.ForeColor = System.Drawing.Color.DimGray
        Me.txt2024M.Location = New System.Drawing.Point(589, 3)
        Me.txt2024M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2024M.Name = "txt2024M"
        Me.txt2024M.ReadOnly = True
        Me.txt2024M.Size = New System.Drawing.Size(25, 20)
        Me.txt2024M.TabIndex = 1
        Me.txt2024M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt2024F
        '
        Me.txt2024F.AllowDrag = False
        Me.txt2024F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2024F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt2024F.CustomStyle = "Masked"
        Me.txt2024F.Enabled = False
        Me.txt2024F.ForeColor = System.Drawing.Color.DimGray
        Me.txt2024F.Location = New System.Drawing.Point(614, 3)
        Me.txt2024F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2024F.Name = "txt2024F"
        Me.txt2024F.ReadOnly = True
        Me.txt2024F.Size = New System.Drawing.Size(25, 20)
        Me.txt2024F.TabIndex = 1
        Me.txt2024F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt2529M
        '
        Me.txt2529M.AllowDrag = False
        Me.txt2529M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2529M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt2529M.CustomStyle = "Masked"
        Me.txt2529M.Enabled = False
        Me.txt2529M.ForeColor = System.Drawing.Color.DimGray
        Me.txt2529M.Location = New System.Drawing.Point(639, 3)
        Me.txt2529M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2529M.Name = "txt2529M"
        Me.txt2529M.ReadOnly = True
        Me.txt2529M.Size = New System.Drawing.Size(25, 20)
        Me.txt2529M.TabIndex = 1
        Me.txt2529M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt2529F
        '
        Me.txt2529F.AllowDrag = False
        Me.txt2529F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt2529F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt2529F.CustomStyle = "Masked"
        Me.txt2529F.Enabled = False
        Me.txt2529F.ForeColor = System.Drawing.Color.DimGray
        Me.txt2529F.Location = New System.Drawing.Point(664, 3)
        Me.txt2529F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt2529F.Name = "txt2529F"
        Me.txt2529F.ReadOnly = True
        Me.txt2529F.Size = New System.Drawing.Size(25, 20)
        Me.txt2529F.TabIndex = 1
        Me.txt2529F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotal
        '
        Me.txtTotal.AllowDrag = False
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txtTotal.CustomStyle = "Masked"
        Me.txtTotal.Enabled = False
        Me.txtTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal.Location = New System.Drawing.Point(899, 3)
        Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(35, 20)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalF
        '
        Me.txtTotalF.AllowDrag = False
        Me.txtTotalF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txtTotalF.CustomStyle = "Masked"
        Me.txtTotalF.Enabled = False
        Me.txtTotalF.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalF.Location = New System.Drawing.Point(869, 3)
        Me.txtTotalF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalF.Name = "txtTotalF"
        Me.txtTotalF.ReadOnly = True
        Me.txtTotalF.Size = New System.Drawing.Size(30, 20)
        Me.txtTotalF.TabIndex = 1
        Me.txtTotalF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalM
        '
        Me.txtTotalM.AllowDrag = False
        Me.txtTotalM.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalM.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txtTotalM.CustomStyle = "Masked"
        Me.txtTotalM.Enabled = False
        Me.txtTotalM.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalM.Location = New System.Drawing.Point(839, 3)
        Me.txtTotalM.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotalM.Name = "txtTotalM"
        Me.txtTotalM.ReadOnly = True
        Me.txtTotalM.Size = New System.Drawing.Size(30, 20)
        Me.txtTotalM.TabIndex = 1
        Me.txtTotalM.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtMais4F
        '
        Me.txtMais4F.AllowDrag = False
        Me.txtMais4F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMais4F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txtMais4F.CustomStyle = "Masked"
        Me.txtMais4F.Enabled = False
        Me.txtMais4F.ForeColor = System.Drawing.Color.DimGray
        Me.txtMais4F.Location = New System.Drawing.Point(814, 3)
        Me.txtMais4F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMais4F.Name = "txtMais4F"
        Me.txtMais4F.ReadOnly = True
        Me.txtMais4F.Size = New System.Drawing.Size(25, 20)
        Me.txtMais4F.TabIndex = 1
        Me.txtMais4F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt3539F
        '
        Me.txt3539F.AllowDrag = False
        Me.txt3539F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3539F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt3539F.CustomStyle = "Masked"
        Me.txt3539F.Enabled = False
        Me.txt3539F.ForeColor = System.Drawing.Color.DimGray
        Me.txt3539F.Location = New System.Drawing.Point(764, 3)
        Me.txt3539F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3539F.Name = "txt3539F"
        Me.txt3539F.ReadOnly = True
        Me.txt3539F.Size = New System.Drawing.Size(25, 20)
        Me.txt3539F.TabIndex = 1
        Me.txt3539F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtMais40M
        '
        Me.txtMais40M.AllowDrag = False
        Me.txtMais40M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMais40M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txtMais40M.CustomStyle = "Masked"
        Me.txtMais40M.Enabled = False
        Me.txtMais40M.ForeColor = System.Drawing.Color.DimGray
        Me.txtMais40M.Location = New System.Drawing.Point(789, 3)
        Me.txtMais40M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMais40M.Name = "txtMais40M"
        Me.txtMais40M.ReadOnly = True
        Me.txtMais40M.Size = New System.Drawing.Size(25, 20)
        Me.txtMais40M.TabIndex = 1
        Me.txtMais40M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt3539M
        '
        Me.txt3539M.AllowDrag = False
        Me.txt3539M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3539M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt3539M.CustomStyle = "Masked"
        Me.txt3539M.Enabled = False
        Me.txt3539M.ForeColor = System.Drawing.Color.DimGray
        Me.txt3539M.Location = New System.Drawing.Point(739, 3)
        Me.txt3539M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3539M.Name = "txt3539M"
        Me.txt3539M.ReadOnly = True
        Me.txt3539M.Size = New System.Drawing.Size(25, 20)
        Me.txt3539M.TabIndex = 1
        Me.txt3539M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt3034F
        '
        Me.txt3034F.AllowDrag = False
        Me.txt3034F.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3034F.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt3034F.CustomStyle = "Masked"
        Me.txt3034F.Enabled = False
        Me.txt3034F.ForeColor = System.Drawing.Color.DimGray
        Me.txt3034F.Location = New System.Drawing.Point(714, 3)
        Me.txt3034F.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3034F.Name = "txt3034F"
        Me.txt3034F.ReadOnly = True
        Me.txt3034F.Size = New System.Drawing.Size(25, 20)
        Me.txt3034F.TabIndex = 1
        Me.txt3034F.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txt3034M
        '
        Me.txt3034M.AllowDrag = False
        Me.txt3034M.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txt3034M.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Me.txt3034M.CustomStyle = "Masked"
        Me.txt3034M.Enabled = False
        Me.txt3034M.ForeColor = System.Drawing.Color.DimGray
        Me.txt3034M.Location = New System.Drawing.Point(689, 3)
        Me.txt3034M.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txt3034M.Name = "txt3034M"
        Me.txt3034M.ReadOnly = True
        Me.txt3034M.Size = New System.Drawing.Size(25, 20)
        Me.txt3034M.TabIndex = 1
        Me.txt3034M.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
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
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 15
        '
        'Label6
        '
        Label6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(842, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(59, 21)
        Label6.TabIndex = 0
        Label6.Text = "TOTAL"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(392, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(51, 21)
        Label5.TabIndex = 0
        Label5.Text = "< 5"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Label7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(442, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(51, 21)
        Label7.TabIndex = 0
        Label7.Text = "5 - 9"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label8.Location = New System.Drawing.Point(492, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(51, 21)
        Label8.TabIndex = 0
        Label8.Text = "10 - 14"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label9.Location = New System.Drawing.Point(542, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(51, 21)
        Label9.TabIndex = 0
        Label9.Text = "15 - 19"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label10.Location = New System.Drawing.Point(592, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(51, 21)
        Label10.TabIndex = 0
        Label10.Text = "20 - 24"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(642, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(51, 21)
        Label11.TabIndex = 0
        Label11.Text = "25 - 29"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Label12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(692, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(51, 21)
        Label12.TabIndex = 0
        Label12.Text = "30 - 34"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(742, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(51, 21)
        Label13.TabIndex = 0
        Label13.Text = "35 - 39"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Label14.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label14.Location = New System.Drawing.Point(792, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(51, 21)
        Label14.TabIndex = 0
        Label14.Text = ">= 40"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPessoal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGPessoal.ColumnHeadersHeight = 32
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCargo, Me.dgt3034M, Me.dgt3034F, Me.dgt3539M, Me.dgt3539F, Me.dgt4044M, Me.dgt4044F, Me.dgt4549M, Me.dgt4549F, Me.dgt5054M, Me.dgt5054F, Me.dgt5559M, Me.dgt5559F, Me.dgt6064M, Me.dgt6064F, Me.dgt6569M, Me.dgt6569F, Me.dgtMais70M, Me.dgtMais70F, Me.dgtTotalM, Me.dgtTotalF, Me.dgtTotal, DataGridViewTextBoxColumn1})
        Me.DGPessoal.Location = New System.Drawing.Point(0, 20)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = True
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGPessoal.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGPessoal.Size = New System.Drawing.Size(946, 249)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtCargo
        '
        Me.dgtCargo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCargo.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtCargo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargo.HeaderText = "Cargo / Carreira / Grupo"
        Me.dgtCargo.Name = "dgtCargo"
        Me.dgtCargo.ReadOnly = True
        Me.dgtCargo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargo.Width = 390
        '
        'dgt3034M
        '
        Me.dgt3034M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3034M.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgt3034M.HeaderText = "M"
        Me.dgt3034M.Name = "dgt3034M"
        Me.dgt3034M.ReadOnly = True
        Me.dgt3034M.Width = 25
        '
        'dgt3034F
        '
        Me.dgt3034F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3034F.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgt3034F.HeaderText = "F"
        Me.dgt3034F.Name = "dgt3034F"
        Me.dgt3034F.ReadOnly = True
        Me.dgt3034F.Width = 25
        '
        'dgt3539M
        '
        Me.dgt3539M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3539M.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgt3539M.HeaderText = "M"
        Me.dgt3539M.Name = "dgt3539M"
        Me.dgt3539M.ReadOnly = True
        Me.dgt3539M.Width = 25
        '
        'dgt3539F
        '
        Me.dgt3539F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt3539F.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgt3539F.HeaderText = "F"
        Me.dgt3539F.Name = "dgt3539F"
        Me.dgt3539F.ReadOnly = True
        Me.dgt3539F.Width = 25
        '
        'dgt4044M
        '
        Me.dgt4044M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4044M.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgt4044M.HeaderText = "M"
        Me.dgt4044M.Name = "dgt4044M"
        Me.dgt4044M.ReadOnly = True
        Me.dgt4044M.Width = 25
        '
        'dgt4044F
        '
        Me.dgt4044F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4044F.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgt4044F.HeaderText = "F"
        Me.dgt4044F.Name = "dgt4044F"
        Me.dgt4044F.ReadOnly = True
        Me.dgt4044F.Width = 25
        '
        'dgt4549M
        '
        Me.dgt4549M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4549M.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgt4549M.HeaderText = "M"
        Me.dgt4549M.Name = "dgt4549M"
        Me.dgt4549M.ReadOnly = True
        Me.dgt4549M.Width = 25
        '
        'dgt4549F
        '
        Me.dgt4549F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt4549F.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgt4549F.HeaderText = "F"
        Me.dgt4549F.Name = "dgt4549F"
        Me.dgt4549F.ReadOnly = True
        Me.dgt4549F.Width = 25
        '
        'dgt5054M
        '
        Me.dgt5054M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5054M.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgt5054M.HeaderText = "M"
        Me.dgt5054M.Name = "dgt5054M"
        Me.dgt5054M.ReadOnly = True
        Me.dgt5054M.Width = 25
        '
        'dgt5054F
        '
        Me.dgt5054F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5054F.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgt5054F.HeaderText = "F"
        Me.dgt5054F.Name = "dgt5054F"
        Me.dgt5054F.ReadOnly = True
        Me.dgt5054F.Width = 25
        '
        'dgt5559M
        '
        Me.dgt5559M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5559M.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgt5559M.HeaderText = "M"
        Me.dgt5559M.Name = "dgt5559M"
        Me.dgt5559M.ReadOnly = True
        Me.dgt5559M.Width = 25
        '
        'dgt5559F
        '
        Me.dgt5559F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt5559F.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgt5559F.HeaderText = "F"
        Me.dgt5559F.Name = "dgt5559F"
        Me.dgt5559F.ReadOnly = True
        Me.dgt5559F.Width = 25
        '
        'dgt6064M
        '
        Me.dgt6064M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6064M.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgt6064M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6064M.HeaderText = "M"
        Me.dgt6064M.Name = "dgt6064M"
        Me.dgt6064M.ReadOnly = True
        Me.dgt6064M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6064M.Width = 25
        '
        'dgt6064F
        '
        Me.dgt6064F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "0"
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6064F.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgt6064F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6064F.HeaderText = "F"
        Me.dgt6064F.Name = "dgt6064F"
        Me.dgt6064F.ReadOnly = True
        Me.dgt6064F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6064F.Width = 25
        '
        'dgt6569M
        '
        Me.dgt6569M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6569M.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgt6569M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6569M.HeaderText = "M"
        Me.dgt6569M.Name = "dgt6569M"
        Me.dgt6569M.ReadOnly = True
        Me.dgt6569M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6569M.Width = 25
        '
        'dgt6569F
        '
        Me.dgt6569F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt6569F.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgt6569F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt6569F.HeaderText = "F"
        Me.dgt6569F.Name = "dgt6569F"
        Me.dgt6569F.ReadOnly = True
        Me.dgt6569F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt6569F.Width = 25
        '
        'dgtMais70M
        '
        Me.dgtMais70M.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMais70M.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtMais70M.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMais70M.HeaderText = "M"
        Me.dgtMais70M.Name = "dgtMais70M"
        Me.dgtMais70M.ReadOnly = True
        Me.dgtMais70M.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMais70M.Width = 25
        '
        'dgtMais70F
        '
        Me.dgtMais70F.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.NullValue = Nothing
        Me.dgtMais70F.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtMais70F.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMais70F.HeaderText = "F"
        Me.dgtMais70F.Name = "dgtMais70F"
        Me.dgtMais70F.ReadOnly = True
        Me.dgtMais70F.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtMais70F.Width = 25
        '
        'dgtTotalM
        '
        Me.dgtTotalM.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalM.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtTotalM.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalM.HeaderText = "M"
        Me.dgtTotalM.Name = "dgtTotalM"
        Me.dgtTotalM.ReadOnly = True
        Me.dgtTotalM.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalM.Width = 30
        '
        'dgtTotalF
        '
        Me.dgtTotalF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.NullValue = Nothing
        Me.dgtTotalF.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtTotalF.HeaderText = "F"
        Me.dgtTotalF.Name = "dgtTotalF"
        Me.dgtTotalF.ReadOnly = True
        Me.dgtTotalF.Width = 30
        '
        'dgtTotal
        '
        Me.dgtTotal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle25.NullValue = Nothing
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Width = 35
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.Panel6.Controls.Add(Label14)
        Me.Panel6.Controls.Add(Label13)
        Me.Panel6.Controls.Add(Label12)
        Me.Panel6.Controls.Add(Label11)
        Me.Panel6.Controls.Add(Label10)
        Me.Panel6.Controls.Add(Label9)
        Me.Panel6.Controls.Add(Label8)
        Me.Panel6.Controls.Add(Label7)
        Me.Panel6.Controls.Add(Label5)
        Me.Panel6.Controls.Add(Label6)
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
        Me.btExcel.Location = New System.Drawing.Point(3, 0)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'TabBalSocQ3
        '
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(946, 294)
        Panel1.ResumeLayout(False)
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt3034M As Gizmox.WebGUI.Forms.MaskedTextBox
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
    Friend WithEvents txt3539F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt3539M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt3034F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMais40M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtTotalF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalF As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalM As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMais4F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgt5559M As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt5559F As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt2529M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt2529F As Gizmox.WebGUI.Forms.MaskedTextBox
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
    Friend WithEvents txtMenos5M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtMenos5F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt59M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt59F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt1014M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt1014F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt1519M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt1519F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt2024M As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txt2024F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
End Class
