<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDescontoSimples_EuroMultM
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lblDescontoMultiM = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtValorDescontoPT = New TextBoxComVirgula()
        Me.txtValorDescontoMT = New TextBoxComVirgula()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label13
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(23, 53)
        Label5.Name = "Label13"
        Label5.Size = New System.Drawing.Size(107, 23)
        Label5.TabIndex = 0
        Label5.Text = "Mês Início Cálculo"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescontoMultiM
        '
        Me.lblDescontoMultiM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescontoMultiM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDescontoMultiM.Location = New System.Drawing.Point(10, 43)
        Me.lblDescontoMultiM.Name = "lblDescontoMultiM"
        Me.lblDescontoMultiM.Size = New System.Drawing.Size(165, 23)
        Me.lblDescontoMultiM.TabIndex = 0
        Me.lblDescontoMultiM.Text = "Valor a Descontar ()"
        Me.lblDescontoMultiM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(12, 9)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(141, 23)
        Label4.TabIndex = 0
        Label4.Text = "Desconto (€)"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtOk_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(260, 82)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "V"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Validar")
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 192
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "T"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'txtValorDescontoPT
        '
        Me.txtValorDescontoPT.AllowDrag = False
        Me.txtValorDescontoPT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorDescontoPT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorDescontoPT.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorDescontoPT.Location = New System.Drawing.Point(177, 12)
        Me.txtValorDescontoPT.MaxLength = 8
        Me.txtValorDescontoPT.Name = "txtValorDescontoPT"
        Me.txtValorDescontoPT.Size = New System.Drawing.Size(77, 21)
        Me.txtValorDescontoPT.TabIndex = 6
        Me.txtValorDescontoPT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtValorDescontoMT
        '
        Me.txtValorDescontoMT.AllowDrag = False
        Me.txtValorDescontoMT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorDescontoMT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorDescontoMT.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorDescontoMT.Location = New System.Drawing.Point(177, 43)
        Me.txtValorDescontoMT.MaxLength = 8
        Me.txtValorDescontoMT.Name = "txtValorDescontoMT"
        Me.txtValorDescontoMT.Size = New System.Drawing.Size(106, 20)
        Me.txtValorDescontoMT.TabIndex = 6
        Me.txtValorDescontoMT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JDescontoSimples_EuroMultM
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.txtValorDescontoMT)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtValorDescontoPT)
        Me.Controls.Add(Me.lblDescontoMultiM)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(296, 121)
        Me.Text = "DIVERSOS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtValorDescontoPT As TextBoxComVirgula
    Friend WithEvents txtValorDescontoMT As TextBoxComVirgula
    Friend WithEvents lblDescontoMultiM As Gizmox.WebGUI.Forms.Label
End Class
