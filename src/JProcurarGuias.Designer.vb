<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JProcurarGuias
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
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarGuia = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGDescricaoGuias = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumeroGuia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDescricao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCorrigir = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgt = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtProcurar = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.DGDescricaoGuias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(7, 3)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(67, 23)
        Label6.TabIndex = 0
        Label6.Text = "Nº da Guia"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(702, 332)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'btApagarGuia
        '
        Me.btApagarGuia.BackColor = System.Drawing.Color.White
        Me.btApagarGuia.CustomTemplate = "BtApagar_Style"
        Me.btApagarGuia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarGuia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarGuia.Location = New System.Drawing.Point(8, 334)
        Me.btApagarGuia.Name = "btApagarGuia"
        Me.btApagarGuia.Size = New System.Drawing.Size(23, 25)
        Me.btApagarGuia.TabIndex = 2
        Me.btApagarGuia.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarGuia, "Apagar Guia")
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DGDescricaoGuias)
        Me.Panel3.Location = New System.Drawing.Point(9, 38)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(716, 290)
        Me.Panel3.TabIndex = 3
        '
        'DGDescricaoGuias
        '
        Me.DGDescricaoGuias.AllowDrag = False
        Me.DGDescricaoGuias.AllowUserToAddRows = False
        Me.DGDescricaoGuias.AllowUserToResizeColumns = False
        Me.DGDescricaoGuias.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoGuias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGDescricaoGuias.BackgroundColor = System.Drawing.Color.White
        Me.DGDescricaoGuias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGDescricaoGuias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGDescricaoGuias.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDescricaoGuias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGDescricaoGuias.ColumnHeadersHeight = 26
        Me.DGDescricaoGuias.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAno, Me.dgtData, Me.dgtNumeroGuia, Me.dgtDescricao, Me.dgtValor, Me.dgtDataPagamento, Me.dgtCorrigir, Me.dgt})
        Me.DGDescricaoGuias.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGDescricaoGuias.Location = New System.Drawing.Point(0, 0)
        Me.DGDescricaoGuias.Name = "DGDescricaoGuias"
        Me.DGDescricaoGuias.RowHeadersVisible = False
        Me.DGDescricaoGuias.RowHeadersWidth = 50
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDescricaoGuias.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGDescricaoGuias.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDescricaoGuias.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDescricaoGuias.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGDescricaoGuias.Size = New System.Drawing.Size(716, 290)
        Me.DGDescricaoGuias.TabIndex = 0
        Me.DGDescricaoGuias.UseInternalPaging = False
        '
        'dgtAno
        '
        Me.dgtAno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAno.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtAno.HeaderText = "Ano"
        Me.dgtAno.Name = "dgtAno"
        Me.dgtAno.Width = 50
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.Width = 80
        '
        'dgtNumeroGuia
        '
        Me.dgtNumeroGuia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroGuia.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtNumeroGuia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroGuia.HeaderText = "N.º Guia"
        Me.dgtNumeroGuia.Name = "dgtNumeroGuia"
        Me.dgtNumeroGuia.ReadOnly = True
        Me.dgtNumeroGuia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroGuia.Width = 57
        '
        'dgtDescricao
        '
        Me.dgtDescricao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDescricao.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtDescricao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescricao.HeaderText = "Descrição"
        Me.dgtDescricao.Name = "dgtDescricao"
        Me.dgtDescricao.ReadOnly = True
        Me.dgtDescricao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescricao.Width = 246
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtValor.Width = 70
        '
        'dgtDataPagamento
        '
        Me.dgtDataPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataPagamento.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDataPagamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataPagamento.HeaderText = "Data Pag."
        Me.dgtDataPagamento.Name = "dgtDataPagamento"
        Me.dgtDataPagamento.ReadOnly = True
        Me.dgtDataPagamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataPagamento.Width = 80
        '
        'dgtCorrigir
        '
        Me.dgtCorrigir.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCorrigir.HeaderText = "Corrigir"
        Me.dgtCorrigir.Name = "dgtCorrigir"
        Me.dgtCorrigir.Width = 70
        '
        'dgt
        '
        Me.dgt.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgt.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt.HeaderText = " "
        Me.dgt.Name = "dgt"
        Me.dgt.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt.Width = 42
        '
        'txtProcurar
        '
        Me.txtProcurar.AllowDrag = False
        Me.txtProcurar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcurar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.NoBorder
        Me.txtProcurar.CustomStyle = "Masked"
        Me.txtProcurar.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcurar.Location = New System.Drawing.Point(77, 6)
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(54, 20)
        Me.txtProcurar.TabIndex = 1
        Me.txtProcurar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JProcurarGuias
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.NoBorder
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.txtProcurar)
        Me.Controls.Add(Me.btApagarGuia)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.Panel3)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(734, 366)
        Me.Text = "PROCURAR POR NÚMERO DE GUIA"
        Me.Panel3.ResumeLayout(False)
        CType(Me.DGDescricaoGuias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGDescricaoGuias As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumeroGuia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDescricao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtProcurar As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btApagarGuia As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtAno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtCorrigir As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
End Class
