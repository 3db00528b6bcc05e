<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuSIOE
    Inherits InovarMais.Core.Web.UserControlBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Panel3 As Gizmox.WebGUI.Forms.Panel
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.flpExportacaoLOG = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.btnSaidaTrabalhadores = New Gizmox.WebGUI.Forms.Button()
        Me.btnExportarExcel = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.ckbExportar = New Gizmox.WebGUI.Forms.CheckBox()
        Me.BtEnviar = New Gizmox.WebGUI.Forms.Button()
        Me.txtChaveAcessoSIOE = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnFreguesias = New Gizmox.WebGUI.Forms.Button()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 369.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 13.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 600.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Me.GroupBox1, 3, 4)
        TableLayoutPanel1.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 4)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 8
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 12.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 63.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 475)
        TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox1.Controls.Add(Me.flpExportacaoLOG)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(387, 47)
        Me.GroupBox1.Name = "GroupBox1"
        TableLayoutPanel1.SetRowSpan(Me.GroupBox1, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(600, 423)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Relatório da exportação "
        '
        'flpExportacaoLOG
        '
        Me.flpExportacaoLOG.AutoScroll = True
        Me.flpExportacaoLOG.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.flpExportacaoLOG.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.flpExportacaoLOG.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.TopDown
        Me.flpExportacaoLOG.Location = New System.Drawing.Point(3, 17)
        Me.flpExportacaoLOG.Name = "flpExportacaoLOG"
        Me.flpExportacaoLOG.Size = New System.Drawing.Size(594, 403)
        Me.flpExportacaoLOG.TabIndex = 0
        Me.flpExportacaoLOG.WrapContents = False
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        TableLayoutPanel1.SetColumnSpan(Panel2, 3)
        Panel2.Controls.Add(Me.btnFreguesias)
        Panel2.Controls.Add(Me.btnSaidaTrabalhadores)
        Panel2.Controls.Add(Me.btnExportarExcel)
        Panel2.Controls.Add(Me.cmbMes)
        Panel2.Controls.Add(Me.cmbAno)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(Label2)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(976, 24)
        Panel2.TabIndex = 0
        '
        'btnSaidaTrabalhadores
        '
        Me.btnSaidaTrabalhadores.BackColor = System.Drawing.Color.White
        Me.btnSaidaTrabalhadores.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaidaTrabalhadores.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnSaidaTrabalhadores.Location = New System.Drawing.Point(350, 3)
        Me.btnSaidaTrabalhadores.Name = "btnSaidaTrabalhadores"
        Me.btnSaidaTrabalhadores.Size = New System.Drawing.Size(158, 21)
        Me.btnSaidaTrabalhadores.TabIndex = 0
        Me.btnSaidaTrabalhadores.Text = "Saída de trabalhadores"
        '
        'btnExportarExcel
        '
        Me.btnExportarExcel.BackColor = System.Drawing.Color.White
        Me.btnExportarExcel.CustomTemplate = "btnExcel_Style"
        Me.btnExportarExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportarExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnExportarExcel.Location = New System.Drawing.Point(311, 3)
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(23, 21)
        Me.btnExportarExcel.TabIndex = 1
        Me.btnExportarExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btnExportarExcel, "Exportar dados para excel")
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Location = New System.Drawing.Point(166, 2)
        Me.cmbMes.MaxDropDownItems = 15
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(107, 25)
        Me.cmbMes.TabIndex = 1
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.Location = New System.Drawing.Point(39, 3)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(63, 25)
        Me.cmbAno.TabIndex = 1
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label3.Location = New System.Drawing.Point(125, 1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(47, 23)
        Label3.TabIndex = 0
        Label3.Text = "Mês"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(36, 23)
        Label2.TabIndex = 0
        Label2.Text = "Ano"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 47)
        Me.GroupBox2.Name = "GroupBox2"
        TableLayoutPanel1.SetRowSpan(Me.GroupBox2, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(369, 423)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ckbExportar)
        Me.Panel4.Controls.Add(Me.BtEnviar)
        Me.Panel4.Controls.Add(Label4)
        Me.Panel4.Controls.Add(Me.txtChaveAcessoSIOE)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(363, 403)
        Me.Panel4.TabIndex = 0
        '
        'ckbExportar
        '
        Me.ckbExportar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbExportar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbExportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.ckbExportar.Location = New System.Drawing.Point(148, 42)
        Me.ckbExportar.Name = "ckbExportar"
        Me.ckbExportar.Size = New System.Drawing.Size(154, 20)
        Me.ckbExportar.TabIndex = 0
        Me.ckbExportar.Text = "Gerar e Enviar Ficheiro"
        '
        'BtEnviar
        '
        Me.BtEnviar.BackColor = System.Drawing.Color.White
        Me.BtEnviar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtEnviar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtEnviar.Location = New System.Drawing.Point(329, 39)
        Me.BtEnviar.Name = "BtEnviar"
        Me.BtEnviar.Size = New System.Drawing.Size(23, 25)
        Me.BtEnviar.TabIndex = 1
        Me.BtEnviar.Text = "E"
        Me.ToolTip1.SetToolTip(Me.BtEnviar, "Gravar/Enviar Ficheiro")
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(12, 9)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(148, 20)
        Label4.TabIndex = 0
        Label4.Text = "Chave de acesso SIOE"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtChaveAcessoSIOE
        '
        Me.txtChaveAcessoSIOE.AllowDrag = False
        Me.txtChaveAcessoSIOE.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtChaveAcessoSIOE.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtChaveAcessoSIOE.Enabled = False
        Me.txtChaveAcessoSIOE.Location = New System.Drawing.Point(163, 9)
        Me.txtChaveAcessoSIOE.Name = "txtChaveAcessoSIOE"
        Me.txtChaveAcessoSIOE.Size = New System.Drawing.Size(189, 20)
        Me.txtChaveAcessoSIOE.TabIndex = 0
        '
        'Panel3
        '
        Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(690, 38)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(294, 193)
        Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(TableLayoutPanel1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 475)
        Me.Panel1.TabIndex = 1
        '
        'btnFreguesias
        '
        Me.btnFreguesias.BackColor = System.Drawing.Color.White
        Me.btnFreguesias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFreguesias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnFreguesias.Location = New System.Drawing.Point(528, 3)
        Me.btnFreguesias.Name = "btnFreguesias"
        Me.btnFreguesias.Size = New System.Drawing.Size(111, 20)
        Me.btnFreguesias.TabIndex = 0
        Me.btnFreguesias.Text = "Freguesias"
        '
        'MenuSIOE
        '
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(992, 475)
        Me.GroupBox1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents flpExportacaoLOG As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtChaveAcessoSIOE As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BtEnviar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbExportar As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btnExportarExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnSaidaTrabalhadores As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnFreguesias As Gizmox.WebGUI.Forms.Button

End Class
