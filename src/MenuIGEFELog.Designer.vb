<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuIGEFELog
    Inherits InovarMais.Core.Web.UserControlBase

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
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.txtRelatorioExportacao = New Gizmox.WebGUI.Forms.TextBox
        Me.btErros = New Gizmox.WebGUI.Forms.Button
        Me.btFicheiro = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.btPessoalEnviado = New Gizmox.WebGUI.Forms.Button
        Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel2.Controls.Add(Me.btPessoalEnviado)
        Panel2.Controls.Add(Me.txtRelatorioExportacao)
        Panel2.Controls.Add(Me.btErros)
        Panel2.Controls.Add(Me.btFicheiro)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(0, 0)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(569, 94)
        Panel2.TabIndex = 3
        '
        'txtRelatorioExportacao
        '
        txtRelatorioExportacao.AllowDrag = False
        Me.txtRelatorioExportacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtRelatorioExportacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRelatorioExportacao.Location = New System.Drawing.Point(3, 3)
        Me.txtRelatorioExportacao.Multiline = True
        Me.txtRelatorioExportacao.Name = "txtRelatorioExportacao"
        Me.txtRelatorioExportacao.ReadOnly = True
        Me.txtRelatorioExportacao.Size = New System.Drawing.Size(535, 86)
        Me.txtRelatorioExportacao.TabIndex = 0
        '
        'btErros
        '
        Me.btErros.BackColor = System.Drawing.Color.White
        Me.btErros.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btErros.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btErros.Location = New System.Drawing.Point(542, 4)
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
        Me.btFicheiro.Location = New System.Drawing.Point(542, 31)
        Me.btFicheiro.Name = "btFicheiro"
        Me.btFicheiro.Size = New System.Drawing.Size(23, 25)
        Me.btFicheiro.TabIndex = 1
        Me.btFicheiro.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btFicheiro, "Descarregar o Ficheiro Gerado na Exportação")
        '
        'btPessoalEnviado
        '
        Me.btPessoalEnviado.BackColor = System.Drawing.Color.White
        Me.btPessoalEnviado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPessoalEnviado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btPessoalEnviado.Location = New System.Drawing.Point(542, 64)
        Me.btPessoalEnviado.Name = "btPessoalEnviado"
        Me.btPessoalEnviado.Size = New System.Drawing.Size(23, 25)
        Me.btPessoalEnviado.TabIndex = 1
        Me.btPessoalEnviado.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btPessoalEnviado, "Ver docentes/não docentes enviados")
        Me.btPessoalEnviado.Visible = False
        '
        'MenuIGEFELog
        '
        Me.Controls.Add(Panel2)
        Me.Size = New System.Drawing.Size(569, 94)
        Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btErros As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtRelatorioExportacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btPessoalEnviado As Gizmox.WebGUI.Forms.Button
End Class
