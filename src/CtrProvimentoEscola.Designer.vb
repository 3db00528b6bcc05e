<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrProvimentoEscola
    Inherits UserControlWithAnoLectivo

    'Component overrides dispose to clean up the component list.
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
        Me.lblProcesso = New Gizmox.WebGUI.Forms.Label
        Me.lblNome = New Gizmox.WebGUI.Forms.Label
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.CmbProvimento = New Gizmox.WebGUI.Forms.ComboBox
        Me.CmbEscolaOndeLecciona = New Gizmox.WebGUI.Forms.ComboBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblProcesso
        '
        Me.lblProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblProcesso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblProcesso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblProcesso.Location = New System.Drawing.Point(0, 0)
        Me.lblProcesso.Name = "lblProcesso"
        Me.lblProcesso.Size = New System.Drawing.Size(63, 23)
        Me.lblProcesso.TabIndex = 0
        Me.lblProcesso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNome
        '
        Me.lblNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblNome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNome.Location = New System.Drawing.Point(62, 0)
        Me.lblNome.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(269, 23)
        Me.lblNome.TabIndex = 0
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblNome)
        Me.Panel2.Controls.Add(Me.CmbProvimento)
        Me.Panel2.Controls.Add(Me.lblProcesso)
        Me.Panel2.Controls.Add(Me.CmbEscolaOndeLecciona)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(841, 24)
        Me.Panel2.TabIndex = 3
        '
        'CmbProvimento
        '
        Me.CmbProvimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbProvimento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbProvimento.DropDownWidth = 500
        Me.CmbProvimento.ForeColor = System.Drawing.Color.DimGray
        Me.CmbProvimento.Location = New System.Drawing.Point(332, 1)
        Me.CmbProvimento.MaxDropDownItems = 15
        Me.CmbProvimento.Name = "CmbProvimento"
        Me.CmbProvimento.Size = New System.Drawing.Size(253, 22)
        Me.CmbProvimento.TabIndex = 0
        '
        'CmbEscolaOndeLecciona
        '
        Me.CmbEscolaOndeLecciona.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbEscolaOndeLecciona.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbEscolaOndeLecciona.DropDownWidth = 500
        Me.CmbEscolaOndeLecciona.ForeColor = System.Drawing.Color.DimGray
        Me.CmbEscolaOndeLecciona.Location = New System.Drawing.Point(585, 1)
        Me.CmbEscolaOndeLecciona.MaxDropDownItems = 15
        Me.CmbEscolaOndeLecciona.Name = "CmbEscolaOndeLecciona"
        Me.CmbEscolaOndeLecciona.Size = New System.Drawing.Size(253, 22)
        Me.CmbEscolaOndeLecciona.TabIndex = 0
        '
        'CtrProvimentoEscola
        '
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(841, 24)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CmbProvimento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbEscolaOndeLecciona As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblProcesso As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblNome As Gizmox.WebGUI.Forms.Label

End Class
