<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JIGEFEValidPessoalDetails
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
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataInicioEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRecuperacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 10
        '
        'btExcel
        '
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.CustomTemplate = "btnExcel_Style"
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btExcel.Location = New System.Drawing.Point(820, 6)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar dados para Excel")
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGPessoal.ColumnHeadersHeight = 26
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtEscalao, Me.dgtDataInicioEscalao, Me.dgtRecuperacao, DataGridViewTextBoxColumn1})
        Me.DGPessoal.ItemsPerPage = 50
        Me.DGPessoal.Location = New System.Drawing.Point(6, 5)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = True
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGPessoal.Size = New System.Drawing.Size(837, 474)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 80
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 250
        '
        'dgtEscalao
        '
        Me.dgtEscalao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEscalao.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtEscalao.HeaderText = "Escalão"
        Me.dgtEscalao.Name = "dgtEscalao"
        Me.dgtEscalao.ReadOnly = True
        Me.dgtEscalao.Width = 60
        '
        'dgtDataInicioEscalao
        '
        Me.dgtDataInicioEscalao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataInicioEscalao.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtDataInicioEscalao.HeaderText = "Inicio Escalão"
        Me.dgtDataInicioEscalao.Name = "dgtDataInicioEscalao"
        Me.dgtDataInicioEscalao.ReadOnly = True
        Me.dgtDataInicioEscalao.Width = 95
        '
        'dgtRecuperacao
        '
        Me.dgtRecuperacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtRecuperacao.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtRecuperacao.HeaderText = "Recuperação"
        Me.dgtRecuperacao.Name = "dgtRecuperacao"
        Me.dgtRecuperacao.ReadOnly = True
        '
        'JIGEFEValidPessoalDetails
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.DGPessoal)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(850, 487)
        Me.Text = "VALIDAÇÃO IGEFE"
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRecuperacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtDataInicioEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
