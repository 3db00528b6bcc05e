<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JINSS_Angola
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
    'Pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique utilizando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtRemuneracao = New TextBoxComVirgula()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.txtCategoria = New TextBoxComVirgula()
        Me.txtINSS = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtDesconto = New TextBoxComVirgula()
        Me.txtEntidade = New TextBoxComVirgula()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblInicio As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label12 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(10, 67)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(91, 21)
        Label3.TabIndex = 0
        Label3.Text = "Categoria"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInicio
        '
        lblInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblInicio.Location = New System.Drawing.Point(10, 39)
        lblInicio.Name = "lblInicio"
        lblInicio.Size = New System.Drawing.Size(49, 18)
        lblInicio.TabIndex = 0
        lblInicio.Text = "Nome"
        lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label12.Location = New System.Drawing.Point(10, 106)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(88, 18)
        Label12.TabIndex = 0
        Label12.Text = "Remuneração"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(10, 143)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(88, 18)
        Label1.TabIndex = 0
        Label1.Text = "Desconto"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(10, 184)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(69, 18)
        Label2.TabIndex = 0
        Label2.Text = "Entidade"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(493, 184)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtRemuneracao
        '
        Me.txtRemuneracao.AllowDrag = False
        Me.txtRemuneracao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRemuneracao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRemuneracao.ForeColor = System.Drawing.Color.DimGray
        Me.txtRemuneracao.Location = New System.Drawing.Point(101, 104)
        Me.txtRemuneracao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtRemuneracao.MaxLength = 9
        Me.txtRemuneracao.Name = "txtRemuneracao"
        Me.txtRemuneracao.Size = New System.Drawing.Size(145, 20)
        Me.txtRemuneracao.TabIndex = 0
        Me.txtRemuneracao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(101, 10)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcesso.MaxLength = 7
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(63, 20)
        Me.txtProcesso.TabIndex = 0
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Processo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCategoria
        '
        Me.txtCategoria.AllowDrag = False
        Me.txtCategoria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCategoria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCategoria.ForeColor = System.Drawing.Color.DimGray
        Me.txtCategoria.Location = New System.Drawing.Point(101, 68)
        Me.txtCategoria.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCategoria.MaxLength = 150
        Me.txtCategoria.Name = "txtCategoria"
        Me.txtCategoria.Size = New System.Drawing.Size(415, 20)
        Me.txtCategoria.TabIndex = 0
        '
        'txtINSS
        '
        Me.txtINSS.AllowDrag = False
        Me.txtINSS.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtINSS.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtINSS.ForeColor = System.Drawing.Color.DimGray
        Me.txtINSS.Location = New System.Drawing.Point(411, 10)
        Me.txtINSS.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtINSS.MaxLength = 15
        Me.txtINSS.Name = "txtINSS"
        Me.txtINSS.Size = New System.Drawing.Size(105, 20)
        Me.txtINSS.TabIndex = 0
        Me.txtINSS.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.Enabled = False
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(101, 39)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(415, 20)
        Me.txtNome.TabIndex = 0
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(370, 7)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(37, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "INSS"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDesconto
        '
        Me.txtDesconto.AllowDrag = False
        Me.txtDesconto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDesconto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesconto.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesconto.Location = New System.Drawing.Point(101, 141)
        Me.txtDesconto.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtDesconto.MaxLength = 9
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(145, 20)
        Me.txtDesconto.TabIndex = 0
        Me.txtDesconto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtEntidade
        '
        Me.txtEntidade.AllowDrag = False
        Me.txtEntidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEntidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEntidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtEntidade.Location = New System.Drawing.Point(101, 182)
        Me.txtEntidade.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEntidade.MaxLength = 9
        Me.txtEntidade.Name = "txtEntidade"
        Me.txtEntidade.Size = New System.Drawing.Size(145, 20)
        Me.txtEntidade.TabIndex = 0
        Me.txtEntidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'JINSS_Angola
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtEntidade)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.txtDesconto)
        Me.Controls.Add(Me.txtCategoria)
        Me.Controls.Add(Me.txtRemuneracao)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(lblInicio)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtINSS)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.Label8)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(532, 225)
        Me.Text = "FICHEIRO INSS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtCategoria As TextBoxComVirgula
    Friend WithEvents txtINSS As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtRemuneracao As TextBoxComVirgula
    Friend WithEvents txtDesconto As TextBoxComVirgula
    Friend WithEvents txtEntidade As TextBoxComVirgula
End Class
