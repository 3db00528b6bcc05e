<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAuxReporEntidadePatronalSet2014
    Inherits InovarMais.Core.Web.FormBase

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
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.txtEntidadeCGA = New Pessoal.TextBoxComVirgula
        Me.txtEntidadeADSE = New Pessoal.TextBoxComVirgula
        Me.txtEntidadeSS = New Pessoal.TextBoxComVirgula
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.Label2 = New Gizmox.WebGUI.Forms.Label
        Me.Label10 = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(259, 102)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtEntidadeCGA
        '
        Me.txtEntidadeCGA.AllowDrag = False
        Me.txtEntidadeCGA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidadeCGA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntidadeCGA.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidadeCGA.Location = New System.Drawing.Point(190, 6)
        Me.txtEntidadeCGA.MaxLength = 10
        Me.txtEntidadeCGA.Name = "txtEntidadeCGA"
        Me.txtEntidadeCGA.Size = New System.Drawing.Size(92, 20)
        Me.txtEntidadeCGA.TabIndex = 3
        Me.txtEntidadeCGA.Text = "0"
        Me.txtEntidadeCGA.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtEntidadeADSE
        '
        Me.txtEntidadeADSE.AllowDrag = False
        Me.txtEntidadeADSE.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidadeADSE.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntidadeADSE.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidadeADSE.Location = New System.Drawing.Point(190, 69)
        Me.txtEntidadeADSE.MaxLength = 10
        Me.txtEntidadeADSE.Name = "txtEntidadeADSE"
        Me.txtEntidadeADSE.Size = New System.Drawing.Size(92, 20)
        Me.txtEntidadeADSE.TabIndex = 5
        Me.txtEntidadeADSE.Text = "0"
        Me.txtEntidadeADSE.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtEntidadeSS
        '
        Me.txtEntidadeSS.AllowDrag = False
        Me.txtEntidadeSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidadeSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntidadeSS.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidadeSS.Location = New System.Drawing.Point(190, 38)
        Me.txtEntidadeSS.MaxLength = 10
        Me.txtEntidadeSS.Name = "txtEntidadeSS"
        Me.txtEntidadeSS.Size = New System.Drawing.Size(92, 20)
        Me.txtEntidadeSS.TabIndex = 4
        Me.txtEntidadeSS.Text = "0"
        Me.txtEntidadeSS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(31, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Entidade Patronal - CGA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(31, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Entidade Patronal - SS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(31, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 23)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Entidade Patronal - ADSE"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JAuxReporEntidadePatronalSet2014
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEntidadeCGA)
        Me.Controls.Add(Me.txtEntidadeSS)
        Me.Controls.Add(Me.txtEntidadeADSE)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(337, 140)
        Me.Text = "REPOSIÇÃO DE VALORES ENTIDADE PATRONAL - Setembro 2014"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtEntidadeCGA As Pessoal.TextBoxComVirgula
    Friend WithEvents txtEntidadeADSE As Pessoal.TextBoxComVirgula
    Friend WithEvents txtEntidadeSS As Pessoal.TextBoxComVirgula
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
End Class
