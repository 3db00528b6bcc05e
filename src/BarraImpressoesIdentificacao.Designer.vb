<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarraImpressoesIdentificacao
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.btListagemReports = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.PE010 = New Pessoal.PE010()
        Me.PE014 = New Pessoal.PE01()
        Me.PE021 = New Pessoal.PE02()
        Me.PE031 = New Pessoal.PE03()
        Me.PE041 = New Pessoal.PE04()
        Me.PE201 = New Pessoal.PE20()
        Me.PE051 = New Pessoal.PE05()
        Me.PE141 = New Pessoal.PE14()
        Me.PE061 = New Pessoal.PE06()
        Me.PE071 = New Pessoal.PE07()
        Me.PE011 = New Pessoal.PE01()
        Me.PE013 = New Pessoal.PE01()
        Me.PE023 = New Pessoal.PE02()
        Me.PE032 = New Pessoal.PE03()
        Me.PE042 = New Pessoal.PE04()
        Me.PE202 = New Pessoal.PE20()
        Me.PE052 = New Pessoal.PE05()
        Me.PE142 = New Pessoal.PE14()
        Me.PE062 = New Pessoal.PE06()
        Me.PE072 = New Pessoal.PE07()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.PE081 = New Pessoal.PE08()
        Me.PE091 = New Pessoal.PE09()
        Me.PE0111 = New Pessoal.PE011()
        Me.PE0121 = New Pessoal.PE012()
        Me.PE0131 = New Pessoal.PE013()
        Me.PE0151 = New Pessoal.PE015()
        Me.PE0161 = New Pessoal.PE016()
        Me.PE032f1 = New Pessoal.PE32f()
        Me.PE0441 = New Pessoal.PE044()
        Me.PE0451 = New Pessoal.PE045()
        Me.PE0461 = New Pessoal.PE046()
        Me.PE0481 = New Pessoal.PE048()
        Me.PE0491 = New Pessoal.PE049()
        Me.PE0771 = New Pessoal.PE077()
        Me.PE0851 = New Pessoal.PE085()
        Me.PE0861 = New Pessoal.PE086()
        Me.PE0881 = New Pessoal.PE088()
        Me.PE0921 = New Pessoal.PE092()
        Me.PE0941 = New Pessoal.PE094()
        Me.PE0951 = New Pessoal.PE095()
        Me.PE0961 = New Pessoal.PE096()
        Me.PE0991 = New Pessoal.PE099()
        Me.PE1001 = New Pessoal.PE100()
        Me.PEDCex1 = New Pessoal.PEDCex()
        Me.PEListFaltasex1 = New Pessoal.PEListFaltasex()
        Me.PE0171 = New Pessoal.PE017()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btListagemReports
        '
        Me.btListagemReports.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btListagemReports.BackColor = System.Drawing.Color.White
        Me.btListagemReports.CustomTemplate = "BtImprime_Style"
        Me.btListagemReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemReports.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemReports.Location = New System.Drawing.Point(1031, 0)
        Me.btListagemReports.Name = "btListagemReports"
        Me.btListagemReports.Size = New System.Drawing.Size(23, 25)
        Me.btListagemReports.TabIndex = 1
        Me.btListagemReports.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btListagemReports, "Ver Listagem de Relatórios")
        '
        'PE010
        '
        Me.PE010.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE010.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.PE010.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        Me.PE010.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.PE010.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE010.Location = New System.Drawing.Point(360, 0)
        Me.PE010.Name = "PE010"
        Me.PE010.Size = New System.Drawing.Size(40, 26)
        Me.PE010.TabIndex = 0
        '
        'PE014
        '
        Me.PE014.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE014.Location = New System.Drawing.Point(0, 0)
        Me.PE014.Name = "PE012"
        Me.PE014.Size = New System.Drawing.Size(40, 26)
        Me.PE014.TabIndex = 0
        Me.PE014.Text = "SLE01"
        '
        'PE021
        '
        Me.PE021.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE021.Location = New System.Drawing.Point(40, 0)
        Me.PE021.Name = "PE022"
        Me.PE021.Size = New System.Drawing.Size(40, 26)
        Me.PE021.TabIndex = 0
        '
        'PE031
        '
        Me.PE031.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE031.Location = New System.Drawing.Point(80, 0)
        Me.PE031.Name = "PE031"
        Me.PE031.Size = New System.Drawing.Size(40, 26)
        Me.PE031.TabIndex = 1
        '
        'PE041
        '
        Me.PE041.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE041.Location = New System.Drawing.Point(120, 0)
        Me.PE041.Name = "PE041"
        Me.PE041.Size = New System.Drawing.Size(40, 26)
        Me.PE041.TabIndex = 0
        '
        'PE201
        '
        Me.PE201.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE201.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE201.Location = New System.Drawing.Point(680, 0)
        Me.PE201.Name = "PE201"
        Me.PE201.Size = New System.Drawing.Size(40, 26)
        Me.PE201.TabIndex = 0
        '
        'PE051
        '
        Me.PE051.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE051.Location = New System.Drawing.Point(160, 0)
        Me.PE051.Name = "PE051"
        Me.PE051.Size = New System.Drawing.Size(40, 26)
        Me.PE051.TabIndex = 0
        '
        'PE141
        '
        Me.PE141.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE141.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE141.Location = New System.Drawing.Point(520, 0)
        Me.PE141.Name = "PE141"
        Me.PE141.Size = New System.Drawing.Size(40, 26)
        Me.PE141.TabIndex = 0
        '
        'PE061
        '
        Me.PE061.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE061.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE061.Location = New System.Drawing.Point(200, 0)
        Me.PE061.Name = "PE061"
        Me.PE061.Size = New System.Drawing.Size(40, 26)
        Me.PE061.TabIndex = 0
        '
        'PE071
        '
        Me.PE071.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE071.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE071.Location = New System.Drawing.Point(240, 0)
        Me.PE071.Name = "PE071"
        Me.PE071.Size = New System.Drawing.Size(40, 26)
        Me.PE071.TabIndex = 0
        '
        'PE011
        '
        Me.PE011.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE011.Location = New System.Drawing.Point(480, -2)
        Me.PE011.Name = "PE011"
        Me.PE011.Size = New System.Drawing.Size(40, 26)
        Me.PE011.TabIndex = 0
        Me.PE011.Text = "SLE01"
        '
        'PE013
        '
        Me.PE013.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE013.Location = New System.Drawing.Point(452, -1)
        Me.PE013.Name = "PE012"
        Me.PE013.Size = New System.Drawing.Size(40, 26)
        Me.PE013.TabIndex = 0
        Me.PE013.Text = "SLE01"
        '
        'PE023
        '
        Me.PE023.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE023.Location = New System.Drawing.Point(492, -1)
        Me.PE023.Name = "PE022"
        Me.PE023.Size = New System.Drawing.Size(40, 26)
        Me.PE023.TabIndex = 0
        '
        'PE032
        '
        Me.PE032.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE032.Location = New System.Drawing.Point(532, -1)
        Me.PE032.Name = "PE031"
        Me.PE032.Size = New System.Drawing.Size(40, 26)
        Me.PE032.TabIndex = 1
        '
        'PE042
        '
        Me.PE042.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE042.Location = New System.Drawing.Point(572, -1)
        Me.PE042.Name = "PE041"
        Me.PE042.Size = New System.Drawing.Size(40, 26)
        Me.PE042.TabIndex = 0
        '
        'PE202
        '
        Me.PE202.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE202.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE202.Location = New System.Drawing.Point(812, -1)
        Me.PE202.Name = "PE201"
        Me.PE202.Size = New System.Drawing.Size(40, 26)
        Me.PE202.TabIndex = 0
        '
        'PE052
        '
        Me.PE052.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE052.Location = New System.Drawing.Point(612, -1)
        Me.PE052.Name = "PE051"
        Me.PE052.Size = New System.Drawing.Size(40, 26)
        Me.PE052.TabIndex = 0
        '
        'PE142
        '
        Me.PE142.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE142.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE142.Location = New System.Drawing.Point(772, -1)
        Me.PE142.Name = "PE141"
        Me.PE142.Size = New System.Drawing.Size(40, 26)
        Me.PE142.TabIndex = 0
        '
        'PE062
        '
        Me.PE062.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE062.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE062.Location = New System.Drawing.Point(652, -1)
        Me.PE062.Name = "PE061"
        Me.PE062.Size = New System.Drawing.Size(40, 26)
        Me.PE062.TabIndex = 0
        '
        'PE072
        '
        Me.PE072.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE072.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE072.Location = New System.Drawing.Point(692, -1)
        Me.PE072.Name = "PE071"
        Me.PE072.Size = New System.Drawing.Size(40, 26)
        Me.PE072.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.PE014)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE021)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE031)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE041)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE051)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE061)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE071)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE081)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE091)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE010)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0111)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0121)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0131)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE141)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0151)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0161)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0171)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE201)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE032f1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0441)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0451)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0461)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0481)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0491)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0771)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0851)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0861)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0881)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0921)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0941)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0951)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0961)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0991)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE1001)
        Me.FlowLayoutPanel1.Controls.Add(Me.PEDCex1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PEListFaltasex1)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1031, 23)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'PE081
        '
        Me.PE081.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE081.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE081.Location = New System.Drawing.Point(280, 0)
        Me.PE081.Name = "PE081"
        Me.PE081.Size = New System.Drawing.Size(40, 26)
        Me.PE081.TabIndex = 0
        '
        'PE091
        '
        Me.PE091.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE091.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE091.Location = New System.Drawing.Point(320, 0)
        Me.PE091.Name = "PE091"
        Me.PE091.Size = New System.Drawing.Size(40, 26)
        Me.PE091.TabIndex = 0
        '
        'PE0111
        '
        Me.PE0111.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0111.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0111.Location = New System.Drawing.Point(400, 0)
        Me.PE0111.Name = "PE0111"
        Me.PE0111.Size = New System.Drawing.Size(40, 26)
        Me.PE0111.TabIndex = 0
        Me.PE0111.Text = "PE0962"
        '
        'PE0121
        '
        Me.PE0121.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0121.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0121.Location = New System.Drawing.Point(440, 0)
        Me.PE0121.Name = "PE0121"
        Me.PE0121.Size = New System.Drawing.Size(40, 26)
        Me.PE0121.TabIndex = 0
        Me.PE0121.Text = "PE0962"
        '
        'PE0131
        '
        Me.PE0131.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0131.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0131.Location = New System.Drawing.Point(480, 0)
        Me.PE0131.Name = "PE0131"
        Me.PE0131.Size = New System.Drawing.Size(40, 26)
        Me.PE0131.TabIndex = 0
        Me.PE0131.Text = "SLE01"
        '
        'PE0151
        '
        Me.PE0151.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0151.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0151.Location = New System.Drawing.Point(560, 0)
        Me.PE0151.Name = "PE0151"
        Me.PE0151.Size = New System.Drawing.Size(40, 26)
        Me.PE0151.TabIndex = 0
        '
        'PE0161
        '
        Me.PE0161.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0161.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0161.Location = New System.Drawing.Point(600, 0)
        Me.PE0161.Name = "PE0161"
        Me.PE0161.Size = New System.Drawing.Size(40, 26)
        Me.PE0161.TabIndex = 0
        '
        'PE032f1
        '
        Me.PE032f1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE032f1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE032f1.Location = New System.Drawing.Point(720, 0)
        Me.PE032f1.Name = "PE032f1"
        Me.PE032f1.Size = New System.Drawing.Size(40, 26)
        Me.PE032f1.TabIndex = 0
        Me.PE032f1.Text = "SLE01"
        '
        'PE0441
        '
        Me.PE0441.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0441.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0441.Location = New System.Drawing.Point(760, 0)
        Me.PE0441.Name = "PE0441"
        Me.PE0441.Size = New System.Drawing.Size(40, 26)
        Me.PE0441.TabIndex = 0
        Me.PE0441.Text = "SLE01"
        '
        'PE0451
        '
        Me.PE0451.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0451.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0451.Location = New System.Drawing.Point(800, 0)
        Me.PE0451.Name = "PE0451"
        Me.PE0451.Size = New System.Drawing.Size(40, 26)
        Me.PE0451.TabIndex = 0
        Me.PE0451.Text = "SLE01"
        '
        'PE0461
        '
        Me.PE0461.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0461.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0461.Location = New System.Drawing.Point(840, 0)
        Me.PE0461.Name = "PE0461"
        Me.PE0461.Size = New System.Drawing.Size(40, 26)
        Me.PE0461.TabIndex = 0
        Me.PE0461.Text = "SLE01"
        '
        'PE0481
        '
        Me.PE0481.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0481.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0481.Location = New System.Drawing.Point(880, 0)
        Me.PE0481.Name = "PE0481"
        Me.PE0481.Size = New System.Drawing.Size(40, 26)
        Me.PE0481.TabIndex = 0
        Me.PE0481.Text = "SLE01"
        '
        'PE0491
        '
        Me.PE0491.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0491.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0491.Location = New System.Drawing.Point(920, 0)
        Me.PE0491.Name = "PE0491"
        Me.PE0491.Size = New System.Drawing.Size(40, 26)
        Me.PE0491.TabIndex = 0
        Me.PE0491.Text = "SLE01"
        '
        'PE0771
        '
        Me.PE0771.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0771.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0771.Location = New System.Drawing.Point(960, 0)
        Me.PE0771.Name = "PE0771"
        Me.PE0771.Size = New System.Drawing.Size(40, 26)
        Me.PE0771.TabIndex = 0
        Me.PE0771.Text = "SLE01"
        '
        'PE0851
        '
        Me.PE0851.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0851.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0851.Location = New System.Drawing.Point(0, 26)
        Me.PE0851.Name = "PE0851"
        Me.PE0851.Size = New System.Drawing.Size(40, 26)
        Me.PE0851.TabIndex = 0
        '
        'PE0861
        '
        Me.PE0861.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0861.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0861.Location = New System.Drawing.Point(40, 26)
        Me.PE0861.Name = "PE0861"
        Me.PE0861.Size = New System.Drawing.Size(40, 26)
        Me.PE0861.TabIndex = 0
        '
        'PE0881
        '
        Me.PE0881.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0881.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0881.Location = New System.Drawing.Point(80, 26)
        Me.PE0881.Name = "PE0881"
        Me.PE0881.Size = New System.Drawing.Size(40, 26)
        Me.PE0881.TabIndex = 0
        '
        'PE0921
        '
        Me.PE0921.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0921.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0921.Location = New System.Drawing.Point(120, 26)
        Me.PE0921.Name = "PE0921"
        Me.PE0921.Size = New System.Drawing.Size(40, 26)
        Me.PE0921.TabIndex = 0
        '
        'PE0941
        '
        Me.PE0941.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0941.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0941.Location = New System.Drawing.Point(160, 26)
        Me.PE0941.Name = "PE0941"
        Me.PE0941.Size = New System.Drawing.Size(40, 26)
        Me.PE0941.TabIndex = 0
        Me.PE0941.Text = "PE0941"
        '
        'PE0951
        '
        Me.PE0951.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0951.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0951.Location = New System.Drawing.Point(200, 26)
        Me.PE0951.Name = "PE0951"
        Me.PE0951.Size = New System.Drawing.Size(40, 26)
        Me.PE0951.TabIndex = 0
        Me.PE0951.Text = "PE0942"
        '
        'PE0961
        '
        Me.PE0961.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0961.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0961.Location = New System.Drawing.Point(240, 26)
        Me.PE0961.Name = "PE0961"
        Me.PE0961.Size = New System.Drawing.Size(40, 26)
        Me.PE0961.TabIndex = 0
        Me.PE0961.Text = "PE0961"
        '
        'PE0991
        '
        Me.PE0991.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0991.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0991.Location = New System.Drawing.Point(280, 26)
        Me.PE0991.Name = "PE0991"
        Me.PE0991.Size = New System.Drawing.Size(40, 26)
        Me.PE0991.TabIndex = 0
        Me.PE0991.Text = "PE0942"
        '
        'PE1001
        '
        Me.PE1001.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE1001.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE1001.Location = New System.Drawing.Point(320, 26)
        Me.PE1001.Name = "PE1001"
        Me.PE1001.Size = New System.Drawing.Size(40, 26)
        Me.PE1001.TabIndex = 0
        Me.PE1001.Text = "PE0942"
        '
        'PEDCex1
        '
        Me.PEDCex1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PEDCex1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PEDCex1.Location = New System.Drawing.Point(360, 26)
        Me.PEDCex1.Name = "PEDCex1"
        Me.PEDCex1.Size = New System.Drawing.Size(40, 26)
        Me.PEDCex1.TabIndex = 0
        Me.PEDCex1.Text = "PE0942"
        '
        'PEListFaltasex1
        '
        Me.PEListFaltasex1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PEListFaltasex1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PEListFaltasex1.Location = New System.Drawing.Point(400, 26)
        Me.PEListFaltasex1.Name = "PEListFaltasex1"
        Me.PEListFaltasex1.Size = New System.Drawing.Size(40, 26)
        Me.PEListFaltasex1.TabIndex = 0
        Me.PEListFaltasex1.Text = "PE0942"
        '
        'PE0171
        '
        Me.PE0171.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0171.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0171.Location = New System.Drawing.Point(640, 0)
        Me.PE0171.Name = "PE0171"
        Me.PE0171.Size = New System.Drawing.Size(40, 26)
        Me.PE0171.TabIndex = 0
        '
        'BarraImpressoesIdentificacao
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.btListagemReports)
        Me.CustomTemplate = "BarraImpressao"
        Me.Size = New System.Drawing.Size(1054, 23)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btListagemReports As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents PE013 As Pessoal.PE01
    Friend WithEvents PE023 As Pessoal.PE02
    Friend WithEvents PE032 As Pessoal.PE03
    Friend WithEvents PE042 As Pessoal.PE04
    Friend WithEvents PE052 As Pessoal.PE05
    Friend WithEvents PE062 As Pessoal.PE06
    Friend WithEvents PE072 As Pessoal.PE07
    Friend WithEvents PE142 As Pessoal.PE14
    Friend WithEvents PE202 As Pessoal.PE20
    Friend WithEvents PE011 As Pessoal.PE01
    Friend WithEvents PE010 As Pessoal.PE010
    Friend WithEvents PE014 As Pessoal.PE01
    Friend WithEvents PE021 As Pessoal.PE02
    Friend WithEvents PE031 As Pessoal.PE03
    Friend WithEvents PE041 As Pessoal.PE04
    Friend WithEvents PE201 As Pessoal.PE20
    Friend WithEvents PE051 As Pessoal.PE05
    Friend WithEvents PE141 As Pessoal.PE14
    Friend WithEvents PE061 As Pessoal.PE06
    Friend WithEvents PE071 As Pessoal.PE07
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents PE0851 As Pessoal.PE085
    Friend WithEvents PE0861 As Pessoal.PE086
    Friend WithEvents PE0881 As Pessoal.PE088
    Friend WithEvents PE0921 As Pessoal.PE092
    Friend WithEvents PE0441 As Pessoal.PE044
    Friend WithEvents PE0451 As Pessoal.PE045
    Friend WithEvents PE0461 As Pessoal.PE046
    Friend WithEvents PE0771 As Pessoal.PE077
    Friend WithEvents PE0941 As Pessoal.PE094
    Friend WithEvents PE0951 As Pessoal.PE095
    Friend WithEvents PE1001 As Pessoal.PE100
    Friend WithEvents PE0991 As Pessoal.PE099
    Friend WithEvents PE0961 As Pessoal.PE096
    Friend WithEvents PEDCex1 As Pessoal.PEDCex
    Friend WithEvents PEListFaltasex1 As Pessoal.PEListFaltasex
    Friend WithEvents PE0481 As Pessoal.PE048
    Friend WithEvents PE0491 As Pessoal.PE049
    Friend WithEvents PE081 As Pessoal.PE08
    Friend WithEvents PE091 As Pessoal.PE09
    Friend WithEvents PE0111 As Pessoal.PE011
    Friend WithEvents PE0121 As Pessoal.PE012
    Friend WithEvents PE0131 As Pessoal.PE013
    Friend WithEvents PE0151 As Pessoal.PE015
    Friend WithEvents PE032f1 As Pessoal.PE32f
    Friend WithEvents PE0161 As Pessoal.PE016
    Friend WithEvents PE0171 As Pessoal.PE017
End Class
