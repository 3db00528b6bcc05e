<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDocumentos
    Inherits InovarMais.Core.Web.UserControlBase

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
        Me.Documentos = New Pessoal.ListaDocumentos()
        Me.Categorias = New Pessoal.ListaCategorias()
        Me.PASearch = New Gizmox.WebGUI.Forms.Panel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtSearch = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Documentos
        '
        Me.Documentos.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Documentos.Location = New System.Drawing.Point(0, 74)
        Me.Documentos.Name = "Documentos"
        Me.Documentos.Size = New System.Drawing.Size(603, 314)
        Me.Documentos.TabIndex = 2
        Me.Documentos.Visible = False
        '
        'Categorias
        '
        Me.Categorias.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Categorias.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Categorias.Location = New System.Drawing.Point(0, 0)
        Me.Categorias.Name = "Categorias"
        Me.Categorias.Size = New System.Drawing.Size(603, 45)
        Me.Categorias.TabIndex = 0
        '
        'PASearch
        '
        Me.PASearch.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.PASearch.Controls.Add(Me.Label1)
        Me.PASearch.Controls.Add(Me.txtSearch)
        Me.PASearch.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.PASearch.Location = New System.Drawing.Point(0, 45)
        Me.PASearch.Name = "PASearch"
        Me.PASearch.Size = New System.Drawing.Size(603, 30)
        Me.PASearch.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Procurar por : "
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(84, 5)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(343, 20)
        Me.txtSearch.TabIndex = 0
        '
        'FrmDocumentos
        '
        Me.Controls.Add(Me.PASearch)
        Me.Controls.Add(Me.Documentos)
        Me.Controls.Add(Me.Categorias)
        Me.Location = New System.Drawing.Point(15, 15)
        Me.Size = New System.Drawing.Size(603, 391)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Categorias As Pessoal.ListaCategorias
    Friend WithEvents Documentos As Pessoal.ListaDocumentos
    Friend WithEvents PASearch As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtSearch As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
End Class
