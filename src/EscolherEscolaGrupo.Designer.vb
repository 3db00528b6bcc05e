<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class EscolherEscolaGrupo
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.lblEscola = New Gizmox.WebGUI.Forms.Label()
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkWord = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkExcel = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkAssinatura = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkSoComFaltas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.CmbEscola = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbGrupo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lblGrupo = New Gizmox.WebGUI.Forms.Label()
        Me.chkPedidoFerias = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblEscola
        '
        Me.lblEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEscola.Location = New System.Drawing.Point(9, 4)
        Me.lblEscola.Name = "lblEscola"
        Me.lblEscola.Size = New System.Drawing.Size(132, 23)
        Me.lblEscola.TabIndex = 0
        Me.lblEscola.Text = "Escola"
        Me.lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btImprimir
        '
        Me.btImprimir.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btImprimir.BackColor = System.Drawing.Color.White
        Me.btImprimir.CustomTemplate = "BtImprime_Style"
        Me.btImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btImprimir.Location = New System.Drawing.Point(326, 263)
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
        Me.chkWord.Location = New System.Drawing.Point(195, 145)
        Me.chkWord.Name = "chkWord"
        Me.chkWord.Size = New System.Drawing.Size(152, 24)
        Me.chkWord.TabIndex = 1
        Me.chkWord.Text = "Imprimir em Word"
        Me.chkWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkWord, "Imprimir em Word")
        '
        'chkExcel
        '
        Me.chkExcel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkExcel.Location = New System.Drawing.Point(182, 173)
        Me.chkExcel.Name = "chkExcel"
        Me.chkExcel.Size = New System.Drawing.Size(165, 24)
        Me.chkExcel.TabIndex = 1
        Me.chkExcel.Text = "Gerar Mapa em Excel"
        Me.chkExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkExcel, "Gerar Mapa em Excel")
        '
        'chkAssinatura
        '
        Me.chkAssinatura.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAssinatura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssinatura.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkAssinatura.Location = New System.Drawing.Point(180, 200)
        Me.chkAssinatura.Name = "chkAssinatura"
        Me.chkAssinatura.Size = New System.Drawing.Size(167, 24)
        Me.chkAssinatura.TabIndex = 1
        Me.chkAssinatura.Text = "Assinatura da direção"
        Me.chkAssinatura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkAssinatura, "Imprimir com a assinatura da direção")
        '
        'chkSoComFaltas
        '
        Me.chkSoComFaltas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSoComFaltas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSoComFaltas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkSoComFaltas.Location = New System.Drawing.Point(86, 228)
        Me.chkSoComFaltas.Name = "chkSoComFaltas"
        Me.chkSoComFaltas.Size = New System.Drawing.Size(261, 24)
        Me.chkSoComFaltas.TabIndex = 1
        Me.chkSoComFaltas.Text = "Apenas imprimir docentes com faltas"
        Me.chkSoComFaltas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkSoComFaltas, "Apenas imprimir docentes com faltas")
        '
        'CmbEscola
        '
        Me.CmbEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.CmbEscola.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbEscola.DropDownWidth = 500
        Me.CmbEscola.ForeColor = System.Drawing.Color.DimGray
        Me.CmbEscola.Location = New System.Drawing.Point(12, 27)
        Me.CmbEscola.Name = "CmbEscola"
        Me.CmbEscola.Size = New System.Drawing.Size(335, 22)
        Me.CmbEscola.TabIndex = 0
        '
        'cmbGrupo
        '
        Me.cmbGrupo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbGrupo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupo.DropDownWidth = 500
        Me.cmbGrupo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbGrupo.Location = New System.Drawing.Point(14, 81)
        Me.cmbGrupo.Name = "cmbGrupo"
        Me.cmbGrupo.Size = New System.Drawing.Size(333, 22)
        Me.cmbGrupo.TabIndex = 0
        '
        'lblGrupo
        '
        Me.lblGrupo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblGrupo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblGrupo.Location = New System.Drawing.Point(11, 58)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(132, 23)
        Me.lblGrupo.TabIndex = 0
        Me.lblGrupo.Text = "Grupo"
        Me.lblGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPedidoFerias
        '
        Me.chkPedidoFerias.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPedidoFerias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPedidoFerias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkPedidoFerias.Location = New System.Drawing.Point(16, 118)
        Me.chkPedidoFerias.Name = "chkPedidoFerias"
        Me.chkPedidoFerias.Size = New System.Drawing.Size(331, 24)
        Me.chkPedidoFerias.TabIndex = 1
        Me.chkPedidoFerias.Text = "Incluir pedidos de férias"
        Me.chkPedidoFerias.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkPedidoFerias, "Incluir os pedidos de férias no mapa")
        '
        'EscolherEscolaGrupo
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.chkPedidoFerias)
        Me.Controls.Add(Me.btImprimir)
        Me.Controls.Add(Me.chkSoComFaltas)
        Me.Controls.Add(Me.chkAssinatura)
        Me.Controls.Add(Me.chkExcel)
        Me.Controls.Add(Me.chkWord)
        Me.Controls.Add(Me.lblGrupo)
        Me.Controls.Add(Me.cmbGrupo)
        Me.Controls.Add(Me.CmbEscola)
        Me.Controls.Add(Me.lblEscola)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(358, 294)
        Me.Text = "SELECIONAR DADOS PARA A IMPRESSÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CmbEscola As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbGrupo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblGrupo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkWord As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkExcel As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAssinatura As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSoComFaltas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkPedidoFerias As Gizmox.WebGUI.Forms.CheckBox

End Class
