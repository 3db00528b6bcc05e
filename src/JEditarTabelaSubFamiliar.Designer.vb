<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarTabelaSubFamiliar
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtEntre12e36 = New Pessoal.TextBoxComVirgula()
        Me.lbl12e36 = New Gizmox.WebGUI.Forms.Label()
        Me.txtMais12Meses = New Pessoal.TextBoxComVirgula()
        Me.lblMais12 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDe = New Pessoal.TextBoxComVirgula()
        Me.txtAte = New Pessoal.TextBoxComVirgula()
        Me.txtAte12Meses = New Pessoal.TextBoxComVirgula()
        Me.lb12M = New Gizmox.WebGUI.Forms.Label()
        Me.lbEscalao = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(269, 206)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.txtEntre12e36)
        GroupBox1.Controls.Add(Me.lbl12e36)
        GroupBox1.Controls.Add(Me.txtMais12Meses)
        GroupBox1.Controls.Add(Me.lblMais12)
        GroupBox1.Controls.Add(Label2)
        GroupBox1.Controls.Add(Me.txtDe)
        GroupBox1.Controls.Add(Me.txtAte)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.Controls.Add(Me.txtAte12Meses)
        GroupBox1.Controls.Add(Me.lb12M)
        GroupBox1.Controls.Add(Me.lbEscalao)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(13, 6)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(280, 194)
        GroupBox1.TabIndex = 8
        GroupBox1.TabStop = False
        '
        'txtEntre12e36
        '
        Me.txtEntre12e36.AllowDrag = False
        Me.txtEntre12e36.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntre12e36.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntre12e36.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntre12e36.Location = New System.Drawing.Point(180, 135)
        Me.txtEntre12e36.MaxLength = 8
        Me.txtEntre12e36.Name = "txtEntre12e36"
        Me.txtEntre12e36.Size = New System.Drawing.Size(73, 20)
        Me.txtEntre12e36.TabIndex = 0
        Me.txtEntre12e36.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbl12e36
        '
        Me.lbl12e36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl12e36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbl12e36.Location = New System.Drawing.Point(45, 133)
        Me.lbl12e36.Name = "lbl12e36"
        Me.lbl12e36.Size = New System.Drawing.Size(129, 23)
        Me.lbl12e36.TabIndex = 0
        Me.lbl12e36.Text = "Entre 12 e 36 Meses"
        Me.lbl12e36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMais12Meses
        '
        Me.txtMais12Meses.AllowDrag = False
        Me.txtMais12Meses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMais12Meses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMais12Meses.ForeColor = System.Drawing.Color.DimGray
        Me.txtMais12Meses.Location = New System.Drawing.Point(180, 164)
        Me.txtMais12Meses.MaxLength = 8
        Me.txtMais12Meses.Name = "txtMais12Meses"
        Me.txtMais12Meses.Size = New System.Drawing.Size(73, 20)
        Me.txtMais12Meses.TabIndex = 0
        Me.txtMais12Meses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblMais12
        '
        Me.lblMais12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMais12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblMais12.Location = New System.Drawing.Point(59, 162)
        Me.lblMais12.Name = "lblMais12"
        Me.lblMais12.Size = New System.Drawing.Size(112, 23)
        Me.lblMais12.TabIndex = 0
        Me.lblMais12.Text = "Mais de 36 Meses"
        Me.lblMais12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(20, 59)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(40, 23)
        Label2.TabIndex = 0
        Label2.Text = "De"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDe
        '
        Me.txtDe.AllowDrag = False
        Me.txtDe.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDe.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDe.ForeColor = System.Drawing.Color.DimGray
        Me.txtDe.Location = New System.Drawing.Point(61, 61)
        Me.txtDe.MaxLength = 8
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(73, 20)
        Me.txtDe.TabIndex = 0
        Me.txtDe.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtAte
        '
        Me.txtAte.AllowDrag = False
        Me.txtAte.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAte.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAte.ForeColor = System.Drawing.Color.DimGray
        Me.txtAte.Location = New System.Drawing.Point(181, 61)
        Me.txtAte.MaxLength = 8
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(73, 20)
        Me.txtAte.TabIndex = 0
        Me.txtAte.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(144, 59)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(33, 23)
        Label1.TabIndex = 0
        Label1.Text = "Até"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAte12Meses
        '
        Me.txtAte12Meses.AllowDrag = False
        Me.txtAte12Meses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtAte12Meses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAte12Meses.ForeColor = System.Drawing.Color.DimGray
        Me.txtAte12Meses.Location = New System.Drawing.Point(180, 104)
        Me.txtAte12Meses.MaxLength = 8
        Me.txtAte12Meses.Name = "txtAte12Meses"
        Me.txtAte12Meses.Size = New System.Drawing.Size(73, 20)
        Me.txtAte12Meses.TabIndex = 0
        Me.txtAte12Meses.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lb12M
        '
        Me.lb12M.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lb12M.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lb12M.Location = New System.Drawing.Point(83, 102)
        Me.lb12M.Name = "lb12M"
        Me.lb12M.Size = New System.Drawing.Size(83, 23)
        Me.lb12M.TabIndex = 0
        Me.lb12M.Text = "Até 12 Meses"
        Me.lb12M.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEscalao
        '
        Me.lbEscalao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbEscalao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbEscalao.Location = New System.Drawing.Point(18, 21)
        Me.lbEscalao.Name = "lbEscalao"
        Me.lbEscalao.Size = New System.Drawing.Size(236, 23)
        Me.lbEscalao.TabIndex = 0
        Me.lbEscalao.Text = "Tipo"
        Me.lbEscalao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JEditarTabelaSubFamiliar
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(304, 238)
        Me.Text = "EDITAR REGISTO SUBSÍDIO FAMILIAR"
        GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtAte12Meses As Pessoal.TextBoxComVirgula
    Friend WithEvents lbEscalao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDe As Pessoal.TextBoxComVirgula
    Friend WithEvents txtAte As Pessoal.TextBoxComVirgula
    Friend WithEvents txtEntre12e36 As Pessoal.TextBoxComVirgula
    Friend WithEvents lbl12e36 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtMais12Meses As Pessoal.TextBoxComVirgula
    Friend WithEvents lblMais12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lb12M As Gizmox.WebGUI.Forms.Label
End Class
