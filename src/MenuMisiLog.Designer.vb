<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuMisiLog
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtRelatorioExportacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.btErros = New Gizmox.WebGUI.Forms.Button()
        Me.btFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btFicheiroIGEFE = New Gizmox.WebGUI.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.Panel2.Controls.Add(Me.btFicheiroIGEFE)
        Me.Panel2.Controls.Add(Me.txtRelatorioExportacao)
        Me.Panel2.Controls.Add(Me.btErros)
        Me.Panel2.Controls.Add(Me.btFicheiro)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(569, 138)
        Me.Panel2.TabIndex = 3
        '
        'txtRelatorioExportacao
        '
        Me.txtRelatorioExportacao.AllowDrag = False
        Me.txtRelatorioExportacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtRelatorioExportacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRelatorioExportacao.Location = New System.Drawing.Point(3, 3)
        Me.txtRelatorioExportacao.Multiline = True
        Me.txtRelatorioExportacao.Name = "txtRelatorioExportacao"
        Me.txtRelatorioExportacao.ReadOnly = True
        Me.txtRelatorioExportacao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtRelatorioExportacao.Size = New System.Drawing.Size(535, 201)
        Me.txtRelatorioExportacao.TabIndex = 0
        '
        'btErros
        '
        Me.btErros.BackColor = System.Drawing.Color.White
        Me.btErros.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btErros.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btErros.Location = New System.Drawing.Point(541, 179)
        Me.btErros.Name = "btErros"
        Me.btErros.Size = New System.Drawing.Size(23, 25)
        Me.btErros.TabIndex = 0
        Me.btErros.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btErros, "Ver relatório de erros da Exportação")
        '
        'btFicheiro
        '
        Me.btFicheiro.BackColor = System.Drawing.Color.White
        Me.btFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFicheiro.Location = New System.Drawing.Point(542, 179)
        Me.btFicheiro.Name = "btFicheiro"
        Me.btFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btFicheiro.TabIndex = 1
        Me.btFicheiro.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btFicheiro, "Descarregar o Ficheiro Gerado na Exportação para a MISI")
        '
        'btFicheiroIGEFE
        '
        Me.btFicheiroIGEFE.BackColor = System.Drawing.Color.White
        Me.btFicheiroIGEFE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFicheiroIGEFE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFicheiroIGEFE.Location = New System.Drawing.Point(541, 3)
        Me.btFicheiroIGEFE.Name = "btFicheiroIGEFE"
        Me.btFicheiroIGEFE.Size = New System.Drawing.Size(23, 25)
        Me.btFicheiroIGEFE.TabIndex = 0
        Me.btFicheiroIGEFE.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btFicheiroIGEFE, "Descarregar o Ficheiro Gerado na Exportação para o IGEFE")
        '
        'MenuMisiLog
        '
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(569, 210)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btErros As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtRelatorioExportacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btFicheiroIGEFE As Gizmox.WebGUI.Forms.Button
End Class
