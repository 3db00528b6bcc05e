<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JIGEFEPessoalEnviado
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dhtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtUoResp = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkPessoal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkAssiduidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkVencimentos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkTempoServivo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtchkCessacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.chkOutrasUOs = New Gizmox.WebGUI.Forms.CheckBox()
        DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewTextBoxColumn7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle41
        DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn7.HeaderText = " "
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.ReadOnly = True
        DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn7.Width = 10
        '
        'DGPessoal
        '
        Me.DGPessoal.AllowDrag = False
        Me.DGPessoal.AllowUserToAddRows = False
        Me.DGPessoal.AllowUserToResizeColumns = False
        Me.DGPessoal.AllowUserToResizeRows = False
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle42
        Me.DGPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGPessoal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGPessoal.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle43.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle43.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.DGPessoal.ColumnHeadersHeight = 33
        Me.DGPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dhtProcesso, Me.dgtNome, Me.dgtDocente, Me.dgtUoResp, Me.dgtchkPessoal, Me.dgtchkAssiduidade, Me.dgtchkVencimentos, Me.dgtchkTempoServivo, Me.dgtchkCessacao, DataGridViewTextBoxColumn7})
        Me.DGPessoal.ItemsPerPage = 50
        Me.DGPessoal.Location = New System.Drawing.Point(4, 36)
        Me.DGPessoal.Name = "DGPessoal"
        Me.DGPessoal.ReadOnly = True
        Me.DGPessoal.RowHeadersVisible = False
        Me.DGPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle45.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPessoal.RowsDefaultCellStyle = DataGridViewCellStyle45
        Me.DGPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPessoal.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGPessoal.Size = New System.Drawing.Size(956, 436)
        Me.DGPessoal.TabIndex = 0
        Me.DGPessoal.UseInternalPaging = False
        '
        'dhtProcesso
        '
        Me.dhtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle46.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dhtProcesso.DefaultCellStyle = DataGridViewCellStyle46
        Me.dhtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dhtProcesso.HeaderText = "Processo"
        Me.dhtProcesso.Name = "dhtProcesso"
        Me.dhtProcesso.ReadOnly = True
        Me.dhtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dhtProcesso.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle47.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle47.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle47
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle48.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgtDocente.HeaderText = "Doc."
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Width = 35
        '
        'dgtUoResp
        '
        Me.dgtUoResp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle49.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtUoResp.DefaultCellStyle = DataGridViewCellStyle49
        Me.dgtUoResp.HeaderText = "UO Responsável"
        Me.dgtUoResp.Name = "dgtUoResp"
        Me.dgtUoResp.ReadOnly = True
        Me.dgtUoResp.Width = 90
        '
        'dgtchkPessoal
        '
        Me.dgtchkPessoal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle50.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtchkPessoal.DefaultCellStyle = DataGridViewCellStyle50
        Me.dgtchkPessoal.HeaderText = "Fich. Pessoal"
        Me.dgtchkPessoal.Name = "dgtchkPessoal"
        Me.dgtchkPessoal.ReadOnly = True
        Me.dgtchkPessoal.ToolTipText = "Ficheiro Pessoal"
        Me.dgtchkPessoal.Width = 90
        '
        'dgtchkAssiduidade
        '
        Me.dgtchkAssiduidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle51.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtchkAssiduidade.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgtchkAssiduidade.HeaderText = "Fich. Assiduidade"
        Me.dgtchkAssiduidade.Name = "dgtchkAssiduidade"
        Me.dgtchkAssiduidade.ReadOnly = True
        Me.dgtchkAssiduidade.ToolTipText = "Ficheiro Assiduidade"
        Me.dgtchkAssiduidade.Width = 90
        '
        'dgtchkVencimentos
        '
        Me.dgtchkVencimentos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle52.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtchkVencimentos.DefaultCellStyle = DataGridViewCellStyle52
        Me.dgtchkVencimentos.HeaderText = "Fich. Vencimentos"
        Me.dgtchkVencimentos.Name = "dgtchkVencimentos"
        Me.dgtchkVencimentos.ReadOnly = True
        Me.dgtchkVencimentos.ToolTipText = "Ficheiro Vencimentos"
        Me.dgtchkVencimentos.Width = 90
        '
        'dgtchkTempoServivo
        '
        Me.dgtchkTempoServivo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle53.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtchkTempoServivo.DefaultCellStyle = DataGridViewCellStyle53
        Me.dgtchkTempoServivo.HeaderText = "Fich. Temp. Serviço"
        Me.dgtchkTempoServivo.Name = "dgtchkTempoServivo"
        Me.dgtchkTempoServivo.ReadOnly = True
        Me.dgtchkTempoServivo.ToolTipText = "Ficheiro Tempo de Serviço"
        Me.dgtchkTempoServivo.Width = 90
        '
        'dgtchkCessacao
        '
        Me.dgtchkCessacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle54.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtchkCessacao.DefaultCellStyle = DataGridViewCellStyle54
        Me.dgtchkCessacao.HeaderText = "Fich. Cessação"
        Me.dgtchkCessacao.Name = "dgtchkCessacao"
        Me.dgtchkCessacao.ReadOnly = True
        Me.dgtchkCessacao.ToolTipText = "Ficheiro Cessação de Funções"
        Me.dgtchkCessacao.Width = 90
        '
        'chkOutrasUOs
        '
        Me.chkOutrasUOs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutrasUOs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkOutrasUOs.Location = New System.Drawing.Point(9, 6)
        Me.chkOutrasUOs.Name = "chkOutrasUOs"
        Me.chkOutrasUOs.Size = New System.Drawing.Size(386, 24)
        Me.chkOutrasUOs.TabIndex = 1
        Me.chkOutrasUOs.Text = "Apenas outras Unidades Orgânicas responsáveis pelo docente"
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(3, 477)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(522, 23)
        Label4.TabIndex = 0
        Label4.Text = "(Os docentes inativos devem ser exportados no ano/mês em que estavam ativos.)"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JIGEFEPessoalEnviado
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.chkOutrasUOs)
        Me.Controls.Add(Me.DGPessoal)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(966, 511)
        Me.Text = "PESSOAL ENVIADO NO(S) FICHEIRO(S)"
        CType(Me.DGPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dhtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkPessoal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkAssiduidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkVencimentos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkTempoServivo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtchkCessacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtUoResp As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkOutrasUOs As Gizmox.WebGUI.Forms.CheckBox
End Class
