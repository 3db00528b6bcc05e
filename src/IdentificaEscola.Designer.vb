<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IdentificaEscola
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
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.PbLogoHeader = New Gizmox.WebGUI.Forms.PictureBox()
        Me.lblNomeEscola = New Gizmox.WebGUI.Forms.Label()
        Me.LblUtilizador = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PbLogoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 561.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNomeEscola, 1, 3)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(582, 99)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblUtilizador)
        Me.Panel1.Controls.Add(Me.PbLogoHeader)
        Me.Panel1.Location = New System.Drawing.Point(13, 8)
        Me.Panel1.Name = "Panel1"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel1, 2)
        Me.Panel1.Size = New System.Drawing.Size(561, 58)
        Me.Panel1.TabIndex = 0
        '
        'PbLogoHeader
        '
        Me.PbLogoHeader.Location = New System.Drawing.Point(0, 0)
        Me.PbLogoHeader.Name = "PbLogoHeader"
        Me.PbLogoHeader.Size = New System.Drawing.Size(344, 59)
        Me.PbLogoHeader.TabIndex = 0
        Me.PbLogoHeader.TabStop = False
        '
        'lblNomeEscola
        '
        Me.lblNomeEscola.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeEscola.ForeColor = System.Drawing.Color.White
        Me.lblNomeEscola.Location = New System.Drawing.Point(21, 72)
        Me.lblNomeEscola.Margin = New Gizmox.WebGUI.Forms.Padding(8, 0, 0, 0)
        Me.lblNomeEscola.Name = "lblNomeEscola"
        Me.lblNomeEscola.Size = New System.Drawing.Size(549, 20)
        Me.lblNomeEscola.TabIndex = 0
        '
        'LblUtilizador
        '
        Me.LblUtilizador.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LblUtilizador.Location = New System.Drawing.Point(344, 0)
        Me.LblUtilizador.Name = "LblUtilizador"
        Me.LblUtilizador.Size = New System.Drawing.Size(217, 58)
        Me.LblUtilizador.TabIndex = 1
        Me.LblUtilizador.Text = "Utilizador"
        '
        'IdentificaEscola
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(582, 99)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PbLogoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PbLogoHeader As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents lblNomeEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblUtilizador As Gizmox.WebGUI.Forms.Label

End Class
