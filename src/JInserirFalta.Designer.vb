<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JInserirFalta
    Inherits FormWithAnoLectivo

    'Form overrides dispose to clean up the component list.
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
        Dim label1 As Gizmox.WebGUI.Forms.Label
        Dim label2 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim label7 As Gizmox.WebGUI.Forms.Label
        Dim label6 As Gizmox.WebGUI.Forms.Label
        Dim label5 As Gizmox.WebGUI.Forms.Label
        Dim label3 As Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ckbConcurso_Total = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbConcurso_Mais30 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbAposentacao_Total = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbProgressao_Mais30 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbProgressao_Total = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbAntiguidade_Total = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbAntiguidade_Mais30 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTipoFalta = New Gizmox.WebGUI.Forms.TextBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtCodigoFalta = New Gizmox.WebGUI.Forms.TextBox()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        label1 = New Gizmox.WebGUI.Forms.Label()
        label2 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        label7 = New Gizmox.WebGUI.Forms.Label()
        label6 = New Gizmox.WebGUI.Forms.Label()
        label5 = New Gizmox.WebGUI.Forms.Label()
        label3 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(371, 202)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'label1
        '
        label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label1.Location = New System.Drawing.Point(3, 0)
        label1.Name = "Label1"
        label1.Size = New System.Drawing.Size(72, 23)
        label1.TabIndex = 3
        label1.Text = "Código"
        label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label2
        '
        label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label2.Location = New System.Drawing.Point(3, 0)
        label2.Name = "Label2"
        label2.Size = New System.Drawing.Size(79, 23)
        label2.TabIndex = 4
        label2.Text = "Tipo de Falta"
        label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(label7)
        GroupBox1.Controls.Add(Me.ckbConcurso_Total)
        GroupBox1.Controls.Add(Me.ckbConcurso_Mais30)
        GroupBox1.Controls.Add(Me.ckbAposentacao_Total)
        GroupBox1.Controls.Add(label6)
        GroupBox1.Controls.Add(Me.ckbProgressao_Mais30)
        GroupBox1.Controls.Add(Me.ckbProgressao_Total)
        GroupBox1.Controls.Add(label5)
        GroupBox1.Controls.Add(label3)
        GroupBox1.Controls.Add(Me.ckbAntiguidade_Total)
        GroupBox1.Controls.Add(Me.ckbAntiguidade_Mais30)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(19, 74)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(375, 122)
        GroupBox1.TabIndex = 8
        GroupBox1.TabStop = False
        GroupBox1.Text = "Desconto de Tempo de Serviço"
        '
        'label7
        '
        label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label7.Location = New System.Drawing.Point(13, 69)
        label7.Name = "Label7"
        label7.Size = New System.Drawing.Size(84, 23)
        label7.TabIndex = 3
        label7.Text = "Concurso:"
        label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckbConcurso_Total
        '
        Me.ckbConcurso_Total.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbConcurso_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbConcurso_Total.Location = New System.Drawing.Point(270, 72)
        Me.ckbConcurso_Total.Name = "ckbConcurso_Total"
        Me.ckbConcurso_Total.Size = New System.Drawing.Size(59, 24)
        Me.ckbConcurso_Total.TabIndex = 1
        Me.ckbConcurso_Total.Text = "Total"
        '
        'ckbConcurso_Mais30
        '
        Me.ckbConcurso_Mais30.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbConcurso_Mais30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbConcurso_Mais30.Location = New System.Drawing.Point(131, 72)
        Me.ckbConcurso_Mais30.Name = "ckbConcurso_Mais30"
        Me.ckbConcurso_Mais30.Size = New System.Drawing.Size(90, 24)
        Me.ckbConcurso_Mais30.TabIndex = 0
        Me.ckbConcurso_Mais30.Text = "Mais de 30"
        '
        'ckbAposentacao_Total
        '
        Me.ckbAposentacao_Total.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbAposentacao_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbAposentacao_Total.Location = New System.Drawing.Point(270, 96)
        Me.ckbAposentacao_Total.Name = "ckbAposentacao_Total"
        Me.ckbAposentacao_Total.Size = New System.Drawing.Size(59, 24)
        Me.ckbAposentacao_Total.TabIndex = 1
        Me.ckbAposentacao_Total.Text = "Total"
        '
        'label6
        '
        label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label6.Location = New System.Drawing.Point(13, 93)
        label6.Name = "Label6"
        label6.Size = New System.Drawing.Size(84, 23)
        label6.TabIndex = 3
        label6.Text = "Aposentação:"
        label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckbProgressao_Mais30
        '
        Me.ckbProgressao_Mais30.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbProgressao_Mais30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbProgressao_Mais30.Location = New System.Drawing.Point(132, 48)
        Me.ckbProgressao_Mais30.Name = "ckbProgressao_Mais30"
        Me.ckbProgressao_Mais30.Size = New System.Drawing.Size(90, 24)
        Me.ckbProgressao_Mais30.TabIndex = 0
        Me.ckbProgressao_Mais30.Text = "Mais de 30"
        '
        'ckbProgressao_Total
        '
        Me.ckbProgressao_Total.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbProgressao_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbProgressao_Total.Location = New System.Drawing.Point(271, 48)
        Me.ckbProgressao_Total.Name = "ckbProgressao_Total"
        Me.ckbProgressao_Total.Size = New System.Drawing.Size(59, 24)
        Me.ckbProgressao_Total.TabIndex = 1
        Me.ckbProgressao_Total.Text = "Total"
        '
        'label5
        '
        label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label5.Location = New System.Drawing.Point(14, 45)
        label5.Name = "Label5"
        label5.Size = New System.Drawing.Size(84, 23)
        label5.TabIndex = 3
        label5.Text = "Progressão:"
        label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label3
        '
        label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label3.Location = New System.Drawing.Point(14, 22)
        label3.Name = "Label3"
        label3.Size = New System.Drawing.Size(84, 23)
        label3.TabIndex = 3
        label3.Text = "Antiguidade:"
        label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckbAntiguidade_Total
        '
        Me.ckbAntiguidade_Total.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbAntiguidade_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbAntiguidade_Total.Location = New System.Drawing.Point(271, 25)
        Me.ckbAntiguidade_Total.Name = "ckbAntiguidade_Total"
        Me.ckbAntiguidade_Total.Size = New System.Drawing.Size(59, 24)
        Me.ckbAntiguidade_Total.TabIndex = 1
        Me.ckbAntiguidade_Total.Text = "Total"
        '
        'ckbAntiguidade_Mais30
        '
        Me.ckbAntiguidade_Mais30.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbAntiguidade_Mais30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbAntiguidade_Mais30.Location = New System.Drawing.Point(132, 25)
        Me.ckbAntiguidade_Mais30.Name = "ckbAntiguidade_Mais30"
        Me.ckbAntiguidade_Mais30.Size = New System.Drawing.Size(90, 24)
        Me.ckbAntiguidade_Mais30.TabIndex = 0
        Me.ckbAntiguidade_Mais30.Text = "Mais de 30"
        '
        'txtF
        '
        Me.txtF.AllowDrag = False
        Me.txtF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtF.Enabled = False
        Me.txtF.ForeColor = System.Drawing.Color.DimGray
        Me.txtF.Location = New System.Drawing.Point(81, 3)
        Me.txtF.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtF.Name = "txtF"
        Me.txtF.ReadOnly = True
        Me.txtF.Size = New System.Drawing.Size(17, 20)
        Me.txtF.TabIndex = 5
        Me.txtF.Text = "F"
        Me.txtF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTipoFalta
        '
        Me.txtTipoFalta.AllowDrag = False
        Me.txtTipoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtTipoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTipoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtTipoFalta.Location = New System.Drawing.Point(88, 3)
        Me.txtTipoFalta.Name = "txtTipoFalta"
        Me.txtTipoFalta.ReadOnly = True
        Me.txtTipoFalta.Size = New System.Drawing.Size(278, 20)
        Me.txtTipoFalta.TabIndex = 6
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 375.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(19, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(375, 60)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.ThreeDFlat
        Me.FlowLayoutPanel1.Controls.Add(label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtF)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtCodigoFalta)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(369, 24)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtCodigoFalta
        '
        Me.txtCodigoFalta.AllowDrag = False
        Me.txtCodigoFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoFalta.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoFalta.Location = New System.Drawing.Point(104, 3)
        Me.txtCodigoFalta.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtCodigoFalta.MaxLength = 6
        Me.txtCodigoFalta.Name = "txtCodigoFalta"
        Me.txtCodigoFalta.ReadOnly = True
        Me.txtCodigoFalta.Size = New System.Drawing.Size(46, 20)
        Me.txtCodigoFalta.TabIndex = 5
        Me.txtCodigoFalta.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.ThreeDFlat
        Me.FlowLayoutPanel2.Controls.Add(label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtTipoFalta)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 33)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(369, 24)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'JInserirFalta
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(413, 232)
        Me.Text = "INSERIR / ALTERAR FALTA"
        GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTipoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtCodigoFalta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbAposentacao_Total As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbProgressao_Mais30 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbProgressao_Total As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbAntiguidade_Total As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbAntiguidade_Mais30 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbConcurso_Total As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbConcurso_Mais30 As Gizmox.WebGUI.Forms.CheckBox
End Class
