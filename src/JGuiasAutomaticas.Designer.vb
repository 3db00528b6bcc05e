<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JGuiasAutomaticas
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
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtNumeroGuia = New Gizmox.WebGUI.Forms.TextBox()
        Me.msktxtDataGuia = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Dim lblInicio As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(63, 45)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(111, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Ultimo N.º de Guia"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(230, 43)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtNumeroGuia
        '
        Me.txtNumeroGuia.AllowDrag = False
        Me.txtNumeroGuia.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumeroGuia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroGuia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroGuia.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroGuia.Location = New System.Drawing.Point(180, 45)
        Me.txtNumeroGuia.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroGuia.MaxLength = 3
        Me.txtNumeroGuia.Name = "txtNumeroGuia"
        Me.txtNumeroGuia.Size = New System.Drawing.Size(33, 20)
        Me.txtNumeroGuia.TabIndex = 0
        Me.txtNumeroGuia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNumeroGuia, "A numeração das novas guias terá como referência este número")
        '
        'msktxtDataGuia
        '
        Me.msktxtDataGuia.AllowDrag = False
        Me.msktxtDataGuia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.msktxtDataGuia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataGuia.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.msktxtDataGuia.CustomStyle = "Masked"
        Me.msktxtDataGuia.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataGuia.Location = New System.Drawing.Point(139, 12)
        Me.msktxtDataGuia.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.msktxtDataGuia.Mask = "##-##-####"
        Me.msktxtDataGuia.Name = "msktxtDataGuia"
        Me.msktxtDataGuia.Size = New System.Drawing.Size(74, 20)
        Me.msktxtDataGuia.TabIndex = 3
        Me.msktxtDataGuia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(63, 9)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(70, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Data"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JGuiasAutomaticas
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.txtNumeroGuia)
        Me.Controls.Add(Me.msktxtDataGuia)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(lblInicio)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(307, 83)
        Me.Text = "GUIA"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents msktxtDataGuia As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtNumeroGuia As Gizmox.WebGUI.Forms.TextBox
End Class
