<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EscolherDadosP086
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
        Me.lblCategoriaProfissional = New Gizmox.WebGUI.Forms.Label()
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkWord = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAssinatura = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkExcelComFaltas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkExcelTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.CmbCategoriaProfissional = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbEscola = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lblEscola = New Gizmox.WebGUI.Forms.Label()
        Me.chkPedidoFerias = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblCategoriaProfissional
        '
        Me.lblCategoriaProfissional.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCategoriaProfissional.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCategoriaProfissional.Location = New System.Drawing.Point(9, 56)
        Me.lblCategoriaProfissional.Name = "lblCategoriaProfissional"
        Me.lblCategoriaProfissional.Size = New System.Drawing.Size(132, 23)
        Me.lblCategoriaProfissional.TabIndex = 0
        Me.lblCategoriaProfissional.Text = "Categoria Profissional"
        Me.lblCategoriaProfissional.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btImprimir
        '
        Me.btImprimir.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btImprimir.BackColor = System.Drawing.Color.White
        Me.btImprimir.CustomTemplate = "BtImprime_Style"
        Me.btImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImprimir.Location = New System.Drawing.Point(321, 258)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(23, 25)
        Me.btImprimir.TabIndex = 0
        Me.btImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImprimir, "Imprimir")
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
        Me.chkWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkWord, "Imprimir em Word")
        '
        'chkAssinatura
        '
        Me.chkAssinatura.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAssinatura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssinatura.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAssinatura.Location = New System.Drawing.Point(177, 224)
        Me.chkAssinatura.Name = "chkAssinatura"
        Me.chkAssinatura.Size = New System.Drawing.Size(167, 24)
        Me.chkAssinatura.TabIndex = 1
        Me.chkAssinatura.Text = "Assinatura da direção"
        Me.chkAssinatura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkAssinatura, "Imprimir com a assinatura da direção")
        '
        'chkExcelComFaltas
        '
        Me.chkExcelComFaltas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExcelComFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExcelComFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkExcelComFaltas.Location = New System.Drawing.Point(13, 172)
        Me.chkExcelComFaltas.Name = "chkExcelComFaltas"
        Me.chkExcelComFaltas.Size = New System.Drawing.Size(331, 24)
        Me.chkExcelComFaltas.TabIndex = 1
        Me.chkExcelComFaltas.Text = "Gerar Mapa em Excel (só funcionários com faltas)"
        Me.chkExcelComFaltas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkExcelComFaltas, "Gerar Mapa em Excel (só funcionários com faltas)")
        '
        'chkExcelTodos
        '
        Me.chkExcelTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExcelTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExcelTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkExcelTodos.Location = New System.Drawing.Point(13, 197)
        Me.chkExcelTodos.Name = "chkExcelTodos"
        Me.chkExcelTodos.Size = New System.Drawing.Size(331, 24)
        Me.chkExcelTodos.TabIndex = 1
        Me.chkExcelTodos.Text = "Gerar Mapa em Excel (todos os funcionários)"
        Me.chkExcelTodos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkExcelTodos, "Gerar Mapa em Excel (todos os funcionários)")
        '
        'CmbCategoriaProfissional
        '
        Me.CmbCategoriaProfissional.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbCategoriaProfissional.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbCategoriaProfissional.DropDownWidth = 500
        Me.CmbCategoriaProfissional.ForeColor = System.Drawing.Color.DimGray
        Me.CmbCategoriaProfissional.Location = New System.Drawing.Point(12, 79)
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
        Me.CmbEscola.Location = New System.Drawing.Point(13, 29)
        Me.CmbEscola.Name = "CmbEscola"
        Me.CmbEscola.Size = New System.Drawing.Size(335, 21)
        Me.CmbEscola.TabIndex = 0
        '
        'lblEscola
        '
        Me.lblEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEscola.Location = New System.Drawing.Point(10, 6)
        Me.lblEscola.Name = "lblEscola"
        Me.lblEscola.Size = New System.Drawing.Size(132, 23)
        Me.lblEscola.TabIndex = 0
        Me.lblEscola.Text = "Escola"
        Me.lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPedidoFerias
        '
        Me.chkPedidoFerias.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPedidoFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPedidoFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPedidoFerias.Location = New System.Drawing.Point(14, 119)
        Me.chkPedidoFerias.Name = "chkPedidoFerias"
        Me.chkPedidoFerias.Size = New System.Drawing.Size(331, 24)
        Me.chkPedidoFerias.TabIndex = 1
        Me.chkPedidoFerias.Text = "Incluir pedidos de férias"
        Me.chkPedidoFerias.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkPedidoFerias, "Incluir os pedidos de férias no mapa")
        '
        'EscolherDadosP086
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkPedidoFerias)
        Me.Controls.Add(Me.chkExcelTodos)
        Me.Controls.Add(Me.btImprimir)
        Me.Controls.Add(Me.chkExcelComFaltas)
        Me.Controls.Add(Me.chkAssinatura)
        Me.Controls.Add(Me.chkWord)
        Me.Controls.Add(Me.lblEscola)
        Me.Controls.Add(Me.CmbEscola)
        Me.Controls.Add(Me.CmbCategoriaProfissional)
        Me.Controls.Add(Me.lblCategoriaProfissional)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(358, 289)
        Me.Text = "SELECIONAR DADOS PARA A IMPRESSÃO"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CmbCategoriaProfissional As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblCategoriaProfissional As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmbEscola As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkWord As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAssinatura As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkExcelComFaltas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkExcelTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPedidoFerias As Gizmox.WebGUI.Forms.CheckBox
End Class
