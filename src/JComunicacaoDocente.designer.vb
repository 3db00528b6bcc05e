<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JComunicacaoDocente
    Inherits InovarMais.Core.Web.FormBase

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
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Me.FLP1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.dtpDataInicioFalta = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.chkT1 = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT2 = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT3 = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT4 = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT5 = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT6 = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkT7 = New Gizmox.WebGUI.Forms.CheckBox
        Me.txtNumeroDias = New Gizmox.WebGUI.Forms.TextBox
        Me.ckbSegundaFaltaDia = New Gizmox.WebGUI.Forms.CheckBox
        Me.FlowLayoutPanel3 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.ckbEntregouPlanoAulas = New Gizmox.WebGUI.Forms.CheckBox
        Me.FlowLayoutPanel4 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtDescricaoMotivo = New Gizmox.WebGUI.Forms.TextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Label5 = New Gizmox.WebGUI.Forms.Label
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Label3 = New Gizmox.WebGUI.Forms.Label
        Me.FLP1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(404, 203)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(136, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data de início da falta"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(144, 23)
        Label2.TabIndex = 0
        Label2.Text = "Motivo / Observações:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(340, 2)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(31, 18)
        Label3.TabIndex = 1
        Label3.Text = "Dias"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FLP1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDescricaoMotivo, 0, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(422, 189)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'FLP1
        '
        Me.FLP1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FLP1.Controls.Add(Label1)
        Me.FLP1.Controls.Add(Me.dtpDataInicioFalta)
        Me.FLP1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FLP1.Location = New System.Drawing.Point(3, 3)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.Size = New System.Drawing.Size(422, 34)
        Me.FLP1.TabIndex = 0
        Me.FLP1.WrapContents = False
        '
        'dtpDataInicioFalta
        '
        Me.dtpDataInicioFalta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.dtpDataInicioFalta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dtpDataInicioFalta.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpDataInicioFalta.CustomFormat = "dd-MM-yyyy"
        Me.dtpDataInicioFalta.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDataInicioFalta.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDataInicioFalta.Location = New System.Drawing.Point(145, 3)
        Me.dtpDataInicioFalta.Name = "dtpDataInicioFalta"
        Me.dtpDataInicioFalta.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataInicioFalta.TabIndex = 0
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT1)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT2)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT3)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT4)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT5)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT6)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkT7)
        Me.FlowLayoutPanel2.Controls.Add(Label3)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumeroDias)
        Me.FlowLayoutPanel2.Controls.Add(Me.ckbSegundaFaltaDia)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 37)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(422, 47)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'chkT1
        '
        Me.chkT1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT1.Location = New System.Drawing.Point(3, 3)
        Me.chkT1.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkT1.Name = "chkT1"
        Me.chkT1.Size = New System.Drawing.Size(49, 24)
        Me.chkT1.TabIndex = 0
        Me.chkT1.Text = "1ºT"
        '
        'chkT2
        '
        Me.chkT2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT2.Location = New System.Drawing.Point(58, 3)
        Me.chkT2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkT2.Name = "chkT2"
        Me.chkT2.Size = New System.Drawing.Size(49, 24)
        Me.chkT2.TabIndex = 0
        Me.chkT2.Text = "2ºT"
        '
        'chkT3
        '
        Me.chkT3.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT3.Location = New System.Drawing.Point(113, 3)
        Me.chkT3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkT3.Name = "chkT3"
        Me.chkT3.Size = New System.Drawing.Size(49, 24)
        Me.chkT3.TabIndex = 0
        Me.chkT3.Text = "3ºT"
        '
        'chkT4
        '
        Me.chkT4.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT4.Location = New System.Drawing.Point(168, 3)
        Me.chkT4.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkT4.Name = "chkT4"
        Me.chkT4.Size = New System.Drawing.Size(49, 24)
        Me.chkT4.TabIndex = 0
        Me.chkT4.Text = "4ºT"
        '
        'chkT5
        '
        Me.chkT5.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT5.Location = New System.Drawing.Point(223, 3)
        Me.chkT5.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkT5.Name = "chkT5"
        Me.chkT5.Size = New System.Drawing.Size(49, 24)
        Me.chkT5.TabIndex = 0
        Me.chkT5.Text = "5ºT"
        '
        'chkT6
        '
        Me.chkT6.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT6.Location = New System.Drawing.Point(278, 3)
        Me.chkT6.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkT6.Name = "chkT6"
        Me.chkT6.Size = New System.Drawing.Size(49, 24)
        Me.chkT6.TabIndex = 0
        Me.chkT6.Text = "6ºT"
        '
        'chkT7
        '
        Me.chkT7.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.chkT7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkT7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkT7.Location = New System.Drawing.Point(3, 33)
        Me.chkT7.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkT7.Name = "chkT7"
        Me.chkT7.Size = New System.Drawing.Size(46, 24)
        Me.chkT7.TabIndex = 0
        Me.chkT7.Text = "7ºT"
        '
        'txtNumeroDias
        '
        Me.txtNumeroDias.AllowDrag = False
        Me.txtNumeroDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDias.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDias.Location = New System.Drawing.Point(373, 2)
        Me.txtNumeroDias.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 0, 0)
        Me.txtNumeroDias.Name = "txtNumeroDias"
        Me.txtNumeroDias.Size = New System.Drawing.Size(36, 20)
        Me.txtNumeroDias.TabIndex = 0
        Me.txtNumeroDias.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ckbSegundaFaltaDia
        '
        Me.ckbSegundaFaltaDia.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.ckbSegundaFaltaDia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbSegundaFaltaDia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.ckbSegundaFaltaDia.Location = New System.Drawing.Point(20, 28)
        Me.ckbSegundaFaltaDia.Margin = New Gizmox.WebGUI.Forms.Padding(20, 2, 0, 0)
        Me.ckbSegundaFaltaDia.Name = "ckbSegundaFaltaDia"
        Me.ckbSegundaFaltaDia.Size = New System.Drawing.Size(113, 24)
        Me.ckbSegundaFaltaDia.TabIndex = 0
        Me.ckbSegundaFaltaDia.Text = "2ª falta do dia"
        Me.ckbSegundaFaltaDia.Visible = False
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel3.Controls.Add(Me.ckbEntregouPlanoAulas)
        Me.FlowLayoutPanel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 84)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(422, 24)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.WrapContents = False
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
        Me.ckbEntregouPlanoAulas.Visible = False
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel4.Controls.Add(Label2)
        Me.FlowLayoutPanel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 108)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(422, 22)
        Me.FlowLayoutPanel4.TabIndex = 0
        Me.FlowLayoutPanel4.WrapContents = False
        '
        'txtDescricaoMotivo
        '
        Me.txtDescricaoMotivo.AllowDrag = False
        Me.txtDescricaoMotivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoMotivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoMotivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoMotivo.Location = New System.Drawing.Point(3, 130)
        Me.txtDescricaoMotivo.Multiline = True
        Me.txtDescricaoMotivo.Name = "txtDescricaoMotivo"
        Me.txtDescricaoMotivo.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricaoMotivo.Size = New System.Drawing.Size(409, 55)
        Me.txtDescricaoMotivo.TabIndex = 0
        '
        'ToolTip1
        '
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(134, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 23)
        Me.Label5.TabIndex = 0
        '
        'JComunicacaoDocente
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(433, 232)
        Me.Text = "COMUNICAR FALTA"
        Me.FLP1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button  'Botão Gravar
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel   'TableLayoutPanel1
    Friend WithEvents FLP1 As Gizmox.WebGUI.Forms.FlowLayoutPanel                 'Data Inicio Falta
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel     'Dias e Tempos
    Friend WithEvents FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel     'Ckb Entregou Planos de Aulas
    Friend WithEvents FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel     'Motivo Label
    Friend WithEvents txtDescricaoMotivo As Gizmox.WebGUI.Forms.TextBox           'Txt Descrição do Motivo
    Friend WithEvents dtpDataInicioFalta As Gizmox.WebGUI.Forms.DateTimePicker    'Dtp Data de inicio da falta
    Friend WithEvents ckbSegundaFaltaDia As Gizmox.WebGUI.Forms.CheckBox          'CheckBox Segunda falta dia
    Friend WithEvents ckbEntregouPlanoAulas As Gizmox.WebGUI.Forms.CheckBox       'CheckBox Entrega Plano de Aulas
    Friend WithEvents txtNumeroDias As Gizmox.WebGUI.Forms.TextBox                'Txt Numero de Dias
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkT1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT2 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT3 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT4 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT5 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT6 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkT7 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
End Class
