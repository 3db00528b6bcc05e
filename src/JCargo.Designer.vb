<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JCargo
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer (do not touch)
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.txtDataTermo = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.TxtReducaoCL = New Pessoal.TextBoxComVirgula()
        Me.CmbAnoLectivo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbCargo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtHoras = New Pessoal.TextBoxComVirgula()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim lblReducaoCL As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblAnoLectivo As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblCargo As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblInicio As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblTermo As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblHoras As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        lblCargo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(454, 190)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar Dados")
        '
        'lblReducaoCL
        '
        lblReducaoCL.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblReducaoCL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblReducaoCL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblReducaoCL.Location = New System.Drawing.Point(3, 140)
        lblReducaoCL.Name = "lblReducaoCL"
        lblReducaoCL.Size = New System.Drawing.Size(84, 23)
        lblReducaoCL.TabIndex = 0
        lblReducaoCL.Text = "Redução CL"
        lblReducaoCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnoLectivo
        '
        lblAnoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblAnoLectivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAnoLectivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblAnoLectivo.Location = New System.Drawing.Point(3, 0)
        lblAnoLectivo.Name = "lblAnoLectivo"
        lblAnoLectivo.Size = New System.Drawing.Size(84, 23)
        lblAnoLectivo.TabIndex = 0
        lblAnoLectivo.Text = "Ano Lectivo"
        lblAnoLectivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCargo
        '
        lblCargo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblCargo.Controls.Add(Me.Label3)
        lblCargo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCargo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblCargo.Location = New System.Drawing.Point(3, 28)
        lblCargo.Name = "lblCargo"
        lblCargo.Size = New System.Drawing.Size(84, 23)
        lblCargo.TabIndex = 0
        lblCargo.Text = "Cargo"
        lblCargo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(0, -28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Instituição:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInicio
        '
        lblInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(3, 56)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(84, 23)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Início"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTermo
        '
        lblTermo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTermo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblTermo.Location = New System.Drawing.Point(3, 84)
        lblTermo.Name = "lblTermo"
        lblTermo.Size = New System.Drawing.Size(84, 23)
        lblTermo.TabIndex = 0
        lblTermo.Text = "Termo"
        lblTermo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHoras
        '
        lblHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        lblHoras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblHoras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblHoras.Location = New System.Drawing.Point(3, 112)
        lblHoras.Name = "lblHoras"
        lblHoras.Size = New System.Drawing.Size(84, 23)
        lblHoras.TabIndex = 0
        lblHoras.Text = "Horas"
        lblHoras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 370.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtDataTermo, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDataInicio, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TxtReducaoCL, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbAnoLectivo, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCargo, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(lblReducaoCL, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(lblAnoLectivo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(lblCargo, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(lblInicio, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(lblTermo, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(lblHoras, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TxtHoras, 2, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 11)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(475, 168)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtDataTermo
        '
        Me.txtDataTermo.AllowDrag = False
        Me.txtDataTermo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataTermo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataTermo.CustomStyle = "Masked"
        Me.txtDataTermo.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataTermo.Location = New System.Drawing.Point(106, 87)
        Me.txtDataTermo.Mask = "##-##-####"
        Me.txtDataTermo.Name = "txtDataTermo"
        Me.txtDataTermo.Size = New System.Drawing.Size(69, 20)
        Me.txtDataTermo.TabIndex = 1
        Me.txtDataTermo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataInicio
        '
        Me.txtDataInicio.AllowDrag = False
        Me.txtDataInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataInicio.CustomStyle = "Masked"
        Me.txtDataInicio.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataInicio.Location = New System.Drawing.Point(106, 59)
        Me.txtDataInicio.Mask = "##-##-####"
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.Size = New System.Drawing.Size(69, 20)
        Me.txtDataInicio.TabIndex = 1
        Me.txtDataInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtReducaoCL
        '
        Me.TxtReducaoCL.AllowDrag = False
        Me.TxtReducaoCL.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtReducaoCL.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtReducaoCL.ForeColor = System.Drawing.Color.DimGray
        Me.TxtReducaoCL.Location = New System.Drawing.Point(106, 143)
        Me.TxtReducaoCL.Name = "TxtReducaoCL"
        Me.TxtReducaoCL.Size = New System.Drawing.Size(35, 20)
        Me.TxtReducaoCL.TabIndex = 0
        Me.TxtReducaoCL.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbAnoLectivo
        '
        Me.CmbAnoLectivo.BackColor = System.Drawing.Color.White
        Me.CmbAnoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbAnoLectivo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnoLectivo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbAnoLectivo.Location = New System.Drawing.Point(106, 3)
        Me.CmbAnoLectivo.Name = "CmbAnoLectivo"
        Me.CmbAnoLectivo.Size = New System.Drawing.Size(107, 21)
        Me.CmbAnoLectivo.TabIndex = 0
        '
        'CmbCargo
        '
        Me.CmbCargo.BackColor = System.Drawing.Color.White
        Me.CmbCargo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbCargo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbCargo.DropDownWidth = 520
        Me.CmbCargo.ForeColor = System.Drawing.Color.DimGray
        Me.CmbCargo.Location = New System.Drawing.Point(106, 31)
        Me.CmbCargo.MaxDropDownItems = 20
        Me.CmbCargo.Name = "CmbCargo"
        Me.CmbCargo.Size = New System.Drawing.Size(364, 21)
        Me.CmbCargo.TabIndex = 0
        '
        'TxtHoras
        '
        Me.TxtHoras.AllowDrag = False
        Me.TxtHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtHoras.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtHoras.ForeColor = System.Drawing.Color.DimGray
        Me.TxtHoras.Location = New System.Drawing.Point(106, 115)
        Me.TxtHoras.Name = "TxtHoras"
        Me.TxtHoras.Size = New System.Drawing.Size(35, 20)
        Me.TxtHoras.TabIndex = 0
        Me.TxtHoras.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JCargo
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
        Me.Size = New System.Drawing.Size(496, 223)
        Me.Text = "INSERIR/EDITAR CARGO"
        lblCargo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents CmbCargo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TxtHoras As Pessoal.TextBoxComVirgula
    Friend WithEvents TxtReducaoCL As Pessoal.TextBoxComVirgula
    Friend WithEvents CmbAnoLectivo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDataInicio As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataTermo As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
