<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdicionarDocumento
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.msktxtData = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtNumeroDocumento = New Gizmox.WebGUI.Forms.TextBox
        Me.txtEntidade = New Gizmox.WebGUI.Forms.TextBox
        Me.txtAssunto = New Gizmox.WebGUI.Forms.TextBox
        Me.txtFicheiro = New Gizmox.WebGUI.Forms.TextBox
        Me.FilePickerForNewDocument = New Gizmox.WebGUI.Forms.OpenFileDialog
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Label3 = New Gizmox.WebGUI.Forms.Label
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Label5 = New Gizmox.WebGUI.Forms.Label
        Label6 = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(19, 65)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(61, 23)
        Label3.TabIndex = 0
        Label3.Text = "Entidade"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(19, 7)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(61, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(19, 36)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(61, 23)
        Label2.TabIndex = 0
        Label2.Text = "Número"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(19, 94)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(61, 23)
        Label5.TabIndex = 0
        Label5.Text = "Assunto"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(19, 123)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(61, 23)
        Label6.TabIndex = 0
        Label6.Text = "Ficheiro"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(366, 157)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Gravar")
        '
        'msktxtData
        '
        Me.msktxtData.AllowDrag = False
        Me.msktxtData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.msktxtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtData.CustomStyle = "Masked"
        Me.msktxtData.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtData.Location = New System.Drawing.Point(84, 9)
        Me.msktxtData.Mask = "00-00-0000"
        Me.msktxtData.Name = "msktxtData"
        Me.msktxtData.Size = New System.Drawing.Size(75, 20)
        Me.msktxtData.TabIndex = 0
        Me.msktxtData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumeroDocumento
        '
        Me.txtNumeroDocumento.AllowDrag = False
        Me.txtNumeroDocumento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNumeroDocumento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDocumento.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroDocumento.Location = New System.Drawing.Point(84, 38)
        Me.txtNumeroDocumento.Name = "txtNumeroDocumento"
        Me.txtNumeroDocumento.Size = New System.Drawing.Size(75, 20)
        Me.txtNumeroDocumento.TabIndex = 0
        Me.txtNumeroDocumento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEntidade
        '
        Me.txtEntidade.AllowDrag = False
        Me.txtEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidade.Location = New System.Drawing.Point(84, 67)
        Me.txtEntidade.Name = "txtEntidade"
        Me.txtEntidade.Size = New System.Drawing.Size(305, 20)
        Me.txtEntidade.TabIndex = 0
        '
        'txtAssunto
        '
        Me.txtAssunto.AllowDrag = False
        Me.txtAssunto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtAssunto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAssunto.ForeColor = System.Drawing.Color.DimGray
        Me.txtAssunto.Location = New System.Drawing.Point(84, 96)
        Me.txtAssunto.Name = "txtAssunto"
        Me.txtAssunto.Size = New System.Drawing.Size(305, 20)
        Me.txtAssunto.TabIndex = 0
        '
        'txtFicheiro
        '
        Me.txtFicheiro.AllowDrag = False
        Me.txtFicheiro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtFicheiro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFicheiro.ForeColor = System.Drawing.Color.DimGray
        Me.txtFicheiro.Location = New System.Drawing.Point(84, 125)
        Me.txtFicheiro.Name = "txtFicheiro"
        Me.txtFicheiro.Size = New System.Drawing.Size(305, 20)
        Me.txtFicheiro.TabIndex = 0
        '
        'FilePickerForNewDocument
        '
        Me.FilePickerForNewDocument.MaxFileSize = 3000
        '
        'frmAdicionarDocumento
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.txtFicheiro)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.txtAssunto)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtEntidade)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtNumeroDocumento)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.msktxtData)
        Me.Controls.Add(Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(412, 197)
        Me.Text = "INSERIR / EDITAR DOCUMENTO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents msktxtData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtNumeroDocumento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEntidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAssunto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFicheiro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents FilePickerForNewDocument As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
