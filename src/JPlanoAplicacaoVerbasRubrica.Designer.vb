<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JPlanoAplicacaoVerbasRubrica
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
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.lblAno = New Gizmox.WebGUI.Forms.Label()
        Me.txtReqAcumulado = New Pessoal.TextBoxComVirgula()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbRubrica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtEncargosMes = New Pessoal.TextBoxComVirgula()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDispAcumulado = New Pessoal.TextBoxComVirgula()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(485, 112)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'lblAno
        '
        Me.lblAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAno.Location = New System.Drawing.Point(18, 46)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(157, 23)
        Me.lblAno.TabIndex = 0
        Me.lblAno.Text = "Requisitado Acumulado"
        Me.lblAno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReqAcumulado
        '
        Me.txtReqAcumulado.AllowDrag = False
        Me.txtReqAcumulado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReqAcumulado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReqAcumulado.ForeColor = System.Drawing.Color.DimGray
        Me.txtReqAcumulado.Location = New System.Drawing.Point(174, 49)
        Me.txtReqAcumulado.MaxLength = 10
        Me.txtReqAcumulado.Name = "txtReqAcumulado"
        Me.txtReqAcumulado.Size = New System.Drawing.Size(90, 20)
        Me.txtReqAcumulado.TabIndex = 0
        Me.txtReqAcumulado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(15, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Rubrica"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRubrica
        '
        Me.cmbRubrica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbRubrica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbRubrica.Enabled = False
        Me.cmbRubrica.Location = New System.Drawing.Point(75, 8)
        Me.cmbRubrica.Name = "cmbRubrica"
        Me.cmbRubrica.Size = New System.Drawing.Size(433, 21)
        Me.cmbRubrica.TabIndex = 1
        '
        'txtEncargosMes
        '
        Me.txtEncargosMes.AllowDrag = False
        Me.txtEncargosMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEncargosMes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEncargosMes.ForeColor = System.Drawing.Color.DimGray
        Me.txtEncargosMes.Location = New System.Drawing.Point(174, 114)
        Me.txtEncargosMes.MaxLength = 10
        Me.txtEncargosMes.Name = "txtEncargosMes"
        Me.txtEncargosMes.Size = New System.Drawing.Size(90, 20)
        Me.txtEncargosMes.TabIndex = 0
        Me.txtEncargosMes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(18, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Encargos do Mês"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDispAcumulado
        '
        Me.txtDispAcumulado.AllowDrag = False
        Me.txtDispAcumulado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDispAcumulado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDispAcumulado.ForeColor = System.Drawing.Color.DimGray
        Me.txtDispAcumulado.Location = New System.Drawing.Point(174, 83)
        Me.txtDispAcumulado.MaxLength = 10
        Me.txtDispAcumulado.Name = "txtDispAcumulado"
        Me.txtDispAcumulado.Size = New System.Drawing.Size(90, 20)
        Me.txtDispAcumulado.TabIndex = 0
        Me.txtDispAcumulado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(18, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dispendido Acumulado"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JPlanoAplicacaoVerbasRubrica
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.cmbRubrica)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtEncargosMes)
        Me.Controls.Add(Me.txtReqAcumulado)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.txtDispAcumulado)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(520, 143)
        Me.Text = "PLANO ACTIVIDADES - RUBRICA"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtReqAcumulado As TextBoxComVirgula
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbRubrica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtEncargosMes As TextBoxComVirgula
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDispAcumulado As TextBoxComVirgula
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
End Class
