<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EscolherCatProfissional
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
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Me.lblCategoriaProfissional = New Gizmox.WebGUI.Forms.Label
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.CmbCategoriaProfissional = New Gizmox.WebGUI.Forms.ComboBox
        Me.CmbEscola = New Gizmox.WebGUI.Forms.ComboBox
        Me.lblEscola = New Gizmox.WebGUI.Forms.Label
        Me.chkWord = New Gizmox.WebGUI.Forms.CheckBox
        Label4 = New Gizmox.WebGUI.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(10, 2)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(226, 21)
        Label4.TabIndex = 0
        Label4.Text = "SELECIONAR DADOS PARA A IMPRESSÃO"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCategoriaProfissional
        '
        Me.lblCategoriaProfissional.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCategoriaProfissional.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCategoriaProfissional.Location = New System.Drawing.Point(9, 84)
        Me.lblCategoriaProfissional.Name = "lblCategoriaProfissional"
        Me.lblCategoriaProfissional.Size = New System.Drawing.Size(132, 23)
        Me.lblCategoriaProfissional.TabIndex = 0
        Me.lblCategoriaProfissional.Text = "Categoria Profissional"
        Me.lblCategoriaProfissional.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel1.Controls.Add(Label4)
        Me.Panel1.CustomTemplate = "PanelPopUp"
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(358, 26)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer)))
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel2.Controls.Add(Me.btImprimir)
        Me.Panel2.CustomTemplate = "PanelPopUp"
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 181)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(358, 26)
        Me.Panel2.TabIndex = 2
        '
        'btImprimir
        '
        Me.btImprimir.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btImprimir.BackColor = System.Drawing.Color.White
        Me.btImprimir.CustomTemplate = "BtImprime_Style"
        Me.btImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImprimir.Location = New System.Drawing.Point(335, 1)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(23, 25)
        Me.btImprimir.TabIndex = 0
        Me.btImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImprimir, "Imprimir")
        '
        'CmbCategoriaProfissional
        '
        Me.CmbCategoriaProfissional.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbCategoriaProfissional.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbCategoriaProfissional.DropDownWidth = 500
        Me.CmbCategoriaProfissional.ForeColor = System.Drawing.Color.DimGray
        Me.CmbCategoriaProfissional.Location = New System.Drawing.Point(12, 107)
        Me.CmbCategoriaProfissional.Name = "CmbCategoriaProfissional"
        Me.CmbCategoriaProfissional.Size = New System.Drawing.Size(335, 21)
        Me.CmbCategoriaProfissional.TabIndex = 0
        '
        'CmbEscola
        '
        Me.CmbEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbEscola.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbEscola.DropDownWidth = 500
        Me.CmbEscola.ForeColor = System.Drawing.Color.DimGray
        Me.CmbEscola.Location = New System.Drawing.Point(13, 57)
        Me.CmbEscola.Name = "CmbEscola"
        Me.CmbEscola.Size = New System.Drawing.Size(335, 21)
        Me.CmbEscola.TabIndex = 0
        '
        'lblEscola
        '
        Me.lblEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEscola.Location = New System.Drawing.Point(10, 34)
        Me.lblEscola.Name = "lblEscola"
        Me.lblEscola.Size = New System.Drawing.Size(132, 23)
        Me.lblEscola.TabIndex = 0
        Me.lblEscola.Text = "Escola"
        Me.lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkWord
        '
        Me.chkWord.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkWord.Location = New System.Drawing.Point(193, 146)
        Me.chkWord.Name = "chkWord"
        Me.chkWord.Size = New System.Drawing.Size(152, 24)
        Me.chkWord.TabIndex = 1
        Me.chkWord.Text = "Imprimir em Word"
        Me.chkWord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkWord, "Imprimir em Word")
        '
        'EscolherCatProfissional
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkWord)
        Me.Controls.Add(Me.lblEscola)
        Me.Controls.Add(Me.CmbEscola)
        Me.Controls.Add(Me.CmbCategoriaProfissional)
        Me.Controls.Add(Me.lblCategoriaProfissional)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(358, 207)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CmbCategoriaProfissional As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblCategoriaProfissional As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmbEscola As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkWord As Gizmox.WebGUI.Forms.CheckBox
End Class
