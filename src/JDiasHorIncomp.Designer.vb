<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDiasHorIncomp
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
    'It can be modified in design mode.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.MenuDiasHorIncomp1 = New Pessoal.MenuDiasHorIncomp()
        Me.tabJaneiro = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuDiasHorIncomp2 = New Pessoal.MenuDiasHorIncomp()
        Me.tabFevereiro = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuDiasHorIncomp3 = New Pessoal.MenuDiasHorIncomp()
        Me.tabMarco = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuDiasHorIncomp4 = New Pessoal.MenuDiasHorIncomp()
        Me.tabAbril = New Gizmox.WebGUI.Forms.TabPage()
        Me.TabMeses = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabJaneiro.SuspendLayout()
        Me.tabFevereiro.SuspendLayout()
        Me.tabMarco.SuspendLayout()
        Me.tabAbril.SuspendLayout()
        CType(Me.TabMeses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMeses.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuDiasHorIncomp1
        '
        Me.MenuDiasHorIncomp1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuDiasHorIncomp1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuDiasHorIncomp1.Location = New System.Drawing.Point(0, 0)
        Me.MenuDiasHorIncomp1.Name = "MenuDiasHorIncomp1"
        Me.MenuDiasHorIncomp1.Size = New System.Drawing.Size(659, 385)
        Me.MenuDiasHorIncomp1.TabIndex = 0
        '
        'tabJaneiro
        '
        Me.tabJaneiro.BackColor = System.Drawing.Color.White
        Me.tabJaneiro.Controls.Add(Me.MenuDiasHorIncomp1)
        Me.tabJaneiro.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.tabJaneiro.Location = New System.Drawing.Point(4, 22)
        Me.tabJaneiro.Name = "tabJaneiro"
        Me.tabJaneiro.Size = New System.Drawing.Size(659, 385)
        Me.tabJaneiro.TabIndex = 0
        Me.tabJaneiro.Text = "Janeiro"
        '
        'MenuDiasHorIncomp2
        '
        Me.MenuDiasHorIncomp2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuDiasHorIncomp2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuDiasHorIncomp2.Location = New System.Drawing.Point(0, 0)
        Me.MenuDiasHorIncomp2.Name = "MenuDiasHorIncomp2"
        Me.MenuDiasHorIncomp2.Size = New System.Drawing.Size(659, 380)
        Me.MenuDiasHorIncomp2.TabIndex = 0
        '
        'tabFevereiro
        '
        Me.tabFevereiro.BackColor = System.Drawing.Color.White
        Me.tabFevereiro.Controls.Add(Me.MenuDiasHorIncomp2)
        Me.tabFevereiro.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.tabFevereiro.Location = New System.Drawing.Point(4, 22)
        Me.tabFevereiro.Name = "tabFevereiro"
        Me.tabFevereiro.Size = New System.Drawing.Size(659, 380)
        Me.tabFevereiro.TabIndex = 1
        Me.tabFevereiro.Text = "Fevereiro"
        '
        'MenuDiasHorIncomp3
        '
        Me.MenuDiasHorIncomp3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuDiasHorIncomp3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuDiasHorIncomp3.Location = New System.Drawing.Point(0, 0)
        Me.MenuDiasHorIncomp3.Name = "MenuDiasHorIncomp3"
        Me.MenuDiasHorIncomp3.Size = New System.Drawing.Size(659, 380)
        Me.MenuDiasHorIncomp3.TabIndex = 0
        '
        'tabMarco
        '
        Me.tabMarco.Controls.Add(Me.MenuDiasHorIncomp3)
        Me.tabMarco.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.tabMarco.Location = New System.Drawing.Point(0, 0)
        Me.tabMarco.Name = "tabMarco"
        Me.tabMarco.Size = New System.Drawing.Size(659, 380)
        Me.tabMarco.TabIndex = 2
        Me.tabMarco.Text = "Março"
        '
        'MenuDiasHorIncomp4
        '
        Me.MenuDiasHorIncomp4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuDiasHorIncomp4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuDiasHorIncomp4.Location = New System.Drawing.Point(0, 0)
        Me.MenuDiasHorIncomp4.Name = "MenuDiasHorIncomp4"
        Me.MenuDiasHorIncomp4.Size = New System.Drawing.Size(659, 385)
        Me.MenuDiasHorIncomp4.TabIndex = 0
        '
        'tabAbril
        '
        Me.tabAbril.Controls.Add(Me.MenuDiasHorIncomp4)
        Me.tabAbril.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.tabAbril.Location = New System.Drawing.Point(0, 0)
        Me.tabAbril.Name = "tabAbril"
        Me.tabAbril.Size = New System.Drawing.Size(659, 385)
        Me.tabAbril.TabIndex = 3
        Me.tabAbril.Text = "Abril"
        '
        'TabMeses
        '
        Me.TabMeses.Controls.Add(Me.tabJaneiro)
        Me.TabMeses.Controls.Add(Me.tabFevereiro)
        Me.TabMeses.Controls.Add(Me.tabMarco)
        Me.TabMeses.Controls.Add(Me.tabAbril)
        Me.TabMeses.Location = New System.Drawing.Point(7, 9)
        Me.TabMeses.Name = "TabMeses"
        Me.TabMeses.SelectedIndex = 0
        Me.TabMeses.Size = New System.Drawing.Size(667, 411)
        Me.TabMeses.TabIndex = 0
        '
        'JDiasHorIncomp
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TabMeses)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(682, 432)
        Me.Text = "VALIDAÇÃO DE DIAS DE HORÁRIOS INCOMPLETOS (DOCENTES)"
        Me.tabJaneiro.ResumeLayout(False)
        Me.tabFevereiro.ResumeLayout(False)
        Me.tabMarco.ResumeLayout(False)
        Me.tabAbril.ResumeLayout(False)
        CType(Me.TabMeses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMeses.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents MenuDiasHorIncomp1 As Pessoal.MenuDiasHorIncomp
    Friend WithEvents tabJaneiro As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuDiasHorIncomp2 As Pessoal.MenuDiasHorIncomp
    Friend WithEvents tabFevereiro As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuDiasHorIncomp3 As Pessoal.MenuDiasHorIncomp
    Friend WithEvents tabMarco As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuDiasHorIncomp4 As Pessoal.MenuDiasHorIncomp
    Friend WithEvents tabAbril As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabMeses As Gizmox.WebGUI.Forms.TabControl
End Class
