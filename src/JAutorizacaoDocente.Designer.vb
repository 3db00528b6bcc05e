<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAutorizacaoDocente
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
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.btAutorizarGenerico = New Gizmox.WebGUI.Forms.Button
        Me.btInformacao = New Gizmox.WebGUI.Forms.Button
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.rdbAutorizo = New Gizmox.WebGUI.Forms.RadioButton
        Me.rdbNaoAutorizo = New Gizmox.WebGUI.Forms.RadioButton
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.ckbEntregouPlanoAulas = New Gizmox.WebGUI.Forms.CheckBox
        Me.txtObservacoes = New Gizmox.WebGUI.Forms.TextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btAutorizarGenerico
        '
        Me.btAutorizarGenerico.BackColor = System.Drawing.Color.White
        Me.btAutorizarGenerico.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAutorizarGenerico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btAutorizarGenerico.Location = New System.Drawing.Point(105, 153)
        Me.btAutorizarGenerico.Name = "btAutorizarGenerico"
        Me.btAutorizarGenerico.Size = New System.Drawing.Size(175, 25)
        Me.btAutorizarGenerico.TabIndex = 0
        Me.btAutorizarGenerico.Text = "Autorizar todas as faltas"
        Me.ToolTip1.SetToolTip(Me.btAutorizarGenerico, "Autorizar todas as faltas")
        '
        'btInformacao
        '
        Me.btInformacao.BackColor = System.Drawing.Color.White
        Me.btInformacao.CustomTemplate = "BtInfo_Style"
        Me.btInformacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btInformacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btInformacao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btInformacao.Location = New System.Drawing.Point(8, 154)
        Me.btInformacao.Name = "btInformacao"
        Me.btInformacao.Size = New System.Drawing.Size(23, 25)
        Me.btInformacao.TabIndex = 0
        Me.btInformacao.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btInformacao, "Consultar Dados do Registo")
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(358, 155)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.DarkGray
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(100, 23)
        Label1.TabIndex = 0
        Label1.Text = "Observações:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 55)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(100, 23)
        Label2.TabIndex = 0
        Label2.Text = "Observações:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 347.0!))
        Me.TableLayoutPanel1.Controls.Add(Label2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtObservacoes, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(347, 141)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel1.Controls.Add(Me.rdbAutorizo)
        Me.FlowLayoutPanel1.Controls.Add(Me.rdbNaoAutorizo)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(341, 18)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'rdbAutorizo
        '
        Me.rdbAutorizo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rdbAutorizo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAutorizo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbAutorizo.Location = New System.Drawing.Point(3, 3)
        Me.rdbAutorizo.Name = "rdbAutorizo"
        Me.rdbAutorizo.Size = New System.Drawing.Size(171, 24)
        Me.rdbAutorizo.TabIndex = 0
        Me.rdbAutorizo.Text = "Autorizo"
        '
        'rdbNaoAutorizo
        '
        Me.rdbNaoAutorizo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rdbNaoAutorizo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbNaoAutorizo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.rdbNaoAutorizo.Location = New System.Drawing.Point(208, 0)
        Me.rdbNaoAutorizo.Margin = New Gizmox.WebGUI.Forms.Padding(37, 0, 0, 0)
        Me.rdbNaoAutorizo.Name = "rdbNaoAutorizo"
        Me.rdbNaoAutorizo.Size = New System.Drawing.Size(122, 24)
        Me.rdbNaoAutorizo.TabIndex = 0
        Me.rdbNaoAutorizo.Text = "Não Autorizo"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.FlowLayoutPanel2.Controls.Add(Me.ckbEntregouPlanoAulas)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 27)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(341, 25)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'ckbEntregouPlanoAulas
        '
        Me.ckbEntregouPlanoAulas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEntregouPlanoAulas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbEntregouPlanoAulas.Location = New System.Drawing.Point(3, 3)
        Me.ckbEntregouPlanoAulas.Name = "ckbEntregouPlanoAulas"
        Me.ckbEntregouPlanoAulas.Size = New System.Drawing.Size(179, 24)
        Me.ckbEntregouPlanoAulas.TabIndex = 0
        Me.ckbEntregouPlanoAulas.Text = "Entregou plano de aulas"
        '
        'txtObservacoes
        '
        Me.txtObservacoes.AllowDrag = False
        Me.txtObservacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtObservacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtObservacoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtObservacoes.Location = New System.Drawing.Point(3, 82)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObservacoes.Size = New System.Drawing.Size(340, 55)
        Me.txtObservacoes.TabIndex = 0
        '
        'JAutorizacaoDocente
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.Controls.Add(Me.btAutorizarGenerico)
        Me.Controls.Add(Me.btInformacao)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.CmdGravar)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(386, 185)
        Me.Text = "AUTORIZAR COMUNICAÇÃO"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents rdbAutorizo As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rdbNaoAutorizo As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbEntregouPlanoAulas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btInformacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btAutorizarGenerico As Gizmox.WebGUI.Forms.Button
End Class
