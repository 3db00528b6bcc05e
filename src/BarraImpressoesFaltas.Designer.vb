<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarraImpressoesFaltas
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.PE071 = New PE07
        Me.PE141 = New PE14
        Me.PE201 = New PE20
        Me.btListagemReports = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FlowLayoutPanel1.Controls.Add(Me.PE071)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE141)
        Me.FlowLayoutPanel1.Controls.Add(Me.PE201)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(956, 23)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'PE071
        '
        Me.PE071.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE071.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE071.Location = New System.Drawing.Point(3, 3)
        Me.PE071.Name = "PE071"
        Me.PE071.Size = New System.Drawing.Size(40, 26)
        Me.PE071.TabIndex = 0
        '
        'PE141
        '
        Me.PE141.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE141.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE141.Location = New System.Drawing.Point(49, 3)
        Me.PE141.Name = "PE141"
        Me.PE141.Size = New System.Drawing.Size(40, 26)
        Me.PE141.TabIndex = 0
        '
        'PE201
        '
        Me.PE201.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PE201.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.PE201.Location = New System.Drawing.Point(95, 3)
        Me.PE201.Name = "PE201"
        Me.PE201.Size = New System.Drawing.Size(40, 26)
        Me.PE201.TabIndex = 0
        '
        'btListagemReports
        '
        Me.btListagemReports.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btListagemReports.BackColor = System.Drawing.Color.White
        Me.btListagemReports.CustomTemplate = "BtImprime_Style"
        Me.btListagemReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemReports.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btListagemReports.Location = New System.Drawing.Point(977, 0)
        Me.btListagemReports.Name = "btListagemReports"
        Me.btListagemReports.Size = New System.Drawing.Size(23, 25)
        Me.btListagemReports.TabIndex = 1
        Me.btListagemReports.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btListagemReports, "Ver Listagem de Relatórios")
        '
        'BarraImpressoesFaltas
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Controls.Add(Me.btListagemReports)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.CustomTemplate = "BarraImpressao"
        Me.Size = New System.Drawing.Size(1000, 23)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents btListagemReports As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents PE071 As PE07
    Friend WithEvents PE141 As PE14
    Friend WithEvents PE201 As PE20
End Class
