<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuIGEFESEPALog
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtRelatorioExportacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.btErros = New Gizmox.WebGUI.Forms.Button()
        Me.btFicheiro = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.GBFF = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Panel2.SuspendLayout()
        Me.GBFF.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel2.Controls.Add(Me.GBFF)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(575, 129)
        Me.Panel2.TabIndex = 3
        '
        'txtRelatorioExportacao
        '
        Me.txtRelatorioExportacao.AllowDrag = False
        Me.txtRelatorioExportacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtRelatorioExportacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRelatorioExportacao.Location = New System.Drawing.Point(4, 19)
        Me.txtRelatorioExportacao.Multiline = True
        Me.txtRelatorioExportacao.Name = "txtRelatorioExportacao"
        Me.txtRelatorioExportacao.ReadOnly = True
        Me.txtRelatorioExportacao.Size = New System.Drawing.Size(533, 101)
        Me.txtRelatorioExportacao.TabIndex = 0
        '
        'btErros
        '
        Me.btErros.BackColor = System.Drawing.Color.White
        Me.btErros.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btErros.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btErros.Location = New System.Drawing.Point(541, 19)
        Me.btErros.Name = "btErros"
        Me.btErros.Size = New System.Drawing.Size(23, 25)
        Me.btErros.TabIndex = 0
        Me.btErros.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btErros, "Ver relatório de Envio")
        '
        'btFicheiro
        '
        Me.btFicheiro.BackColor = System.Drawing.Color.White
        Me.btFicheiro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFicheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btFicheiro.Location = New System.Drawing.Point(541, 95)
        Me.btFicheiro.Name = "btFicheiro"
        Me.btFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btFicheiro.TabIndex = 1
        Me.btFicheiro.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btFicheiro, "Ver Ficheiro Gerado na Exportação")
        '
        'GBFF
        '
        Me.GBFF.Controls.Add(Me.txtRelatorioExportacao)
        Me.GBFF.Controls.Add(Me.btFicheiro)
        Me.GBFF.Controls.Add(Me.btErros)
        Me.GBFF.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GBFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GBFF.Location = New System.Drawing.Point(2, 2)
        Me.GBFF.Name = "GBFF"
        Me.GBFF.Size = New System.Drawing.Size(568, 125)
        Me.GBFF.TabIndex = 2
        Me.GBFF.TabStop = False
        '
        'MenuIGEFESEPALog
        '
        Me.Controls.Add(Me.Panel2)
        Me.Size = New System.Drawing.Size(575, 129)
        Me.Panel2.ResumeLayout(False)
        Me.GBFF.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btErros As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtRelatorioExportacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBFF As Gizmox.WebGUI.Forms.GroupBox
End Class
