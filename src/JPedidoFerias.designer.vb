<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JPedidoFerias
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
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dgtDiasAcumulados As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.DGFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDiasFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCmbHoras = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtCmbTipoFalta = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.pnlCalendario = New Gizmox.WebGUI.Forms.Panel()
        Me.DGTabelaDias = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDiasDireito = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiasJaMarcados = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiasPorMarcar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label()
        Me.btPedidosRejeitados = New Gizmox.WebGUI.Forms.Button()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        dgtDiasAcumulados = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGTabelaDias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle38
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 20
        '
        'dgtDiasAcumulados
        '
        dgtDiasAcumulados.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dgtDiasAcumulados.DefaultCellStyle = DataGridViewCellStyle3
        dgtDiasAcumulados.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        dgtDiasAcumulados.HeaderText = "Dias acumulados"
        dgtDiasAcumulados.Name = "dgtDiasAcumulados"
        dgtDiasAcumulados.ReadOnly = True
        dgtDiasAcumulados.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        dgtDiasAcumulados.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        dgtDiasAcumulados.Width = 130
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(794, 509)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'DGFaltas
        '
        Me.DGFaltas.AllowDrag = False
        Me.DGFaltas.AllowUserToAddRows = False
        Me.DGFaltas.AllowUserToDeleteRows = False
        Me.DGFaltas.AllowUserToOrderColumns = True
        Me.DGFaltas.AllowUserToResizeColumns = False
        Me.DGFaltas.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGFaltas.BackgroundColor = System.Drawing.Color.White
        Me.DGFaltas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGFaltas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFaltas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.DGFaltas.ColumnHeadersHeight = 30
        Me.DGFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDiasFalta, Me.dgtCmbHoras, Me.dgtCmbTipoFalta, DataGridViewTextBoxColumn1})
        Me.DGFaltas.Location = New System.Drawing.Point(530, 69)
        Me.DGFaltas.Name = "DGFaltas"
        Me.DGFaltas.RowHeadersVisible = False
        Me.DGFaltas.RowHeadersWidth = 50
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGFaltas.RowsDefaultCellStyle = DataGridViewCellStyle35
        Me.DGFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGFaltas.Size = New System.Drawing.Size(287, 413)
        Me.DGFaltas.TabIndex = 0
        Me.DGFaltas.UseInternalPaging = False
        '
        'dgtDiasFalta
        '
        Me.dgtDiasFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasFalta.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgtDiasFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasFalta.HeaderText = "Dia"
        Me.dgtDiasFalta.Name = "dgtDiasFalta"
        Me.dgtDiasFalta.ReadOnly = True
        Me.dgtDiasFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasFalta.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasFalta.Width = 70
        '
        'dgtCmbHoras
        '
        Me.dgtCmbHoras.AutoComplete = False
        Me.dgtCmbHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbHoras.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgtCmbHoras.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbHoras.HeaderText = "Horas"
        Me.dgtCmbHoras.Name = "dgtCmbHoras"
        Me.dgtCmbHoras.Width = 60
        '
        'dgtCmbTipoFalta
        '
        Me.dgtCmbTipoFalta.AutoComplete = False
        Me.dgtCmbTipoFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtCmbTipoFalta.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtCmbTipoFalta.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtCmbTipoFalta.DropDownWidth = 300
        Me.dgtCmbTipoFalta.HeaderText = "Tipo"
        Me.dgtCmbTipoFalta.Name = "dgtCmbTipoFalta"
        Me.dgtCmbTipoFalta.Width = 135
        '
        'pnlCalendario
        '
        Me.pnlCalendario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.pnlCalendario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.pnlCalendario.Location = New System.Drawing.Point(5, 69)
        Me.pnlCalendario.Name = "pnlCalendario"
        Me.pnlCalendario.Size = New System.Drawing.Size(518, 465)
        Me.pnlCalendario.TabIndex = 0
        '
        'DGTabelaDias
        '
        Me.DGTabelaDias.AllowDrag = False
        Me.DGTabelaDias.AllowUserToAddRows = False
        Me.DGTabelaDias.AllowUserToDeleteRows = False
        Me.DGTabelaDias.AllowUserToOrderColumns = True
        Me.DGTabelaDias.AllowUserToResizeColumns = False
        Me.DGTabelaDias.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTabelaDias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGTabelaDias.BackgroundColor = System.Drawing.Color.White
        Me.DGTabelaDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGTabelaDias.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTabelaDias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGTabelaDias.ColumnHeadersHeight = 30
        Me.DGTabelaDias.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDiasDireito, dgtDiasAcumulados, Me.dgtDiasJaMarcados, Me.dgtDiasPorMarcar})
        Me.DGTabelaDias.Enabled = False
        Me.DGTabelaDias.Location = New System.Drawing.Point(5, 5)
        Me.DGTabelaDias.Name = "DGTabelaDias"
        Me.DGTabelaDias.ReadOnly = True
        Me.DGTabelaDias.RowHeadersVisible = False
        Me.DGTabelaDias.RowHeadersWidth = 50
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGTabelaDias.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGTabelaDias.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTabelaDias.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTabelaDias.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGTabelaDias.Size = New System.Drawing.Size(518, 54)
        Me.DGTabelaDias.TabIndex = 0
        Me.DGTabelaDias.UseInternalPaging = False
        '
        'dgtDiasDireito
        '
        Me.dgtDiasDireito.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgtDiasDireito.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDiasDireito.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiasDireito.HeaderText = "Dias por direito"
        Me.dgtDiasDireito.Name = "dgtDiasDireito"
        Me.dgtDiasDireito.ReadOnly = True
        Me.dgtDiasDireito.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDiasDireito.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDiasDireito.Width = 130
        '
        'dgtDiasJaMarcados
        '
        Me.dgtDiasJaMarcados.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiasJaMarcados.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDiasJaMarcados.HeaderText = "Dias já marcados"
        Me.dgtDiasJaMarcados.Name = "dgtDiasJaMarcados"
        Me.dgtDiasJaMarcados.ReadOnly = True
        Me.dgtDiasJaMarcados.Width = 130
        '
        'dgtDiasPorMarcar
        '
        Me.dgtDiasPorMarcar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgtDiasPorMarcar.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtDiasPorMarcar.HeaderText = "Dias por marcar"
        Me.dgtDiasPorMarcar.Name = "dgtDiasPorMarcar"
        Me.dgtDiasPorMarcar.ReadOnly = True
        Me.dgtDiasPorMarcar.Width = 130
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(529, 482)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(261, 52)
        Me.lblTotal.TabIndex = 1
        Me.lblTotal.Text = "Total de dias :  0"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btPedidosRejeitados
        '
        Me.btPedidosRejeitados.BackColor = System.Drawing.Color.White
        Me.btPedidosRejeitados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPedidosRejeitados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btPedidosRejeitados.Location = New System.Drawing.Point(532, 20)
        Me.btPedidosRejeitados.Name = "btPedidosRejeitados"
        Me.btPedidosRejeitados.Size = New System.Drawing.Size(285, 25)
        Me.btPedidosRejeitados.TabIndex = 0
        Me.btPedidosRejeitados.Text = "Ver pedidos não aceites"
        Me.btPedidosRejeitados.Visible = False
        '
        'JPedidoFerias
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btPedidosRejeitados)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.DGTabelaDias)
        Me.Controls.Add(Me.pnlCalendario)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.DGFaltas)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(825, 539)
        Me.Text = "PEDIDO DE FÉRIAS"
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGTabelaDias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDiasFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCmbHoras As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtCmbTipoFalta As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlCalendario As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGTabelaDias As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDiasDireito As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiasJaMarcados As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiasPorMarcar As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btPedidosRejeitados As Gizmox.WebGUI.Forms.Button
End Class
