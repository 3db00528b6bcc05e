<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuValidacaoPessoal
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
        Me.btMostrarTodosErros = New Gizmox.WebGUI.Forms.Button()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.lbAno = New Gizmox.WebGUI.Forms.Label()
        Me.btValidar = New Gizmox.WebGUI.Forms.Button()
        Me.fllpResultadoValidacao = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.lblTitulo = New Gizmox.WebGUI.Forms.Label()
        Me.pnlDados = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.CellBorderStyle = Gizmox.WebGUI.Forms.TableLayoutPanelCellBorderStyle.None
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 265.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 9.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Panel1, 1, 4)
        TableLayoutPanel1.Controls.Add(Me.fllpResultadoValidacao, 1, 3)
        TableLayoutPanel1.Controls.Add(Me.Panel3, 3, 1)
        TableLayoutPanel1.Controls.Add(Me.pnlDados, 3, 3)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.GrowStyle = Gizmox.WebGUI.Forms.TableLayoutPanelGrowStyle.AddRows
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 6
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(727, 374)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel2.Controls.Add(Me.btMostrarTodosErros)
        Panel2.Controls.Add(Me.Label1)
        Panel2.Controls.Add(Me.lbAno)
        Panel2.Controls.Add(Me.btValidar)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(265, 30)
        Panel2.TabIndex = 0
        '
        'btMostrarTodosErros
        '
        Me.btMostrarTodosErros.BackColor = System.Drawing.Color.White
        Me.btMostrarTodosErros.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMostrarTodosErros.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btMostrarTodosErros.Location = New System.Drawing.Point(239, 2)
        Me.btMostrarTodosErros.Name = "btMostrarTodosErros"
        Me.btMostrarTodosErros.Size = New System.Drawing.Size(23, 25)
        Me.btMostrarTodosErros.TabIndex = 2
        Me.btMostrarTodosErros.Tag = "T"
        Me.btMostrarTodosErros.Text = "T"
        Me.ToolTip1.SetToolTip(Me.btMostrarTodosErros, "Mostrar Todas as Validações")
        Me.btMostrarTodosErros.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(95, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "para validar dados"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAno
        '
        Me.lbAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lbAno.Location = New System.Drawing.Point(4, 4)
        Me.lbAno.Name = "lbAno"
        Me.lbAno.Size = New System.Drawing.Size(63, 23)
        Me.lbAno.TabIndex = 0
        Me.lbAno.Text = "Clique em "
        Me.lbAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btValidar
        '
        Me.btValidar.BackColor = System.Drawing.Color.White
        Me.btValidar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btValidar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btValidar.Location = New System.Drawing.Point(68, 3)
        Me.btValidar.Name = "btValidar"
        Me.btValidar.Size = New System.Drawing.Size(23, 25)
        Me.btValidar.TabIndex = 2
        Me.btValidar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.btValidar, "Validar dados dos Funcionários/Docentes")
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(5, 361)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(265, 8)
        Panel1.TabIndex = 0
        '
        'fllpResultadoValidacao
        '
        Me.fllpResultadoValidacao.AutoScroll = True
        Me.fllpResultadoValidacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.fllpResultadoValidacao.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.TopDown
        Me.fllpResultadoValidacao.Location = New System.Drawing.Point(5, 35)
        Me.fllpResultadoValidacao.Name = "fllpResultadoValidacao"
        Me.fllpResultadoValidacao.Size = New System.Drawing.Size(265, 326)
        Me.fllpResultadoValidacao.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblTitulo)
        Me.Panel3.Location = New System.Drawing.Point(279, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(443, 30)
        Me.Panel3.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(443, 30)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDados
        '
        Me.pnlDados.AutoScroll = True
        Me.pnlDados.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.pnlDados.Location = New System.Drawing.Point(279, 35)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(443, 326)
        Me.pnlDados.TabIndex = 0
        '
        'MenuValidacaoPessoal
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(727, 374)
        Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents fllpResultadoValidacao As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents btValidar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblTitulo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents pnlDados As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btMostrarTodosErros As Gizmox.WebGUI.Forms.Button
End Class
