<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JLigacaoDocenteProfessor
    Inherits InovarMais.Core.Web.FormBase

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique utilizando o editor de códigos.
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGListaProfessores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSincronizar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dgtcmbNomeProfessor As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents btSoSincronizados As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblInicio As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btSoSincronizados = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaProfessores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtcmbNomeProfessor = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtSincronizar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        lblInicio = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInicio
        '
        lblInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        lblInicio.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(9, 8)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(351, 23)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Inovar Pessoal"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btGravar.Location = New System.Drawing.Point(760, 409)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'chkTodos
        '
        Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkTodos.Location = New System.Drawing.Point(590, 7)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(192, 24)
        Me.chkTodos.TabIndex = 1
        Me.chkTodos.Text = "Selecionar todos os registos"
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Selecionar Todos")
        '
        'btSoSincronizados
        '
        Me.btSoSincronizados.BackColor = System.Drawing.Color.White
        Me.btSoSincronizados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSoSincronizados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btSoSincronizados.Location = New System.Drawing.Point(365, 5)
        Me.btSoSincronizados.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btSoSincronizados.Name = "btSoSincronizados"
        Me.btSoSincronizados.Size = New System.Drawing.Size(183, 25)
        Me.btSoSincronizados.TabIndex = 0
        Me.btSoSincronizados.Tag = "S"
        Me.btSoSincronizados.Text = "Só registos sincronizados"
        Me.ToolTip1.SetToolTip(Me.btSoSincronizados, "Mostrar apenas registos em que o login de acesso já está sincronizado")
        '
        'DGListaProfessores
        '
        Me.DGListaProfessores.AllowDrag = False
        Me.DGListaProfessores.AllowUserToAddRows = False
        Me.DGListaProfessores.AllowUserToDeleteRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DGListaProfessores.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.MintCream)
        Me.DGListaProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DGListaProfessores.ColumnHeadersHeight = 26
        Me.DGListaProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNome, Me.dgtDocente, Me.dgtcmbNomeProfessor, Me.dgtSincronizar})
        Me.DGListaProfessores.DisableNavigation = True
        Me.DGListaProfessores.ItemsPerPage = 50
        Me.DGListaProfessores.Location = New System.Drawing.Point(8, 36)
        Me.DGListaProfessores.MultiSelect = False
        Me.DGListaProfessores.Name = "DGListaProfessores"
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaProfessores.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DGListaProfessores.RowHeadersVisible = False
        Me.DGListaProfessores.RowHeadersWidth = 50
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGListaProfessores.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.DGListaProfessores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaProfessores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaProfessores.Size = New System.Drawing.Size(774, 367)
        Me.DGListaProfessores.TabIndex = 0
        Me.DGListaProfessores.UseInternalPaging = False
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 65
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 250
        '
        'dgtDocente
        '
        Me.dgtDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocente.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgtDocente.HeaderText = "Doc."
        Me.dgtDocente.Name = "dgtDocente"
        Me.dgtDocente.ReadOnly = True
        Me.dgtDocente.ToolTipText = "Docente ?"
        Me.dgtDocente.Width = 35
        '
        'dgtcmbNomeProfessor
        '
        Me.dgtcmbNomeProfessor.AutoComplete = False
        Me.dgtcmbNomeProfessor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtcmbNomeProfessor.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgtcmbNomeProfessor.HeaderText = "Docente no Inovar Alunos"
        Me.dgtcmbNomeProfessor.MaxDropDownItems = 20
        Me.dgtcmbNomeProfessor.Name = "dgtcmbNomeProfessor"
        '
        'dgtSincronizar
        '
        Me.dgtSincronizar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtSincronizar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSincronizar.HeaderText = "Sinc."
        Me.dgtSincronizar.Name = "dgtSincronizar"
        Me.dgtSincronizar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtSincronizar.ToolTipText = "Sincronizar utilizador (login de acesso)"
        Me.dgtSincronizar.Width = 50
        '
        'JLigacaoDocenteProfessor
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.btSoSincronizados)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(Me.DGListaProfessores)
        Me.Controls.Add(Me.chkTodos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(792, 440)
        Me.Text = "LIGAÇÃO ENTRE INOVAR-PESSOAL E INOVAR-ALUNOS (DOCENTES)"
        CType(Me.DGListaProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
