<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MenuDiretorCiclo
    Inherits InovarMais.Core.Web.UserControlBase

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Forms Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Forms Designer
    'It can be modified using the Web Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim dataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGDocentes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.cmbDiretor = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarDiretor = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoDiretor = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoDocente = New Gizmox.WebGUI.Forms.Button()
        Me.btApagarDocente = New Gizmox.WebGUI.Forms.Button()
        Me.DGDiretores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDiretorCiclo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.pnlDados = New Gizmox.WebGUI.Forms.Panel()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Dim DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGDocentes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGDiretores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDados.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Width = 18
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewTextBoxColumn7.HeaderText = " "
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.ReadOnly = True
        DataGridViewTextBoxColumn7.Width = 18
        '
        'DGDocentes
        '
        Me.DGDocentes.AllowDrag = False
        Me.DGDocentes.AllowUserToAddRows = False
        Me.DGDocentes.AllowUserToDeleteRows = False
        Me.DGDocentes.AllowUserToResizeColumns = False
        Me.DGDocentes.AllowUserToResizeRows = False
        dataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        dataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDocentes.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle4
        Me.DGDocentes.BackgroundColor = System.Drawing.Color.White
        Me.DGDocentes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGDocentes.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        dataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        dataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDocentes.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle5
        Me.DGDocentes.ColumnHeadersHeight = 26
        Me.DGDocentes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDocente, DataGridViewTextBoxColumn1})
        Me.DGDocentes.ItemsPerPage = 30
        Me.DGDocentes.Location = New System.Drawing.Point(10, 48)
        Me.DGDocentes.Name = "DGDocentes"
        Me.DGDocentes.ReadOnly = True
        Me.DGDocentes.RowHeadersVisible = False
        Me.DGDocentes.RowHeadersWidth = 50
        dataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        dataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        dataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDocentes.RowsDefaultCellStyle = dataGridViewCellStyle6
        Me.DGDocentes.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDocentes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDocentes.Size = New System.Drawing.Size(397, 291)
        Me.DGDocentes.TabIndex = 0
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtDocente.HeaderText = "Docente"
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.Width = 350
        '
        'cmbDiretor
        '
        Me.cmbDiretor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbDiretor.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiretor.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDiretor.Location = New System.Drawing.Point(10, 11)
        Me.cmbDiretor.Name = "cmbDiretor"
        Me.cmbDiretor.Size = New System.Drawing.Size(397, 21)
        Me.cmbDiretor.TabIndex = 0
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(415, 314)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'btApagarDiretor
        '
        Me.btApagarDiretor.BackColor = System.Drawing.Color.White
        Me.btApagarDiretor.CustomTemplate = "BtApagar_Style"
        Me.btApagarDiretor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarDiretor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarDiretor.Location = New System.Drawing.Point(324, 13)
        Me.btApagarDiretor.Name = "btApagarDiretor"
        Me.btApagarDiretor.Size = New System.Drawing.Size(23, 25)
        Me.btApagarDiretor.TabIndex = 3
        Me.btApagarDiretor.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarDiretor, "Apagar Registo")
        '
        'btNovoDiretor
        '
        Me.btNovoDiretor.BackColor = System.Drawing.Color.White
        Me.btNovoDiretor.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoDiretor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoDiretor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoDiretor.Location = New System.Drawing.Point(302, 13)
        Me.btNovoDiretor.Name = "btNovoDiretor"
        Me.btNovoDiretor.Size = New System.Drawing.Size(23, 25)
        Me.btNovoDiretor.TabIndex = 2
        Me.btNovoDiretor.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoDiretor, "Novo Registo")
        '
        'btNovoDocente
        '
        Me.btNovoDocente.BackColor = System.Drawing.Color.White
        Me.btNovoDocente.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoDocente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoDocente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovoDocente.Location = New System.Drawing.Point(362, 49)
        Me.btNovoDocente.Name = "btNovoDocente"
        Me.btNovoDocente.Size = New System.Drawing.Size(23, 25)
        Me.btNovoDocente.TabIndex = 2
        Me.btNovoDocente.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoDocente, "Novo Registo")
        '
        'btApagarDocente
        '
        Me.btApagarDocente.BackColor = System.Drawing.Color.White
        Me.btApagarDocente.CustomTemplate = "BtApagar_Style"
        Me.btApagarDocente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarDocente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btApagarDocente.Location = New System.Drawing.Point(384, 49)
        Me.btApagarDocente.Name = "btApagarDocente"
        Me.btApagarDocente.Size = New System.Drawing.Size(23, 25)
        Me.btApagarDocente.TabIndex = 3
        Me.btApagarDocente.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarDocente, "Apagar Registo")
        '
        'DGDiretores
        '
        Me.DGDiretores.AllowDrag = False
        Me.DGDiretores.AllowUserToAddRows = False
        Me.DGDiretores.AllowUserToDeleteRows = False
        Me.DGDiretores.AllowUserToResizeColumns = False
        Me.DGDiretores.AllowUserToResizeRows = False
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        dataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDiretores.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.DGDiretores.BackgroundColor = System.Drawing.Color.White
        Me.DGDiretores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGDiretores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        dataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        dataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDiretores.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
        Me.DGDiretores.ColumnHeadersHeight = 26
        Me.DGDiretores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDiretorCiclo, DataGridViewTextBoxColumn7})
        Me.DGDiretores.ItemsPerPage = 30
        Me.DGDiretores.Location = New System.Drawing.Point(11, 12)
        Me.DGDiretores.Name = "DGDiretores"
        Me.DGDiretores.ReadOnly = True
        Me.DGDiretores.RowHeadersVisible = False
        Me.DGDiretores.RowHeadersWidth = 50
        dataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        dataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        dataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDiretores.RowsDefaultCellStyle = dataGridViewCellStyle3
        Me.DGDiretores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDiretores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDiretores.Size = New System.Drawing.Size(338, 340)
        Me.DGDiretores.TabIndex = 0
        '
        'dgtDiretorCiclo
        '
        Me.dgtDiretorCiclo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtDiretorCiclo.HeaderText = "Diretor de Ciclo"
        Me.dgtDiretorCiclo.Name = "dgtDiretorCiclo"
        Me.dgtDiretorCiclo.ReadOnly = True
        Me.dgtDiretorCiclo.Width = 300
        '
        'pnlDados
        '
        Me.pnlDados.Controls.Add(Me.btApagarDocente)
        Me.pnlDados.Controls.Add(Me.btNovoDocente)
        Me.pnlDados.Controls.Add(Me.btGravar)
        Me.pnlDados.Controls.Add(Me.cmbDiretor)
        Me.pnlDados.Controls.Add(Me.DGDocentes)
        Me.pnlDados.Location = New System.Drawing.Point(365, 12)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(438, 339)
        Me.pnlDados.TabIndex = 1
        Me.pnlDados.Visible = False
        '
        'MenuDiretorCiclo
        '
        Me.Controls.Add(Me.btNovoDiretor)
        Me.Controls.Add(Me.btApagarDiretor)
        Me.Controls.Add(Me.pnlDados)
        Me.Controls.Add(Me.DGDiretores)
        Me.Size = New System.Drawing.Size(852, 391)
        CType(Me.DGDocentes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGDiretores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDados.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents DGDocentes As Gizmox.WebGUI.Forms.DataGridView
    Private WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Private WithEvents cmbDiretor As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents DGDiretores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDiretorCiclo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlDados As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarDocente As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoDocente As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarDiretor As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoDiretor As Gizmox.WebGUI.Forms.Button
End Class
