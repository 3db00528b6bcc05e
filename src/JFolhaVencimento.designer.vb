<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFolhaVencimento
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Me.lblNomeFolha = New Gizmox.WebGUI.Forms.Label
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.txtDataPagamento = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.lblAno = New Gizmox.WebGUI.Forms.Label
        Me.txtNumeroFolha = New Gizmox.WebGUI.Forms.TextBox
        Me.txtValorFolha = New Gizmox.WebGUI.Forms.TextBox
        Label4 = New Gizmox.WebGUI.Forms.Label
        Label7 = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(314, 53)
        Label4.Name = "Label1"
        Label4.Size = New System.Drawing.Size(106, 18)
        Label4.TabIndex = 0
        Label4.Text = "Data Pagamento"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label7.Location = New System.Drawing.Point(169, 53)
        Label7.Name = "Label6"
        Label7.Size = New System.Drawing.Size(50, 18)
        Label7.TabIndex = 0
        Label7.Text = "Valor"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomeFolha
        '
        Me.lblNomeFolha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFolha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNomeFolha.Location = New System.Drawing.Point(15, 8)
        Me.lblNomeFolha.Name = "lblNomeFolha"
        Me.lblNomeFolha.Size = New System.Drawing.Size(489, 18)
        Me.lblNomeFolha.TabIndex = 0
        Me.lblNomeFolha.Text = "F"
        Me.lblNomeFolha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(481, 92)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtDataPagamento
        '
        Me.txtDataPagamento.AllowDrag = False
        Me.txtDataPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataPagamento.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtDataPagamento.CustomStyle = "Masked"
        Me.txtDataPagamento.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataPagamento.Location = New System.Drawing.Point(424, 54)
        Me.txtDataPagamento.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDataPagamento.Mask = "##-##-####"
        Me.txtDataPagamento.Name = "txtDataPagamento"
        Me.txtDataPagamento.Size = New System.Drawing.Size(74, 20)
        Me.txtDataPagamento.TabIndex = 3
        Me.txtDataPagamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(19, 53)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(105, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Número da Folha"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumeroFolha
        '
        Me.txtNumeroFolha.AllowDrag = False
        Me.txtNumeroFolha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroFolha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroFolha.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroFolha.Location = New System.Drawing.Point(123, 54)
        Me.txtNumeroFolha.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroFolha.MaxLength = 3
        Me.txtNumeroFolha.Name = "txtNumeroFolha"
        Me.txtNumeroFolha.Size = New System.Drawing.Size(32, 20)
        Me.txtNumeroFolha.TabIndex = 0
        Me.txtNumeroFolha.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtValorFolha
        '
        Me.txtValorFolha.AllowDrag = False
        Me.txtValorFolha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtValorFolha.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtValorFolha.Enabled = False
        Me.txtValorFolha.ForeColor = System.Drawing.Color.DimGray
        Me.txtValorFolha.Location = New System.Drawing.Point(221, 54)
        Me.txtValorFolha.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValorFolha.Name = "txtValorFolha"
        Me.txtValorFolha.Size = New System.Drawing.Size(82, 20)
        Me.txtValorFolha.TabIndex = 0
        Me.txtValorFolha.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JFolhaVencimento
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.txtValorFolha)
        Me.Controls.Add(Me.txtNumeroFolha)
        Me.Controls.Add(Me.txtDataPagamento)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.lblNomeFolha)
        Me.Controls.Add(Label4)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(518, 124)
        Me.Text = "FOLHA DE VENCIMENTOS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataPagamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtNumeroFolha As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtValorFolha As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNomeFolha As Gizmox.WebGUI.Forms.Label
End Class
