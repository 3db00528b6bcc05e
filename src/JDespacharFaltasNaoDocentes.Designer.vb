<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDespacharFaltasNaoDocentes
    Inherits InovarMais.Core.Web.FormBase

    'FORM overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the FORM Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the FORM Designer
    'It can be modified using the FORM Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.BtSim = New Gizmox.WebGUI.Forms.Button()
        Me.BtNao = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaFaltasNaoDocente = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDataComunicacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataAutorizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHora = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbSegundaFalta = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGListaFaltasNaoDocente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(15, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(439, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pretende aplicar o mesmo despacho ás restantes faltas da listagem :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtSim
        '
        Me.BtSim.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtSim.BackColor = System.Drawing.Color.White
        Me.BtSim.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtSim.Location = New System.Drawing.Point(425, 220)
        Me.BtSim.Name = "BtSim"
        Me.BtSim.Size = New System.Drawing.Size(40, 25)
        Me.BtSim.TabIndex = 0
        Me.BtSim.Text = "Sim"
        '
        'BtNao
        '
        Me.BtNao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtNao.BackColor = System.Drawing.Color.White
        Me.BtNao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtNao.Location = New System.Drawing.Point(485, 220)
        Me.BtNao.Name = "BtNao"
        Me.BtNao.Size = New System.Drawing.Size(40, 25)
        Me.BtNao.TabIndex = 0
        Me.BtNao.Text = "Não"
        '
        'DGListaFaltasNaoDocente
        '
        Me.DGListaFaltasNaoDocente.AllowDrag = False
        Me.DGListaFaltasNaoDocente.AllowUserToAddRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasNaoDocente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DGListaFaltasNaoDocente.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltasNaoDocente.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltasNaoDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer)))
        Me.DGListaFaltasNaoDocente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFaltasNaoDocente.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasNaoDocente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DGListaFaltasNaoDocente.ColumnHeadersHeight = 26
        Me.DGListaFaltasNaoDocente.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataComunicacao, Me.dgtDataAutorizacao, Me.dgtDataFalta, Me.dgtTipo, Me.dgtDiaDaSemana, Me.dgtHora, Me.dgckbSegundaFalta})
        Me.DGListaFaltasNaoDocente.ItemsPerPage = 30
        Me.DGListaFaltasNaoDocente.Location = New System.Drawing.Point(19, 9)
        Me.DGListaFaltasNaoDocente.Name = "DGListaFaltasNaoDocente"
        Me.DGListaFaltasNaoDocente.ReadOnly = True
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasNaoDocente.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGListaFaltasNaoDocente.RowHeadersVisible = False
        Me.DGListaFaltasNaoDocente.RowHeadersWidth = 50
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltasNaoDocente.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.DGListaFaltasNaoDocente.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasNaoDocente.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltasNaoDocente.Size = New System.Drawing.Size(575, 200)
        Me.DGListaFaltasNaoDocente.TabIndex = 0
        Me.DGListaFaltasNaoDocente.UseInternalPaging = False
        '
        'dgtDataComunicacao
        '
        Me.dgtDataComunicacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataComunicacao.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgtDataComunicacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataComunicacao.HeaderText = "Pedido"
        Me.dgtDataComunicacao.Name = "dgtDataComunicacao"
        Me.dgtDataComunicacao.ReadOnly = True
        Me.dgtDataComunicacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataComunicacao.Width = 90
        '
        'dgtDataAutorizacao
        '
        Me.dgtDataAutorizacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataAutorizacao.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgtDataAutorizacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataAutorizacao.HeaderText = "Autoriza"
        Me.dgtDataAutorizacao.Name = "dgtDataAutorizacao"
        Me.dgtDataAutorizacao.ReadOnly = True
        Me.dgtDataAutorizacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataAutorizacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtDataAutorizacao.Width = 60
        '
        'dgtDataFalta
        '
        Me.dgtDataFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFalta.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgtDataFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataFalta.HeaderText = "Falta"
        Me.dgtDataFalta.MinimumWidth = 50
        Me.dgtDataFalta.Name = "dgtDataFalta"
        Me.dgtDataFalta.ReadOnly = True
        Me.dgtDataFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDataFalta.Width = 80
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle38.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 60
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTipo.Width = 238
        '
        'dgtDiaDaSemana
        '
        Me.dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle39.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaDaSemana.HeaderText = "D"
        Me.dgtDiaDaSemana.MinimumWidth = 25
        Me.dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        Me.dgtDiaDaSemana.ReadOnly = True
        Me.dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaDaSemana.Width = 25
        '
        'dgtHora
        '
        Me.dgtHora.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHora.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgtHora.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHora.HeaderText = "H"
        Me.dgtHora.MinimumWidth = 22
        Me.dgtHora.Name = "dgtHora"
        Me.dgtHora.ReadOnly = True
        Me.dgtHora.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtHora.Width = 22
        '
        'dgckbSegundaFalta
        '
        Me.dgckbSegundaFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle41.NullValue = False
        DataGridViewCellStyle41.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.dgckbSegundaFalta.DefaultCellStyle = DataGridViewCellStyle41
        Me.dgckbSegundaFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckbSegundaFalta.HeaderText = "Meio Dia"
        Me.dgckbSegundaFalta.MinimumWidth = 35
        Me.dgckbSegundaFalta.Name = "dgckbSegundaFalta"
        Me.dgckbSegundaFalta.ReadOnly = True
        Me.dgckbSegundaFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgckbSegundaFalta.Width = 60
        '
        'JDespacharFaltasNaoDocentes
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.DGListaFaltasNaoDocente)
        Me.Controls.Add(Me.BtNao)
        Me.Controls.Add(Me.BtSim)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(619, 255)
        Me.Text = "DESPACHAR FALTAS"
        CType(Me.DGListaFaltasNaoDocente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtSim As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BtNao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGListaFaltasNaoDocente As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataComunicacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataAutorizacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHora As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbSegundaFalta As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
