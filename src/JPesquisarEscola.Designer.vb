<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JPesquisarEscola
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGEscolas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCodigo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscola = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtCodigo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGEscolas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGEscolas
        '
        Me.DGEscolas.AllowDrag = False
        Me.DGEscolas.AllowUserToAddRows = False
        Me.DGEscolas.AllowUserToDeleteRows = False
        Me.DGEscolas.AllowUserToResizeColumns = False
        Me.DGEscolas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEscolas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGEscolas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGEscolas.BackgroundColor = System.Drawing.Color.White
        Me.DGEscolas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGEscolas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEscolas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGEscolas.ColumnHeadersHeight = 26
        Me.DGEscolas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCodigo, Me.dgtEscola})
        Me.DGEscolas.Location = New System.Drawing.Point(20, 42)
        Me.DGEscolas.Name = "DGEscolas"
        Me.DGEscolas.ReadOnly = True
        Me.DGEscolas.RowHeadersVisible = False
        Me.DGEscolas.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Gray
        Me.DGEscolas.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGEscolas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEscolas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGEscolas.Size = New System.Drawing.Size(481, 319)
        Me.DGEscolas.TabIndex = 3
        Me.DGEscolas.UseInternalPaging = False
        '
        'dgtCodigo
        '
        Me.dgtCodigo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCodigo.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtCodigo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodigo.HeaderText = "Código"
        Me.dgtCodigo.Name = "dgtCodigo"
        Me.dgtCodigo.ReadOnly = True
        Me.dgtCodigo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCodigo.Width = 65
        '
        'dgtEscola
        '
        Me.dgtEscola.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 0)
        Me.dgtEscola.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtEscola.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscola.HeaderText = "Escola"
        Me.dgtEscola.Name = "dgtEscola"
        Me.dgtEscola.ReadOnly = True
        Me.dgtEscola.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEscola.Width = 411
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(278, 369)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "(Duplo click para seleccionar a escola)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(17, 9)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(93, 19)
        Label2.TabIndex = 0
        Label2.Text = "Código / Nome"
        '
        'txtCodigo
        '
        Me.txtCodigo.AllowDrag = False
        Me.txtCodigo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtCodigo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigo.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigo.Location = New System.Drawing.Point(110, 7)
        Me.txtCodigo.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(62, 20)
        Me.txtCodigo.TabIndex = 0
        Me.txtCodigo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(175, 7)
        Me.txtNome.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNome.MaxLength = 100
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(326, 20)
        Me.txtNome.TabIndex = 0
        '
        'JPesquisarEscola
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGEscolas)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(521, 388)
        Me.Text = "PESQUISAR ESCOLA"
        CType(Me.DGEscolas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGEscolas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtCodigo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEscola As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtCodigo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
End Class
