<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDespacharFaltasDocentes
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Gizmox Form Designer
    ' It can be modified using the Gizmox Form Designer.  
    ' Do not modify it using the code editor. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGListaFaltasDocente = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDataComunicacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataAutorizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDiaDaSemana = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTempos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbSegundaFalta = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.BtNao = New Gizmox.WebGUI.Forms.Button()
        Me.BtSim = New Gizmox.WebGUI.Forms.Button()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGListaFaltasDocente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGListaFaltasDocente
        '
        Me.DGListaFaltasDocente.AllowDrag = False
        Me.DGListaFaltasDocente.AllowUserToAddRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFaltasDocente.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaFaltasDocente.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFaltasDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer)))
        Me.DGListaFaltasDocente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFaltasDocente.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGListaFaltasDocente.ColumnHeadersHeight = 26
        Me.DGListaFaltasDocente.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataComunicacao, Me.dgtDataAutorizacao, Me.dgtDataFalta, Me.dgtTipo, Me.dgtDiaDaSemana, Me.dgtTempos, Me.dgckbSegundaFalta})
        Me.DGListaFaltasDocente.ItemsPerPage = 30
        Me.DGListaFaltasDocente.Location = New System.Drawing.Point(19, 7)
        Me.DGListaFaltasDocente.Name = "DGListaFaltasDocente"
        Me.DGListaFaltasDocente.ReadOnly = True
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFaltasDocente.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGListaFaltasDocente.RowHeadersVisible = False
        Me.DGListaFaltasDocente.RowHeadersWidth = 50
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaFaltasDocente.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFaltasDocente.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFaltasDocente.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFaltasDocente.Size = New System.Drawing.Size(596, 200)
        Me.DGListaFaltasDocente.TabIndex = 0
        Me.DGListaFaltasDocente.UseInternalPaging = False
        '
        'dgtDataComunicacao
        '
        Me.dgtDataComunicacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataComunicacao.DefaultCellStyle = DataGridViewCellStyle2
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
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDataAutorizacao.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFalta.DefaultCellStyle = DataGridViewCellStyle5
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
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 60
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTipo.Width = 320
        '
        'dgtDiaDaSemana
        '
        Me.dgtDiaDaSemana.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDiaDaSemana.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDiaDaSemana.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDiaDaSemana.HeaderText = "D"
        Me.dgtDiaDaSemana.MinimumWidth = 20
        Me.dgtDiaDaSemana.Name = "dgtDiaDaSemana"
        Me.dgtDiaDaSemana.ReadOnly = True
        Me.dgtDiaDaSemana.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDiaDaSemana.Width = 25
        '
        'dgtTempos
        '
        Me.dgtTempos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTempos.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtTempos.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTempos.HeaderText = "T"
        Me.dgtTempos.MinimumWidth = 20
        Me.dgtTempos.Name = "dgtTempos"
        Me.dgtTempos.ReadOnly = True
        Me.dgtTempos.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTempos.Width = 22
        '
        'dgckbSegundaFalta
        '
        Me.dgckbSegundaFalta.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = False
        DataGridViewCellStyle11.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.dgckbSegundaFalta.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgckbSegundaFalta.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckbSegundaFalta.HeaderText = "2ª F"
        Me.dgckbSegundaFalta.MinimumWidth = 35
        Me.dgckbSegundaFalta.Name = "dgckbSegundaFalta"
        Me.dgckbSegundaFalta.ReadOnly = True
        Me.dgckbSegundaFalta.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgckbSegundaFalta.Visible = False
        Me.dgckbSegundaFalta.Width = 55
        '
        'BtNao
        '
        Me.BtNao.BackColor = System.Drawing.Color.White
        Me.BtNao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtNao.Location = New System.Drawing.Point(493, 213)
        Me.BtNao.Name = "BtNao"
        Me.BtNao.Size = New System.Drawing.Size(40, 25)
        Me.BtNao.TabIndex = 0
        Me.BtNao.Text = "Não"
        '
        'BtSim
        '
        Me.BtSim.BackColor = System.Drawing.Color.White
        Me.BtSim.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtSim.Location = New System.Drawing.Point(433, 213)
        Me.BtSim.Name = "BtSim"
        Me.BtSim.Size = New System.Drawing.Size(40, 25)
        Me.BtSim.TabIndex = 0
        Me.BtSim.Text = "Sim"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(22, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(439, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pretende aplicar o mesmo despacho ás restantes faltas da listagem :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JDespacharFaltasDocentes
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtSim)
        Me.Controls.Add(Me.BtNao)
        Me.Controls.Add(Me.DGListaFaltasDocente)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(640, 249)
        Me.Text = "DESPACHAR FALTAS"
        CType(Me.DGListaFaltasDocente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGListaFaltasDocente As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataComunicacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataAutorizacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDiaDaSemana As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTempos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbSegundaFalta As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BtNao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BtSim As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
