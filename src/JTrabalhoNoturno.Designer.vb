<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JTrabalhoNoturno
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.cmdActualizar = New Gizmox.WebGUI.Forms.Button()
        Me.btNovo = New Gizmox.WebGUI.Forms.Button()
        Me.txtData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtHoras = New Gizmox.WebGUI.Forms.TextBox()
        Me.PADados = New Gizmox.WebGUI.Forms.Panel()
        Me.DGDias = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtApagar = New Gizmox.WebGUI.Forms.DataGridViewButtonColumn()
        Me.txtTotalHoras = New Gizmox.WebGUI.Forms.TextBox()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.PADados.SuspendLayout()
        CType(Me.DGDias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(6, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(66, 18)
        Label1.TabIndex = 0
        Label1.Text = "Data"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(5, 34)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(77, 18)
        Label6.TabIndex = 0
        Label6.Text = "Horas"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 30
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(175, 279)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'cmdActualizar
        '
        Me.cmdActualizar.BackColor = System.Drawing.Color.White
        Me.cmdActualizar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActualizar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.cmdActualizar.Location = New System.Drawing.Point(136, 31)
        Me.cmdActualizar.Name = "cmdActualizar"
        Me.cmdActualizar.Size = New System.Drawing.Size(23, 25)
        Me.cmdActualizar.TabIndex = 0
        Me.cmdActualizar.Text = "A"
        Me.ToolTip1.SetToolTip(Me.cmdActualizar, "Actualizar dados")
        '
        'btNovo
        '
        Me.btNovo.BackColor = System.Drawing.Color.White
        Me.btNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btNovo.Location = New System.Drawing.Point(159, 11)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(23, 25)
        Me.btNovo.TabIndex = 0
        Me.btNovo.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btNovo, "Criar novo registo")
        '
        'txtData
        '
        Me.txtData.AllowDrag = False
        Me.txtData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtData.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtData.CustomStyle = "Masked"
        Me.txtData.ForeColor = System.Drawing.Color.DimGray
        Me.txtData.Location = New System.Drawing.Point(85, 8)
        Me.txtData.Mask = "##-##-####"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(74, 20)
        Me.txtData.TabIndex = 3
        Me.txtData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHoras
        '
        Me.txtHoras.AllowDrag = False
        Me.txtHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHoras.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoras.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoras.Location = New System.Drawing.Point(85, 34)
        Me.txtHoras.MaxLength = 8
        Me.txtHoras.Name = "txtHoras"
        Me.txtHoras.Size = New System.Drawing.Size(42, 20)
        Me.txtHoras.TabIndex = 0
        Me.txtHoras.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'PADados
        '
        Me.PADados.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.PADados.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.PADados.Controls.Add(Me.cmdActualizar)
        Me.PADados.Controls.Add(Label1)
        Me.PADados.Controls.Add(Label6)
        Me.PADados.Controls.Add(Me.txtData)
        Me.PADados.Controls.Add(Me.txtHoras)
        Me.PADados.Location = New System.Drawing.Point(13, 211)
        Me.PADados.Name = "PADados"
        Me.PADados.Size = New System.Drawing.Size(184, 63)
        Me.PADados.TabIndex = 4
        Me.PADados.Visible = False
        '
        'DGDias
        '
        Me.DGDias.AllowDrag = False
        Me.DGDias.AllowUserToAddRows = False
        Me.DGDias.AllowUserToResizeColumns = False
        Me.DGDias.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDias.BackgroundColor = System.Drawing.Color.White
        Me.DGDias.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.DGDias.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGDias.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGDias.ColumnHeadersHeight = 26
        Me.DGDias.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtData, Me.dgtNumHoras, Me.dgtApagar, DataGridViewTextBoxColumn1})
        Me.DGDias.Location = New System.Drawing.Point(11, 10)
        Me.DGDias.Name = "DGDias"
        Me.DGDias.ReadOnly = True
        Me.DGDias.RowHeadersVisible = False
        Me.DGDias.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDias.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGDias.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDias.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDias.Size = New System.Drawing.Size(186, 167)
        Me.DGDias.TabIndex = 0
        Me.DGDias.UseInternalPaging = False
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtData.Width = 85
        '
        'dgtNumHoras
        '
        Me.dgtNumHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumHoras.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNumHoras.HeaderText = "Horas"
        Me.dgtNumHoras.Name = "dgtNumHoras"
        Me.dgtNumHoras.ReadOnly = True
        Me.dgtNumHoras.Width = 60
        '
        'dgtApagar
        '
        Me.dgtApagar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtApagar.HeaderText = " "
        Me.dgtApagar.Name = "dgtApagar"
        Me.dgtApagar.ReadOnly = True
        Me.dgtApagar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtApagar.Text = "X"
        Me.dgtApagar.ToolTipText = "Apagar registo"
        Me.dgtApagar.Width = 25
        '
        'txtTotalHoras
        '
        Me.txtTotalHoras.AllowDrag = False
        Me.txtTotalHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalHoras.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalHoras.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotalHoras.Location = New System.Drawing.Point(93, 178)
        Me.txtTotalHoras.MaxLength = 8
        Me.txtTotalHoras.Name = "txtTotalHoras"
        Me.txtTotalHoras.ReadOnly = True
        Me.txtTotalHoras.Size = New System.Drawing.Size(58, 20)
        Me.txtTotalHoras.TabIndex = 0
        Me.txtTotalHoras.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JTrabalhoNoturno
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtTotalHoras)
        Me.Controls.Add(Me.btNovo)
        Me.Controls.Add(Me.DGDias)
        Me.Controls.Add(Me.PADados)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(210, 313)
        Me.Text = "TRABALHO NOCTURNO"
        Me.PADados.ResumeLayout(False)
        CType(Me.DGDias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtHoras As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PADados As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmdActualizar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGDias As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtApagar As Gizmox.WebGUI.Forms.DataGridViewButtonColumn
    Friend WithEvents btNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtNumHoras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalHoras As Gizmox.WebGUI.Forms.TextBox
End Class
