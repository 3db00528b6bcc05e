<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarraImpressoesVencimentos
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides Dispose to clean up the component list.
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
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.PESSex1 = New Pessoal.PESSex()
        Me.PECGAex_1 = New Pessoal.PECGAex()
        Me.PEADSEex_1 = New Pessoal.PEADSEex()
        Me.PEADMex_1 = New Pessoal.PEADMex()
        Me.PE025 = New Pessoal.PE25()
        Me.PE028 = New Pessoal.PE28()
        Me.PE0291 = New Pessoal.PE29()
        Me.PE030 = New Pessoal.PE30()
        Me.PE033 = New Pessoal.PE33()
        Me.PE031 = New Pessoal.PE31()
        Me.PE031a1 = New Pessoal.PE31a()
        Me.PE31b1 = New Pessoal.PE31b()
        Me.PE032 = New Pessoal.PE32()
        Me.PE035 = New Pessoal.PE35()
        Me.PE036 = New Pessoal.PE36()
        Me.PE042 = New Pessoal.PE42()
        Me.PE0471 = New Pessoal.PE047()
        Me.PE037 = New Pessoal.PE37()
        Me.PE0741 = New Pessoal.PE074()
        Me.PE0751 = New Pessoal.PE075()
        Me.PE0891 = New Pessoal.PE89()
        Me.PE0901 = New Pessoal.PE090()
        Me.PE0381 = New Pessoal.PE038()
        Me.PE0971 = New Pessoal.PE097()
        Me.PE0981 = New Pessoal.PE098()
        Me.PerfEx1 = New Pessoal.PERFEx()
        Me.PEADEx1 = New Pessoal.PEADEx()
        Me.PE1011 = New Pessoal.PE101()
        Me.PEPrimavera1 = New Pessoal.PEPrimavera()
        Me.PE31c1 = New Pessoal.PE31c()
        Me.PeINSSEx_1 = New Pessoal.PEINSSEx()
        Me.PeadEx_21 = New Pessoal.PEADEx_2()
        Me.btListagemReports = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.PE292 = New Pessoal.PE29a()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel1.Controls.Add(Me.PESSex1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PECGAex_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PEADSEex_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PEADMex_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE025)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE028)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0291)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE292)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE030)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE033)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE031)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE031a1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE31b1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE032)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE035)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE036)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE042)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0471)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE037)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0741)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0751)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0891)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0901)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0381)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0971)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE0981)
        Me.FlowLayoutPanel1.Controls.Add(Me.PerfEx1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PEADEx1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE1011)
        Me.FlowLayoutPanel1.Controls.Add(Me.PEPrimavera1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE31c1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PeINSSEx_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PeadEx_21)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(988, 23)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'PESSex1
        '
        Me.PESSex1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PESSex1.BackColor = System.Drawing.Color.Transparent
        Me.PESSex1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PESSex1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PESSex1.Location = New System.Drawing.Point(0, 0)
        Me.PESSex1.Name = "PESSex1"
        Me.PESSex1.Size = New System.Drawing.Size(40, 26)
        Me.PESSex1.TabIndex = 0
        Me.PESSex1.Visible = False
        '
        'PECGAex_1
        '
        Me.PECGAex_1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PECGAex_1.BackColor = System.Drawing.Color.Transparent
        Me.PECGAex_1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PECGAex_1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PECGAex_1.Location = New System.Drawing.Point(40, 0)
        Me.PECGAex_1.Name = "PECGAex_1"
        Me.PECGAex_1.Size = New System.Drawing.Size(40, 26)
        Me.PECGAex_1.TabIndex = 0
        Me.PECGAex_1.Visible = False
        '
        'PEADSEex_1
        '
        Me.PEADSEex_1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PEADSEex_1.BackColor = System.Drawing.Color.Transparent
        Me.PEADSEex_1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PEADSEex_1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PEADSEex_1.Location = New System.Drawing.Point(80, 0)
        Me.PEADSEex_1.Name = "PEADSEex_1"
        Me.PEADSEex_1.Size = New System.Drawing.Size(40, 26)
        Me.PEADSEex_1.TabIndex = 0
        Me.PEADSEex_1.Visible = False
        '
        'PEADMex_1
        '
        Me.PEADMex_1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PEADMex_1.BackColor = System.Drawing.Color.Transparent
        Me.PEADMex_1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PEADMex_1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PEADMex_1.Location = New System.Drawing.Point(120, 0)
        Me.PEADMex_1.Name = "PEADMex_1"
        Me.PEADMex_1.Size = New System.Drawing.Size(40, 26)
        Me.PEADMex_1.TabIndex = 0
        Me.PEADMex_1.Visible = False
        '
        'PE025
        '
        Me.PE025.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE025.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE025.Location = New System.Drawing.Point(160, 0)
        Me.PE025.Name = "PE025"
        Me.PE025.Size = New System.Drawing.Size(40, 26)
        Me.PE025.TabIndex = 0
        Me.PE025.Visible = False
        '
        'PE028
        '
        Me.PE028.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE028.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE028.Location = New System.Drawing.Point(200, 0)
        Me.PE028.Name = "PE028"
        Me.PE028.Size = New System.Drawing.Size(40, 26)
        Me.PE028.TabIndex = 0
        Me.PE028.Visible = False
        '
        'PE0291
        '
        Me.PE0291.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0291.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0291.Location = New System.Drawing.Point(240, 0)
        Me.PE0291.Name = "PE029"
        Me.PE0291.Size = New System.Drawing.Size(40, 26)
        Me.PE0291.TabIndex = 0
        Me.PE0291.Visible = False
        '
        'PE030
        '
        Me.PE030.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE030.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE030.Location = New System.Drawing.Point(320, 0)
        Me.PE030.Name = "PE030"
        Me.PE030.Size = New System.Drawing.Size(40, 26)
        Me.PE030.TabIndex = 0
        Me.PE030.Visible = False
        '
        'PE033
        '
        Me.PE033.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE033.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE033.Location = New System.Drawing.Point(360, 0)
        Me.PE033.Name = "PE033"
        Me.PE033.Size = New System.Drawing.Size(40, 26)
        Me.PE033.TabIndex = 0
        Me.PE033.Visible = False
        '
        'PE031
        '
        Me.PE031.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE031.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE031.Location = New System.Drawing.Point(400, 0)
        Me.PE031.Name = "PE031"
        Me.PE031.Size = New System.Drawing.Size(40, 26)
        Me.PE031.TabIndex = 0
        Me.PE031.Visible = False
        '
        'PE031a1
        '
        Me.PE031a1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE031a1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE031a1.Location = New System.Drawing.Point(440, 0)
        Me.PE031a1.Name = "PE031a1"
        Me.PE031a1.Size = New System.Drawing.Size(40, 26)
        Me.PE031a1.TabIndex = 0
        Me.PE031a1.Visible = False
        '
        'PE31b1
        '
        Me.PE31b1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE31b1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE31b1.Location = New System.Drawing.Point(480, 0)
        Me.PE31b1.Name = "PE31b1"
        Me.PE31b1.Size = New System.Drawing.Size(40, 26)
        Me.PE31b1.TabIndex = 0
        Me.PE31b1.Visible = False
        '
        'PE032
        '
        Me.PE032.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE032.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE032.Location = New System.Drawing.Point(520, 0)
        Me.PE032.Name = "PE032"
        Me.PE032.Size = New System.Drawing.Size(40, 26)
        Me.PE032.TabIndex = 0
        Me.PE032.Visible = False
        '
        'PE035
        '
        Me.PE035.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE035.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE035.Location = New System.Drawing.Point(560, 0)
        Me.PE035.Name = "PE035"
        Me.PE035.Size = New System.Drawing.Size(40, 26)
        Me.PE035.TabIndex = 0
        Me.PE035.Visible = False
        '
        'PE036
        '
        Me.PE036.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE036.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE036.Location = New System.Drawing.Point(600, 0)
        Me.PE036.Name = "PE036"
        Me.PE036.Size = New System.Drawing.Size(40, 26)
        Me.PE036.TabIndex = 0
        Me.PE036.Visible = False
        '
        'PE042
        '
        Me.PE042.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE042.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE042.Location = New System.Drawing.Point(640, 0)
        Me.PE042.Name = "PE042"
        Me.PE042.Size = New System.Drawing.Size(40, 26)
        Me.PE042.TabIndex = 0
        Me.PE042.Visible = False
        '
        'PE0471
        '
        Me.PE0471.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0471.BackColor = System.Drawing.Color.Transparent
        Me.PE0471.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0471.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0471.Location = New System.Drawing.Point(680, 0)
        Me.PE0471.Name = "PE0471"
        Me.PE0471.Size = New System.Drawing.Size(40, 26)
        Me.PE0471.TabIndex = 0
        Me.PE0471.Visible = False
        '
        'PE037
        '
        Me.PE037.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE037.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE037.Location = New System.Drawing.Point(720, 0)
        Me.PE037.Name = "PE037"
        Me.PE037.Size = New System.Drawing.Size(40, 26)
        Me.PE037.TabIndex = 0
        Me.PE037.Visible = False
        '
        'PE0741
        '
        Me.PE0741.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0741.BackColor = System.Drawing.Color.Transparent
        Me.PE0741.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0741.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0741.Location = New System.Drawing.Point(760, 0)
        Me.PE0741.Name = "PE0741"
        Me.PE0741.Size = New System.Drawing.Size(40, 26)
        Me.PE0741.TabIndex = 0
        Me.PE0741.Visible = False
        '
        'PE0751
        '
        Me.PE0751.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0751.BackColor = System.Drawing.Color.Transparent
        Me.PE0751.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0751.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0751.Location = New System.Drawing.Point(800, 0)
        Me.PE0751.Name = "PE0751"
        Me.PE0751.Size = New System.Drawing.Size(40, 26)
        Me.PE0751.TabIndex = 0
        Me.PE0751.Visible = False
        '
        'PE0891
        '
        Me.PE0891.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0891.BackColor = System.Drawing.Color.Transparent
        Me.PE0891.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0891.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0891.Location = New System.Drawing.Point(840, 0)
        Me.PE0891.Name = "PE0891"
        Me.PE0891.Size = New System.Drawing.Size(40, 26)
        Me.PE0891.TabIndex = 0
        Me.PE0891.Visible = False
        '
        'PE0901
        '
        Me.PE0901.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0901.BackColor = System.Drawing.Color.Transparent
        Me.PE0901.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0901.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0901.Location = New System.Drawing.Point(880, 0)
        Me.PE0901.Name = "PE0901"
        Me.PE0901.Size = New System.Drawing.Size(40, 26)
        Me.PE0901.TabIndex = 0
        Me.PE0901.Visible = False
        '
        'PE0381
        '
        Me.PE0381.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0381.BackColor = System.Drawing.Color.Transparent
        Me.PE0381.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0381.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0381.Location = New System.Drawing.Point(920, 0)
        Me.PE0381.Name = "PE0381"
        Me.PE0381.Size = New System.Drawing.Size(40, 26)
        Me.PE0381.TabIndex = 0
        Me.PE0381.Visible = False
        '
        'PE0971
        '
        Me.PE0971.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0971.BackColor = System.Drawing.Color.Transparent
        Me.PE0971.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0971.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0971.Location = New System.Drawing.Point(0, 26)
        Me.PE0971.Name = "PE0971"
        Me.PE0971.Size = New System.Drawing.Size(40, 26)
        Me.PE0971.TabIndex = 0
        Me.PE0971.Visible = False
        '
        'PE0981
        '
        Me.PE0981.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE0981.BackColor = System.Drawing.Color.Transparent
        Me.PE0981.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PE0981.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE0981.Location = New System.Drawing.Point(40, 26)
        Me.PE0981.Name = "PE0981"
        Me.PE0981.Size = New System.Drawing.Size(40, 26)
        Me.PE0981.TabIndex = 0
        Me.PE0981.Visible = False
        '
        'PerfEx1
        '
        Me.PerfEx1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PerfEx1.BackColor = System.Drawing.Color.Transparent
        Me.PerfEx1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PerfEx1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PerfEx1.Location = New System.Drawing.Point(80, 26)
        Me.PerfEx1.Name = "PerfEx1"
        Me.PerfEx1.Size = New System.Drawing.Size(40, 26)
        Me.PerfEx1.TabIndex = 0
        Me.PerfEx1.Visible = False
        '
        'PEADEx1
        '
        Me.PEADEx1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PEADEx1.BackColor = System.Drawing.Color.Transparent
        Me.PEADEx1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PEADEx1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PEADEx1.Location = New System.Drawing.Point(120, 26)
        Me.PEADEx1.Name = "PEADEx1"
        Me.PEADEx1.Size = New System.Drawing.Size(40, 26)
        Me.PEADEx1.TabIndex = 0
        Me.PEADEx1.Visible = False
        '
        'PE1011
        '
        Me.PE1011.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE1011.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE1011.Location = New System.Drawing.Point(160, 26)
        Me.PE1011.Name = "PE1011"
        Me.PE1011.Size = New System.Drawing.Size(40, 26)
        Me.PE1011.TabIndex = 0
        Me.PE1011.Visible = False
        '
        'PEPrimavera1
        '
        Me.PEPrimavera1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PEPrimavera1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PEPrimavera1.Location = New System.Drawing.Point(200, 26)
        Me.PEPrimavera1.Name = "PEPrimavera1"
        Me.PEPrimavera1.Size = New System.Drawing.Size(40, 26)
        Me.PEPrimavera1.TabIndex = 0
        Me.PEPrimavera1.Visible = False
        '
        'PE31c1
        '
        Me.PE31c1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE31c1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE31c1.Location = New System.Drawing.Point(240, 26)
        Me.PE31c1.Name = "PE31c1"
        Me.PE31c1.Size = New System.Drawing.Size(40, 26)
        Me.PE31c1.TabIndex = 0
        Me.PE31c1.Visible = False
        '
        'PeINSSEx_1
        '
        Me.PeINSSEx_1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PeINSSEx_1.BackColor = System.Drawing.Color.Transparent
        Me.PeINSSEx_1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PeINSSEx_1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PeINSSEx_1.Location = New System.Drawing.Point(280, 26)
        Me.PeINSSEx_1.Name = "PeINSSEx_1"
        Me.PeINSSEx_1.Size = New System.Drawing.Size(40, 26)
        Me.PeINSSEx_1.TabIndex = 0
        Me.PeINSSEx_1.Visible = False
        '
        'PeadEx_21
        '
        Me.PeadEx_21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PeadEx_21.BackColor = System.Drawing.Color.Transparent
        Me.PeadEx_21.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.PeadEx_21.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PeadEx_21.Location = New System.Drawing.Point(320, 26)
        Me.PeadEx_21.Name = "PeadEx_21"
        Me.PeadEx_21.Size = New System.Drawing.Size(40, 26)
        Me.PeadEx_21.TabIndex = 0
        Me.PeadEx_21.Visible = False
        '
        'btListagemReports
        '
        Me.btListagemReports.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btListagemReports.BackColor = System.Drawing.Color.White
        Me.btListagemReports.CustomTemplate = "BtImprime_Style"
        Me.btListagemReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemReports.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemReports.Location = New System.Drawing.Point(979, 0)
        Me.btListagemReports.Name = "btListagemReports"
        Me.btListagemReports.Size = New System.Drawing.Size(23, 25)
        Me.btListagemReports.TabIndex = 1
        Me.btListagemReports.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btListagemReports, "Ver Listagem de Relatórios")
        '
        'PE292
        '
        Me.PE292.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE292.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE292.Location = New System.Drawing.Point(280, 0)
        Me.PE292.Name = "PE292"
        Me.PE292.Size = New System.Drawing.Size(40, 26)
        Me.PE292.TabIndex = 0
        Me.PE292.Visible = False
        '
        'BarraImpressoesVencimentos
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Controls.Add(Me.btListagemReports)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.CustomTemplate = "BarraImpressao"
        Me.Size = New System.Drawing.Size(1002, 23)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents btListagemReports As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents PE025 As Pessoal.PE25
    Friend WithEvents PE028 As Pessoal.PE28
    Friend WithEvents PE030 As Pessoal.PE30
    Friend WithEvents PE033 As Pessoal.PE33
    Friend WithEvents PE032 As Pessoal.PE32
    Friend WithEvents PE031 As Pessoal.PE31
    Friend WithEvents PE035 As Pessoal.PE35
    Friend WithEvents PE036 As Pessoal.PE36
    Friend WithEvents PE042 As Pessoal.PE42
    Friend WithEvents PE037 As Pessoal.PE37
    Friend WithEvents PE0741 As Pessoal.PE074
    Friend WithEvents PE0751 As Pessoal.PE075
    Friend WithEvents PE0891 As Pessoal.PE89
    Friend WithEvents PE0901 As Pessoal.PE090
    Friend WithEvents PE0381 As Pessoal.PE038
    Friend WithEvents PE031a1 As Pessoal.PE31a
    Friend WithEvents PE0971 As Pessoal.PE097
    Friend WithEvents PE0981 As Pessoal.PE098
    Friend WithEvents PE0291 As Pessoal.PE29
    Friend WithEvents PE31b1 As Pessoal.PE31b
    Friend WithEvents PE0471 As Pessoal.PE047
    Friend WithEvents PEADEx1 As Pessoal.PEADEx
    Friend WithEvents PerfEx1 As Pessoal.PERFEx
    Friend WithEvents PeadEx_21 As Pessoal.PEADEx_2
    Friend WithEvents PeINSSEx_1 As Pessoal.PEINSSEx
    Friend WithEvents PE31c1 As Pessoal.PE31c
    Friend WithEvents PE1011 As Pessoal.PE101
    Friend WithEvents PEPrimavera1 As Pessoal.PEPrimavera
    Friend WithEvents PESSex1 As Pessoal.PESSex
    Friend WithEvents PECGAex_1 As Pessoal.PECGAex
    Friend WithEvents PEADSEex_1 As Pessoal.PEADSEex
    Friend WithEvents PEADMex_1 As Pessoal.PEADMex
    Friend WithEvents PE292 As Pessoal.PE29a

End Class
