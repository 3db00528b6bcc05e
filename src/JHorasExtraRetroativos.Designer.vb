<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JHorasExtraRetroativos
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
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGMeses = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndice = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencRecebido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencBaseAtual = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRetroativo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVer = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtValorTotal = New Pessoal.TextBoxComVirgula()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGMeses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label11.Location = New System.Drawing.Point(12, 6)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(196, 23)
        Label11.TabIndex = 0
        Label11.Text = "Ano/Mês de Início do Retroativo"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label13.Location = New System.Drawing.Point(23, 53)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(107, 23)
        Label13.TabIndex = 0
        Label13.Text = "Mês Início Cálculo"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(475, 434)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(71, 23)
        Label1.TabIndex = 0
        Label1.Text = "TOTAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(648, 434)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'DGMeses
        '
        Me.DGMeses.AllowDrag = False
        Me.DGMeses.AllowUserToAddRows = False
        Me.DGMeses.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMeses.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMeses.BackgroundColor = System.Drawing.Color.White
        Me.DGMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGMeses.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMeses.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGMeses.ColumnHeadersHeight = 26
        Me.DGMeses.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAno, Me.dgtMes, Me.dgtIndice, Me.dgtVencRecebido, Me.dgtVencBaseAtual, Me.dgtNumHoras, Me.dgtRetroativo, Me.dgtVer})
        Me.DGMeses.ItemsPerPage = 30
        Me.DGMeses.Location = New System.Drawing.Point(9, 33)
        Me.DGMeses.Name = "DGMeses"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMeses.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGMeses.RowHeadersVisible = False
        Me.DGMeses.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGMeses.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGMeses.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMeses.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGMeses.Size = New System.Drawing.Size(661, 396)
        Me.DGMeses.TabIndex = 0
        Me.DGMeses.UseInternalPaging = False
        '
        'dgtAno
        '
        Me.dgtAno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAno.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtAno.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAno.HeaderText = "Ano"
        Me.dgtAno.Name = "dgtAno"
        Me.dgtAno.ReadOnly = True
        Me.dgtAno.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtAno.Width = 60
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtMes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtMes.Width = 115
        '
        'dgtIndice
        '
        Me.dgtIndice.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndice.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtIndice.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIndice.HeaderText = "Índice Anterior"
        Me.dgtIndice.Name = "dgtIndice"
        Me.dgtIndice.ReadOnly = True
        Me.dgtIndice.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtIndice.Width = 101
        '
        'dgtVencRecebido
        '
        Me.dgtVencRecebido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVencRecebido.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtVencRecebido.HeaderText = "Valor Recebido"
        Me.dgtVencRecebido.Name = "dgtVencRecebido"
        Me.dgtVencRecebido.ReadOnly = True
        Me.dgtVencRecebido.Width = 101
        '
        'dgtVencBaseAtual
        '
        Me.dgtVencBaseAtual.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 2, 0)
        Me.dgtVencBaseAtual.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtVencBaseAtual.HeaderText = "Venc. Atual"
        Me.dgtVencBaseAtual.Name = "dgtVencBaseAtual"
        Me.dgtVencBaseAtual.ReadOnly = True
        Me.dgtVencBaseAtual.Width = 101
        '
        'dgtNumHoras
        '
        Me.dgtNumHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumHoras.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtNumHoras.HeaderText = "Nº Horas"
        Me.dgtNumHoras.Name = "dgtNumHoras"
        Me.dgtNumHoras.ReadOnly = True
        Me.dgtNumHoras.Width = 70
        '
        'dgtRetroativo
        '
        Me.dgtRetroativo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtRetroativo.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtRetroativo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtRetroativo.HeaderText = "Retroativo"
        Me.dgtRetroativo.Name = "dgtRetroativo"
        Me.dgtRetroativo.ReadOnly = True
        Me.dgtRetroativo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtRetroativo.Width = 80
        '
        'dgtVer
        '
        Me.dgtVer.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtVer.HeaderText = " "
        Me.dgtVer.Name = "dgtVer"
        Me.dgtVer.ReadOnly = True
        Me.dgtVer.ToolTipText = "Ver detalhe"
        Me.dgtVer.Width = 25
        '
        'cmbMes
        '
        Me.cmbMes.BackColor = System.Drawing.Color.White
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbMes.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.ForeColor = System.Drawing.Color.DimGray
        Me.cmbMes.Location = New System.Drawing.Point(277, 6)
        Me.cmbMes.MaxDropDownItems = 13
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(89, 21)
        Me.cmbMes.TabIndex = 7
        '
        'txtValorTotal
        '
        Me.txtValorTotal.AllowDrag = False
        Me.txtValorTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorTotal.Location = New System.Drawing.Point(552, 436)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.Size = New System.Drawing.Size(82, 20)
        Me.txtValorTotal.TabIndex = 6
        Me.txtValorTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'cmbAno
        '
        Me.cmbAno.BackColor = System.Drawing.Color.White
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbAno.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.ForeColor = System.Drawing.Color.DimGray
        Me.cmbAno.Location = New System.Drawing.Point(208, 6)
        Me.cmbAno.MaxDropDownItems = 13
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(64, 21)
        Me.cmbAno.TabIndex = 7
        '
        'JHorasExtraRetroativos
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.cmbAno)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtValorTotal)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.cmbMes)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Me.DGMeses)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(679, 465)
        Me.Text = "RETROATIVOS HORAS EXTRAORDINÁRIAS"
        CType(Me.DGMeses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGMeses As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIndice As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRetroativo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtAno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtValorTotal As TextBoxComVirgula
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtVencRecebido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencBaseAtual As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumHoras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVer As Gizmox.WebGUI.Forms.DataGridViewImageColumn
End Class
