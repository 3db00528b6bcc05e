<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRetroativosHExtraIGEFEDetail
    Inherits InovarMais.Core.Web.FormBase

    'Required by the Web Form Designer.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'REQUIRED by the Web Form Designer.
    'It may be modified using the Web Form Designer. Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGDetail = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndice = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencBase = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCoeficiente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRecebido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNovoValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAReceber = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGDetail
        '
        Me.DGDetail.AllowDrag = False
        Me.DGDetail.AllowUserToAddRows = False
        Me.DGDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DGDetail.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGDetail.BackgroundColor = System.Drawing.Color.White
        Me.DGDetail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGDetail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGDetail.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGDetail.ColumnHeadersHeight = 26
        Me.DGDetail.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAno, Me.dgtMes, Me.dgtIndice, Me.dgtHorario, Me.dgtFF, Me.dgtVencBase, Me.dgtCoeficiente, Me.dgtRubrica, Me.dgtRecebido, Me.dgtNovoValor, Me.dgtAReceber})
        Me.DGDetail.DisableNavigation = True
        Me.DGDetail.ItemsPerPage = 17
        Me.DGDetail.Location = New System.Drawing.Point(5, 3)
        Me.DGDetail.MultiSelect = False
        Me.DGDetail.Name = "DGDetail"
        Me.DGDetail.ReadOnly = True
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDetail.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DGDetail.RowHeadersVisible = False
        Me.DGDetail.RowHeadersWidth = 50
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGDetail.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.DGDetail.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDetail.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDetail.Size = New System.Drawing.Size(786, 354)
        Me.DGDetail.TabIndex = 0
        Me.DGDetail.UseInternalPaging = False
        '
        'dgtAno
        '
        Me.dgtAno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtAno.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtAno.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAno.HeaderText = "Ano"
        Me.dgtAno.Name = "dgtAno"
        Me.dgtAno.ReadOnly = True
        Me.dgtAno.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtAno.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtAno.Width = 50
        '
        'dgtMes
        '
        Me.dgtMes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.dgtMes.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtMes.HeaderText = "Mês"
        Me.dgtMes.Name = "dgtMes"
        Me.dgtMes.ReadOnly = True
        Me.dgtMes.Width = 90
        '
        'dgtIndice
        '
        Me.dgtIndice.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndice.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtIndice.HeaderText = "Indice"
        Me.dgtIndice.Name = "dgtIndice"
        Me.dgtIndice.ReadOnly = True
        Me.dgtIndice.Width = 40
        '
        'dgtHorario
        '
        Me.dgtHorario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorario.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtHorario.HeaderText = "Horário"
        Me.dgtHorario.Name = "dgtHorario"
        Me.dgtHorario.ReadOnly = True
        Me.dgtHorario.Width = 70
        '
        'dgtFF
        '
        Me.dgtFF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFF.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtFF.HeaderText = "FF"
        Me.dgtFF.Name = "dgtFF"
        Me.dgtFF.ReadOnly = True
        Me.dgtFF.Width = 50
        '
        'dgtVencBase
        '
        Me.dgtVencBase.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtVencBase.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtVencBase.HeaderText = "Venc. Base"
        Me.dgtVencBase.Name = "dgtVencBase"
        Me.dgtVencBase.ReadOnly = True
        Me.dgtVencBase.Width = 80
        '
        'dgtCoeficiente
        '
        Me.dgtCoeficiente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtCoeficiente.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtCoeficiente.HeaderText = "Coeficiente"
        Me.dgtCoeficiente.Name = "dgtCoeficiente"
        Me.dgtCoeficiente.ReadOnly = True
        Me.dgtCoeficiente.Width = 70
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtRubrica.HeaderText = "Rubrica"
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        '
        'dgtRecebido
        '
        Me.dgtRecebido.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtRecebido.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtRecebido.HeaderText = "Recebido"
        Me.dgtRecebido.Name = "dgtRecebido"
        Me.dgtRecebido.ReadOnly = True
        Me.dgtRecebido.Width = 80
        '
        'dgtNovoValor
        '
        Me.dgtNovoValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtNovoValor.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtNovoValor.HeaderText = "Novo Valor"
        Me.dgtNovoValor.Name = "dgtNovoValor"
        Me.dgtNovoValor.ReadOnly = True
        Me.dgtNovoValor.Width = 80
        '
        'dgtAReceber
        '
        Me.dgtAReceber.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 1, 0)
        Me.dgtAReceber.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtAReceber.HeaderText = "A Receber"
        Me.dgtAReceber.Name = "dgtAReceber"
        Me.dgtAReceber.ReadOnly = True
        Me.dgtAReceber.Width = 80
        '
        'lblTotal
        '
        Me.lblTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(687, 357)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(104, 23)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "0"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JRetroativosHExtraIGEFEDetail
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.DGDetail)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(800, 389)
        Me.Text = "ESCOLAS DOS REGISTOS BIOGRÁFICOS"
        CType(Me.DGDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGDetail As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIndice As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencBase As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRecebido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNovoValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAReceber As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtCoeficiente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

End Class
