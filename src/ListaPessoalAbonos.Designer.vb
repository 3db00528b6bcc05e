<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaPessoalAbonos
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.DGListaPessoal = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocumento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TxtNumeroProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkInativo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnPesquisa = New Gizmox.WebGUI.Forms.Button()
        Me.chkNaoProcessados = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPND = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btSetembro = New Gizmox.WebGUI.Forms.Button()
        Me.btnVencAutomaticos = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGListaPessoal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(9, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Procurar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGListaPessoal
        '
        Me.DGListaPessoal.AllowDrag = false
        Me.DGListaPessoal.AllowUserToAddRows = false
        Me.DGListaPessoal.AllowUserToDeleteRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaPessoal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaPessoal.AutoSizeColumnsMode = CType(6,Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode)
        Me.DGListaPessoal.BackgroundColor = System.Drawing.Color.White
        Me.DGListaPessoal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaPessoal.BorderStyle = CType(2,Gizmox.WebGUI.Forms.BorderStyle)
        Me.DGListaPessoal.CellBorderStyle = CType(4,Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle2.Alignment = CType(32,Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = CType(1,Gizmox.WebGUI.Forms.DataGridViewTriState)
        Me.DGListaPessoal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaPessoal.ColumnHeadersHeight = 26
        Me.DGListaPessoal.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocumento})
        Me.DGListaPessoal.DisableNavigation = true
        Me.DGListaPessoal.Dock = CType(1,Gizmox.WebGUI.Forms.DockStyle)
        Me.DGListaPessoal.ItemsPerPage = 30
        Me.DGListaPessoal.Location = New System.Drawing.Point(0, 0)
        Me.DGListaPessoal.MultiSelect = false
        Me.DGListaPessoal.Name = "DGListaPessoal"
        Me.DGListaPessoal.ReadOnly = true
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = CType(1,Gizmox.WebGUI.Forms.DataGridViewTriState)
        Me.DGListaPessoal.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaPessoal.RowHeadersVisible = false
        Me.DGListaPessoal.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGListaPessoal.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaPessoal.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaPessoal.ScrollBars = CType(2,Gizmox.WebGUI.Forms.ScrollBars)
        Me.DGListaPessoal.Size = New System.Drawing.Size(364, 449)
        Me.DGListaPessoal.TabIndex = 0
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = CType(1,Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle5.Alignment = CType(32,Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = true
        Me.dgtNumeroProcesso.Resizable = CType(1,Gizmox.WebGUI.Forms.DataGridViewTriState)
        Me.dgtNumeroProcesso.Width = 50
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = CType(1,Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle7.Alignment = CType(16,Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = true
        Me.dgtNome.Resizable = CType(1,Gizmox.WebGUI.Forms.DataGridViewTriState)
        Me.dgtNome.SortMode = CType(2,Gizmox.WebGUI.Forms.DataGridViewColumnSortMode)
        Me.dgtNome.Width = 215
        '
        'dgtDocumento
        '
        Me.dgtDocumento.AutoSizeMode = CType(1,Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle8.Alignment = CType(32,Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtDocumento.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDocumento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocumento.HeaderText = "Doc."
        Me.dgtDocumento.Name = "dgtDocumento"
        Me.dgtDocumento.ReadOnly = true
        Me.dgtDocumento.Resizable = CType(1,Gizmox.WebGUI.Forms.DataGridViewTriState)
        Me.dgtDocumento.Width = 51
        '
        'TxtNumeroProcesso
        '
        Me.TxtNumeroProcesso.AllowDrag = false
        Me.TxtNumeroProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TxtNumeroProcesso.BorderStyle = CType(1,Gizmox.WebGUI.Forms.BorderStyle)
        Me.TxtNumeroProcesso.ForeColor = System.Drawing.Color.Gray
        Me.TxtNumeroProcesso.Location = New System.Drawing.Point(68, 3)
        Me.TxtNumeroProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtNumeroProcesso.Name = "TxtNumeroProcesso"
        Me.TxtNumeroProcesso.Size = New System.Drawing.Size(249, 20)
        Me.TxtNumeroProcesso.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TxtNumeroProcesso, "Procurar por número de processo ou nome")
        '
        'chkInativo
        '
        Me.chkInativo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInativo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkInativo.Location = New System.Drawing.Point(5, 24)
        Me.chkInativo.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.chkInativo.Name = "chkInativo"
        Me.chkInativo.Size = New System.Drawing.Size(68, 24)
        Me.chkInativo.TabIndex = 1
        Me.chkInativo.Text = "Inactivo"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(CType(2,Gizmox.WebGUI.Forms.SizeType), 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Dock = CType(1,Gizmox.WebGUI.Forms.DockStyle)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(CType(1,Gizmox.WebGUI.Forms.SizeType), 48.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(CType(2,Gizmox.WebGUI.Forms.SizeType), 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(370, 503)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnPesquisa)
        Me.Panel2.Controls.Add(Me.chkNaoProcessados)
        Me.Panel2.Controls.Add(Me.chkPND)
        Me.Panel2.Controls.Add(Me.chkPD)
        Me.Panel2.Controls.Add(Me.chkInativo)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TxtNumeroProcesso)
        Me.Panel2.Dock = CType(1,Gizmox.WebGUI.Forms.DockStyle)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(370, 48)
        Me.Panel2.TabIndex = 3
        '
        'btnPesquisa
        '
        Me.btnPesquisa.Anchor = CType(9,Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnPesquisa.CustomTemplate = "BtPesquisar Size21"
        Me.btnPesquisa.Location = New System.Drawing.Point(348, 3)
        Me.btnPesquisa.Name = "btnPesquisa"
        Me.btnPesquisa.Size = New System.Drawing.Size(22, 22)
        Me.btnPesquisa.TabIndex = 1
        Me.btnPesquisa.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btnPesquisa, "Pesquisar")
        '
        'chkNaoProcessados
        '
        Me.chkNaoProcessados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoProcessados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkNaoProcessados.Location = New System.Drawing.Point(199, 24)
        Me.chkNaoProcessados.Name = "chkNaoProcessados"
        Me.chkNaoProcessados.Size = New System.Drawing.Size(39, 24)
        Me.chkNaoProcessados.TabIndex = 1
        Me.chkNaoProcessados.Text = "NP"
        Me.ToolTip1.SetToolTip(Me.chkNaoProcessados, "Vencimentos Não Processados")
        '
        'chkPND
        '
        Me.chkPND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPND.Location = New System.Drawing.Point(273, 24)
        Me.chkPND.Name = "chkPND"
        Me.chkPND.Size = New System.Drawing.Size(40, 24)
        Me.chkPND.TabIndex = 1
        Me.chkPND.Text = "ND"
        Me.ToolTip1.SetToolTip(Me.chkPND, "Mostrar apenas Não Docentes")
        '
        'chkPD
        '
        Me.chkPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPD.Location = New System.Drawing.Point(240, 24)
        Me.chkPD.Name = "chkPD"
        Me.chkPD.Size = New System.Drawing.Size(31, 24)
        Me.chkPD.TabIndex = 1
        Me.chkPD.Text = "D"
        Me.ToolTip1.SetToolTip(Me.chkPD, "Mostrar apenas Docentes")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = CType(3,Gizmox.WebGUI.Forms.BorderStyle)
        Me.Panel1.Controls.Add(Me.btSetembro)
        Me.Panel1.Controls.Add(Me.btnVencAutomaticos)
        Me.Panel1.Controls.Add(Me.DGListaPessoal)
        Me.Panel1.Dock = CType(1,Gizmox.WebGUI.Forms.DockStyle)
        Me.Panel1.Location = New System.Drawing.Point(3, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(364, 449)
        Me.Panel1.TabIndex = 3
        '
        'btSetembro
        '
        Me.btSetembro.Anchor = CType(9,Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btSetembro.BackColor = System.Drawing.Color.White
        Me.btSetembro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSetembro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btSetembro.Location = New System.Drawing.Point(104, 1)
        Me.btSetembro.Name = "btSetembro"
        Me.btSetembro.Size = New System.Drawing.Size(90, 25)
        Me.btSetembro.TabIndex = 2
        Me.btSetembro.Text = "Correção IRS"
        Me.ToolTip1.SetToolTip(Me.btSetembro, "Listagem de Docentes Com correções de IRS (Novembro 2024)")
        Me.btSetembro.Visible = false
        '
        'btnVencAutomaticos
        '
        Me.btnVencAutomaticos.Anchor = CType(9,Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnVencAutomaticos.BackColor = System.Drawing.Color.White
        Me.btnVencAutomaticos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVencAutomaticos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnVencAutomaticos.Location = New System.Drawing.Point(288, 1)
        Me.btnVencAutomaticos.Name = "btnVencAutomaticos"
        Me.btnVencAutomaticos.Size = New System.Drawing.Size(23, 25)
        Me.btnVencAutomaticos.TabIndex = 2
        Me.btnVencAutomaticos.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btnVencAutomaticos, "Processamento automático dos Vencimentos")
        '
        'ListaPessoalAbonos
        '
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.GhostWhite)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(370, 503)
        CType(Me.DGListaPessoal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(false)
        Me.Panel1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents DGListaPessoal As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocumento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtNumeroProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkInativo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnVencAutomaticos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkPND As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkNaoProcessados As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btSetembro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnPesquisa As Gizmox.WebGUI.Forms.Button
End Class
