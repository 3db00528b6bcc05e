<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JAuxilioFolhasQUALATIARubrica
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Me.lblNomeFolha = New Gizmox.WebGUI.Forms.Label()
    Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
    Me.btNovaRubrica = New Gizmox.WebGUI.Forms.Button()
    Me.btApagarRubrica = New Gizmox.WebGUI.Forms.Button()
    Me.DGRubricasPorFolha = New Gizmox.WebGUI.Forms.DataGridView()
    Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    CType(Me.DGRubricasPorFolha, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DataGridViewTextBoxColumn1
    '
    DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    DataGridViewTextBoxColumn1.HeaderText = " "
    DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn2"
    DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    DataGridViewTextBoxColumn1.Width = 15
    '
    'lblNomeFolha
    '
    Me.lblNomeFolha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNomeFolha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.lblNomeFolha.Location = New System.Drawing.Point(12, 6)
    Me.lblNomeFolha.Name = "lblNomeFolha"
    Me.lblNomeFolha.Size = New System.Drawing.Size(233, 30)
    Me.lblNomeFolha.TabIndex = 0
    Me.lblNomeFolha.Text = "F"
    Me.lblNomeFolha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'BtGravar
    '
    Me.BtGravar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.BtGravar.BackColor = System.Drawing.Color.White
    Me.BtGravar.CustomTemplate = "BtGravar_Style"
    Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.BtGravar.Location = New System.Drawing.Point(222, 281)
    Me.BtGravar.Name = "BtGravar"
    Me.BtGravar.Size = New System.Drawing.Size(23, 25)
    Me.BtGravar.TabIndex = 0
    Me.BtGravar.Text = "G"
    Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
    '
    'btNovaRubrica
    '
    Me.btNovaRubrica.BackColor = System.Drawing.Color.White
    Me.btNovaRubrica.CustomTemplate = "BtAdicionar_Style"
    Me.btNovaRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btNovaRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btNovaRubrica.Location = New System.Drawing.Point(200, 54)
    Me.btNovaRubrica.Name = "btNovaRubrica"
    Me.btNovaRubrica.Size = New System.Drawing.Size(23, 25)
    Me.btNovaRubrica.TabIndex = 1
    Me.btNovaRubrica.Text = "+"
    Me.ToolTip1.SetToolTip(Me.btNovaRubrica, "Nova Rubrica")
    '
    'btApagarRubrica
    '
    Me.btApagarRubrica.BackColor = System.Drawing.Color.White
    Me.btApagarRubrica.CustomTemplate = "BtApagar_Style"
    Me.btApagarRubrica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btApagarRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.btApagarRubrica.Location = New System.Drawing.Point(222, 54)
    Me.btApagarRubrica.Name = "btApagarRubrica"
    Me.btApagarRubrica.Size = New System.Drawing.Size(23, 25)
    Me.btApagarRubrica.TabIndex = 2
    Me.btApagarRubrica.Text = "X"
    Me.ToolTip1.SetToolTip(Me.btApagarRubrica, "Apagar Rubrica")
    Me.btApagarRubrica.Visible = False
    '
    'DGRubricasPorFolha
    '
    Me.DGRubricasPorFolha.AllowDrag = False
    Me.DGRubricasPorFolha.AllowUserToAddRows = False
    Me.DGRubricasPorFolha.AllowUserToResizeColumns = False
    Me.DGRubricasPorFolha.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGRubricasPorFolha.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.DGRubricasPorFolha.BackgroundColor = System.Drawing.Color.White
    Me.DGRubricasPorFolha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
    Me.DGRubricasPorFolha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
    Me.DGRubricasPorFolha.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
    DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
    DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGRubricasPorFolha.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.DGRubricasPorFolha.ColumnHeadersHeight = 26
    Me.DGRubricasPorFolha.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtValor, DataGridViewTextBoxColumn1})
    Me.DGRubricasPorFolha.Location = New System.Drawing.Point(12, 52)
    Me.DGRubricasPorFolha.Name = "DGRubricasPorFolha"
    Me.DGRubricasPorFolha.RowHeadersVisible = False
    Me.DGRubricasPorFolha.RowHeadersWidth = 50
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(241, Byte), Integer))
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
    Me.DGRubricasPorFolha.RowsDefaultCellStyle = DataGridViewCellStyle3
    Me.DGRubricasPorFolha.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGRubricasPorFolha.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.DGRubricasPorFolha.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
    Me.DGRubricasPorFolha.Size = New System.Drawing.Size(233, 223)
    Me.DGRubricasPorFolha.TabIndex = 0
    Me.DGRubricasPorFolha.UseInternalPaging = False
    '
    'dgtValor
    '
    Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle4.Format = "N2"
    DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle4
    Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtValor.HeaderText = "Valor"
    Me.dgtValor.Name = "dgtValor"
    Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtValor.Width = 120
    '
    'JAuxilioFolhasQUALATIARubrica
    '
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
    Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.Controls.Add(Me.BtGravar)
    Me.Controls.Add(Me.btApagarRubrica)
    Me.Controls.Add(Me.btNovaRubrica)
    Me.Controls.Add(Me.DGRubricasPorFolha)
    Me.Controls.Add(Me.lblNomeFolha)
    Me.CustomTemplate = "PopUp"
    Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Size = New System.Drawing.Size(269, 313)
    CType(Me.DGRubricasPorFolha, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
  Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
  Friend WithEvents lblNomeFolha As Gizmox.WebGUI.Forms.Label
  Friend WithEvents DGRubricasPorFolha As Gizmox.WebGUI.Forms.DataGridView
  Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents btNovaRubrica As Gizmox.WebGUI.Forms.Button
  Friend WithEvents btApagarRubrica As Gizmox.WebGUI.Forms.Button
End Class
