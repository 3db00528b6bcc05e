<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuGestao
    Inherits Pessoal.UserControlWithAnoLectivo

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
        Me.TabGestao = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabDocumentos = New Gizmox.WebGUI.Forms.TabPage()
        Me.TabBalancoSocial = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuBalancoSoc1 = New Pessoal.MenuBalancoSoc()
        Me.TabDGAEP = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuDGAEP1 = New Pessoal.MenuDGAEP()
        Me.TabMinFinanc = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuRemunSuplementos1 = New Pessoal.MenuRemunSuplementos()
        Me.TabFiltros = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuFiltros1 = New Pessoal.MenuFiltros()
        CType(Me.TabGestao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGestao.SuspendLayout()
        Me.TabBalancoSocial.SuspendLayout()
        Me.TabDGAEP.SuspendLayout()
        Me.TabMinFinanc.SuspendLayout()
        Me.TabFiltros.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabGestao
        '
        Me.TabGestao.Controls.Add(Me.tabDocumentos)
        Me.TabGestao.Controls.Add(Me.TabBalancoSocial)
        Me.TabGestao.Controls.Add(Me.TabDGAEP)
        Me.TabGestao.Controls.Add(Me.TabMinFinanc)
        Me.TabGestao.Controls.Add(Me.TabFiltros)
        Me.TabGestao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabGestao.Location = New System.Drawing.Point(0, 0)
        Me.TabGestao.Name = "TabGestao"
        Me.TabGestao.SelectedIndex = 0
        Me.TabGestao.Size = New System.Drawing.Size(1000, 400)
        Me.TabGestao.TabIndex = 0
        '
        'tabDocumentos
        '
        Me.tabDocumentos.BackColor = System.Drawing.Color.White
        Me.tabDocumentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabDocumentos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabDocumentos.Location = New System.Drawing.Point(4, 22)
        Me.tabDocumentos.Name = "tabDocumentos"
        Me.tabDocumentos.Size = New System.Drawing.Size(992, 374)
        Me.tabDocumentos.TabIndex = 0
        Me.tabDocumentos.Text = "Documentos"
        '
        'TabBalancoSocial
        '
        Me.TabBalancoSocial.BackColor = System.Drawing.Color.White
        Me.TabBalancoSocial.Controls.Add(Me.MenuBalancoSoc1)
        Me.TabBalancoSocial.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabBalancoSocial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabBalancoSocial.Location = New System.Drawing.Point(0, 0)
        Me.TabBalancoSocial.Name = "TabBalancoSocial"
        Me.TabBalancoSocial.Size = New System.Drawing.Size(992, 374)
        Me.TabBalancoSocial.TabIndex = 1
        Me.TabBalancoSocial.Text = "Balanço Social"
        '
        'MenuBalancoSoc1
        '
        Me.MenuBalancoSoc1.AnoCivil = 0
        Me.MenuBalancoSoc1.Anolectivo = 0
        Me.MenuBalancoSoc1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuBalancoSoc1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuBalancoSoc1.Location = New System.Drawing.Point(0, 0)
        Me.MenuBalancoSoc1.Name = "MenuBalancoSoc1"
        Me.MenuBalancoSoc1.Size = New System.Drawing.Size(992, 374)
        Me.MenuBalancoSoc1.TabIndex = 0
        '
        'TabDGAEP
        '
        Me.TabDGAEP.BackColor = System.Drawing.Color.White
        Me.TabDGAEP.Controls.Add(Me.MenuDGAEP1)
        Me.TabDGAEP.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabDGAEP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabDGAEP.Location = New System.Drawing.Point(0, 0)
        Me.TabDGAEP.Name = "TabDGAEP"
        Me.TabDGAEP.Size = New System.Drawing.Size(992, 374)
        Me.TabDGAEP.TabIndex = 2
        Me.TabDGAEP.Text = "SIOE"
        '
        'MenuDGAEP1
        '
        Me.MenuDGAEP1.AnoCivil = 0
        Me.MenuDGAEP1.Anolectivo = 0
        Me.MenuDGAEP1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuDGAEP1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuDGAEP1.Location = New System.Drawing.Point(0, 0)
        Me.MenuDGAEP1.Name = "MenuDGAEP1"
        Me.MenuDGAEP1.Size = New System.Drawing.Size(992, 374)
        Me.MenuDGAEP1.TabIndex = 0
        '
        'TabMinFinanc
        '
        Me.TabMinFinanc.BackColor = System.Drawing.Color.White
        Me.TabMinFinanc.Controls.Add(Me.MenuRemunSuplementos1)
        Me.TabMinFinanc.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabMinFinanc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabMinFinanc.Location = New System.Drawing.Point(0, 0)
        Me.TabMinFinanc.Name = "TabMinFinanc"
        Me.TabMinFinanc.Size = New System.Drawing.Size(992, 374)
        Me.TabMinFinanc.TabIndex = 3
        Me.TabMinFinanc.Text = "Min. Finanças"
        '
        'MenuRemunSuplementos1
        '
        Me.MenuRemunSuplementos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuRemunSuplementos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuRemunSuplementos1.Location = New System.Drawing.Point(0, 0)
        Me.MenuRemunSuplementos1.Name = "MenuRemunSuplementos1"
        Me.MenuRemunSuplementos1.Size = New System.Drawing.Size(992, 374)
        Me.MenuRemunSuplementos1.TabIndex = 0
        '
        'TabFiltros
        '
        Me.TabFiltros.BackColor = System.Drawing.Color.White
        Me.TabFiltros.Controls.Add(Me.MenuFiltros1)
        Me.TabFiltros.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabFiltros.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabFiltros.Location = New System.Drawing.Point(0, 0)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Size = New System.Drawing.Size(992, 374)
        Me.TabFiltros.TabIndex = 4
        Me.TabFiltros.Text = "Filtros"
        '
        'MenuFiltros1
        '
        Me.MenuFiltros1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuFiltros1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuFiltros1.Location = New System.Drawing.Point(0, 0)
        Me.MenuFiltros1.Name = "MenuFiltros1"
        Me.MenuFiltros1.Size = New System.Drawing.Size(992, 374)
        Me.MenuFiltros1.TabIndex = 0
        '
        'MenuGestao
        '
        Me.Controls.Add(Me.TabGestao)
        Me.Size = New System.Drawing.Size(1000, 400)
        CType(Me.TabGestao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGestao.ResumeLayout(False)
        Me.TabBalancoSocial.ResumeLayout(False)
        Me.TabDGAEP.ResumeLayout(False)
        Me.TabMinFinanc.ResumeLayout(False)
        Me.TabFiltros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabGestao As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabDocumentos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabBalancoSocial As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabDGAEP As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuDGAEP1 As MenuDGAEP
    Friend WithEvents MenuBalancoSoc1 As MenuBalancoSoc
    Friend WithEvents TabFiltros As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuFiltros1 As MenuFiltros
    Friend WithEvents TabMinFinanc As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuRemunSuplementos1 As MenuRemunSuplementos

End Class
