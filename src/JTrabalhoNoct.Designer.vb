<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JTrabalhoNoct
    Inherits InovarMais.Core.Web.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtHoras = New Pessoal.TextBoxComVirgula()
        Me.txtHCompleto = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorRetroactivoR = New Pessoal.TextBoxComVirgula()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtValorRetroactivo = New Pessoal.TextBoxComVirgula()
        Me.txtTotalHorario = New Pessoal.TextBoxComVirgula()
        Me.lbValorDia = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.CmdGravar.Location = New System.Drawing.Point(326, 124)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label6.Location = New System.Drawing.Point(16, 92)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(187, 23)
        Label6.TabIndex = 0
        Label6.Text = "Retroactivos Anos Anteriores"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label13.Location = New System.Drawing.Point(23, 53)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(107, 23)
        Label13.TabIndex = 0
        Label13.Text = "Mês Início Cálculo"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label2.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label2.Location = New System.Drawing.Point(16, 6)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(88, 23)
        Label2.TabIndex = 0
        Label2.Text = "Horas Abonar"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Label3.Location = New System.Drawing.Point(16, 47)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(187, 23)
        Label3.TabIndex = 0
        Label3.Text = "Retroactivos do Corrente Ano"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHoras
        '
        Me.txtHoras.AllowDrag = False
        Me.txtHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras.Location = New System.Drawing.Point(103, 9)
        Me.txtHoras.MaxLength = 8
        Me.txtHoras.Name = "txtHoras"
        Me.txtHoras.Size = New System.Drawing.Size(44, 20)
        Me.txtHoras.TabIndex = 6
        Me.txtHoras.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHoras, "Faça ""Enter"" depois de alterar o nº de Horas para o programa calcular o valor final")
        '
        'txtHCompleto
        '
        Me.txtHCompleto.AllowDrag = False
        Me.txtHCompleto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHCompleto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHCompleto.ForeColor = System.Drawing.Color.DimGray
        Me.txtHCompleto.Location = New System.Drawing.Point(231, 9)
        Me.txtHCompleto.MaxLength = 3
        Me.txtHCompleto.Name = "txtHCompleto"
        Me.txtHCompleto.Size = New System.Drawing.Size(30, 20)
        Me.txtHCompleto.TabIndex = 6
        Me.txtHCompleto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHCompleto, "Faça ""Enter"" depois de alterar o Horário Completo para o programa calcular o valor final")
        '
        'txtValorRetroactivoR
        '
        Me.txtValorRetroactivoR.AllowDrag = False
        Me.txtValorRetroactivoR.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorRetroactivoR.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorRetroactivoR.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorRetroactivoR.Location = New System.Drawing.Point(282, 92)
        Me.txtValorRetroactivoR.MaxLength = 8
        Me.txtValorRetroactivoR.Name = "txtValorRetroactivoR"
        Me.txtValorRetroactivoR.Size = New System.Drawing.Size(67, 20)
        Me.txtValorRetroactivoR.TabIndex = 6
        Me.txtValorRetroactivoR.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 192
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(241, 181, 181)
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtValorRetroactivo
        '
        Me.txtValorRetroactivo.AllowDrag = False
        Me.txtValorRetroactivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorRetroactivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorRetroactivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorRetroactivo.Location = New System.Drawing.Point(282, 47)
        Me.txtValorRetroactivo.MaxLength = 8
        Me.txtValorRetroactivo.Name = "txtValorRetroactivo"
        Me.txtValorRetroactivo.Size = New System.Drawing.Size(67, 20)
        Me.txtValorRetroactivo.TabIndex = 6
        Me.txtValorRetroactivo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalHorario
        '
        Me.txtTotalHorario.AllowDrag = False
        Me.txtTotalHorario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalHorario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalHorario.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalHorario.Location = New System.Drawing.Point(282, 9)
        Me.txtTotalHorario.MaxLength = 8
        Me.txtTotalHorario.Name = "txtTotalHorario"
        Me.txtTotalHorario.Size = New System.Drawing.Size(67, 20)
        Me.txtTotalHorario.TabIndex = 6
        Me.txtTotalHorario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lbValorDia
        '
        Me.lbValorDia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbValorDia.ForeColor = System.Drawing.Color.FromArgb(36, 152, 181)
        Me.lbValorDia.Location = New System.Drawing.Point(154, 7)
        Me.lbValorDia.Name = "lbValorDia"
        Me.lbValorDia.Size = New System.Drawing.Size(76, 23)
        Me.lbValorDia.TabIndex = 0
        Me.lbValorDia.Text = "H. Completo"
        Me.lbValorDia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JTrabalhoNoct
        '
        Me.BackColor = System.Drawing.Color.FromArgb(233, 246, 221)
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(63, 134, 4))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.lbValorDia)
        Me.Controls.Add(Me.txtHoras)
        Me.Controls.Add(Me.txtTotalHorario)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtValorRetroactivo)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtHCompleto)
        Me.Controls.Add(Me.txtValorRetroactivoR)
        Me.Controls.Add(Label6)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(365, 156)
        Me.Text = "SUBSÍDIO DE TRABALHO NOCTURNO"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtValorRetroactivoR As Pessoal.TextBoxComVirgula
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtHCompleto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorRetroactivo As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotalHorario As Pessoal.TextBoxComVirgula
    Friend WithEvents txtHoras As Pessoal.TextBoxComVirgula
    Friend WithEvents lbValorDia As Gizmox.WebGUI.Forms.Label
End Class
