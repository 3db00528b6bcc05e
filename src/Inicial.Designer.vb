Imports Gizmox.WebGUI.Forms
Imports PessoalDados_BD_1920

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Inicial
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.pnlBarra = New Gizmox.WebGUI.Forms.Panel()
        Me.PnlHeader = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SplitContainer1 = New Gizmox.WebGUI.Forms.SplitContainer()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.PnlFooter = New Gizmox.WebGUI.Forms.Panel()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.LblRevision = New Gizmox.WebGUI.Forms.Label()
        Me.pnlBarra.SuspendLayout()
        Me.PnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBarra
        '
        Me.pnlBarra.Controls.Add(Me.PnlHeader)
        Me.pnlBarra.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.pnlBarra.Location = New System.Drawing.Point(0, 0)
        Me.pnlBarra.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 10, 0)
        Me.pnlBarra.Name = "btColapsar"
        Me.pnlBarra.Size = New System.Drawing.Size(1000, 26)
        Me.pnlBarra.TabIndex = 0
        '
        'PnlHeader
        '
        Me.PnlHeader.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.PnlHeader.Location = New System.Drawing.Point(0, 26)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(1000, 96)
        Me.PnlHeader.TabIndex = 3
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SplitContainer1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SplitContainer1.DockPadding.Bottom = 5
        Me.SplitContainer1.DockPadding.Left = 5
        Me.SplitContainer1.DockPadding.Right = 5
        Me.SplitContainer1.FixedPanel = Gizmox.WebGUI.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 5)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = Gizmox.WebGUI.Forms.Orientation.Horizontal
        Me.SplitContainer1.Panel1MinSize = 113
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 553)
        Me.SplitContainer1.SplitterDistance = 122
        Me.SplitContainer1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(642, 0)
        Me.Label2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Apoio ao cliente: 200 000 000"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(216, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(423, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Empresa Exemplo© - Todos os direitos reservados"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlFooter
        '
        Me.PnlFooter.Controls.Add(Me.Label3)
        Me.PnlFooter.Controls.Add(Me.Label4)
        Me.PnlFooter.Controls.Add(Me.LblRevision)
        Me.PnlFooter.Controls.Add(Me.Label2)
        Me.PnlFooter.Controls.Add(Me.Label1)
        Me.PnlFooter.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.PnlFooter.Location = New System.Drawing.Point(0, 553)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(1000, 20)
        Me.PnlFooter.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.Label3.Font = New System.Drawing.Font("Arial", 7.128713!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(790, 4)
        Me.Label3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "(chamada p/ rede fixa nacional)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(943, -1)
        Me.Label4.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "| geral@empresa.example"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRevision
        '
        Me.LblRevision.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.LblRevision.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRevision.ForeColor = System.Drawing.Color.White
        Me.LblRevision.Location = New System.Drawing.Point(0, 0)
        Me.LblRevision.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.LblRevision.Name = "LblRevision"
        Me.LblRevision.Size = New System.Drawing.Size(214, 20)
        Me.LblRevision.TabIndex = 2
        Me.LblRevision.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Inicial
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlBarra)
        Me.Controls.Add(Me.PnlFooter)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.Sizable
        Me.Size = New System.Drawing.Size(1000, 573)
        Me.Text = "Gestão de Pessoal"
        Me.pnlBarra.ResumeLayout(False)
        Me.PnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBarra As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents SplitContainer1 As Gizmox.WebGUI.Forms.SplitContainer
    Friend WithEvents PnlFooter As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PnlHeader As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LblRevision As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
End Class
