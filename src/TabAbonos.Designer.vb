<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabAbonos
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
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
        Me.TabVencimento1 = New Pessoal.TabVencimento()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.ListaPessoalAbonos1 = New Pessoal.ListaPessoalAbonos()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.linkL = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim GroupBox4 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Panel3.SuspendLayout()
        SuspendLayout()
        ' 
        ' GroupBox4
        ' 
        GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox4.Location = New System.Drawing.Point(3, 3)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(1, 1)
        GroupBox4.TabIndex = 0
        GroupBox4.TabStop = False
        ' 
        ' Panel2
        ' 
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        TableLayoutPanel1.SetColumnSpan(Panel2, 2)
        Panel2.Controls.Add(TabVencimento1)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(335, 12)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(699, 576)
        Panel2.TabIndex = 0
        ' 
        ' TabVencimento1
        ' 
        TabVencimento1.AnoCivil = 0
        TabVencimento1.Anolectivo = 0
        TabVencimento1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        TabVencimento1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.GhostWhite)
        TabVencimento1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TabVencimento1.Location = New System.Drawing.Point(0, 0)
        TabVencimento1.Name = "TabVencimento1"
        TabVencimento1.Size = New System.Drawing.Size(699, 576)
        TabVencimento1.TabIndex = 0
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CInt(CByte(101)), CInt(CByte(147)), CInt(CByte(207)))
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0F))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 314.0F))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 16.0F))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0F))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0F))
        TableLayoutPanel1.Controls.Add(ListaPessoalAbonos1, 1, 1)
        TableLayoutPanel1.Controls.Add(GroupBox4)
        TableLayoutPanel1.Controls.Add(Panel2, 3, 1)
        TableLayoutPanel1.Controls.Add(Panel3, 2, 0)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 3
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 12.0F))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0F))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0F))
        TableLayoutPanel1.Size = New System.Drawing.Size(1034, 593)
        TableLayoutPanel1.TabIndex = 7
        ' 
        ' ListaPessoalAbonos1
        ' 
        ListaPessoalAbonos1.AnoCivil = 0
        ListaPessoalAbonos1.Anolectivo = 0
        ListaPessoalAbonos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        ListaPessoalAbonos1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.GhostWhite)
        ListaPessoalAbonos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        ListaPessoalAbonos1.Location = New System.Drawing.Point(5, 12)
        ListaPessoalAbonos1.Name = "ListaPessoalAbonos1"
        ListaPessoalAbonos1.Size = New System.Drawing.Size(314, 576)
        ListaPessoalAbonos1.TabIndex = 0
        ' 
        ' Panel3
        ' 
        TableLayoutPanel1.SetColumnSpan(Panel3, 2)
        Panel3.Controls.Add(linkL)
        Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(319, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(710, 12)
        Panel3.TabIndex = 0
        ' 
        ' linkL
        ' 
        linkL.AutoSize = True
        linkL.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        linkL.LinkColor = System.Drawing.Color.Blue
        linkL.Location = New System.Drawing.Point(510, -2)
        linkL.Name = "linkL"
        linkL.Size = New System.Drawing.Size(56, 13)
        linkL.TabIndex = 0
        linkL.TabStop = True
        linkL.Text = "Retroativos de Vencimentos ?"
        linkL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        linkL.Visible = False
        ' 
        ' TabAbonos
        ' 
        Controls.Add(TableLayoutPanel1)
        Location = New System.Drawing.Point(0, -21)
        Size = New System.Drawing.Size(1034, 593)
        Panel2.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents ListaPessoalAbonos1 As ListaPessoalAbonos
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TabVencimento1 As TabVencimento
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents linkL As Gizmox.WebGUI.Forms.LinkLabel
End Class
