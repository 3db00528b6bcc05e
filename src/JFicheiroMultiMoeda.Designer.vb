<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFicheiroMultiMoeda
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
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.chkFicheiroEuro = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkFicheiroMT = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkSepaExcel = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkBCIEuro = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkBCIMT = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkBIMMT = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkBIMEuro = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkBIM_I_EUR = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkBIM_I_MT = New Gizmox.WebGUI.Forms.CheckBox
        Me.SuspendLayout()
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(464, 177)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "F"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Criar Ficheiro de Exportação")
        '
        'chkFicheiroEuro
        '
        Me.chkFicheiroEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFicheiroEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFicheiroEuro.Location = New System.Drawing.Point(13, 9)
        Me.chkFicheiroEuro.Name = "chkFicheiroEuro"
        Me.chkFicheiroEuro.Size = New System.Drawing.Size(224, 24)
        Me.chkFicheiroEuro.TabIndex = 5
        Me.chkFicheiroEuro.Text = "Criar Ficheiro IGCP - Euro"
        Me.ToolTip1.SetToolTip(Me.chkFicheiroEuro, "Criar Ficheiro IGCP - Euro")
        '
        'chkFicheiroMT
        '
        Me.chkFicheiroMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFicheiroMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkFicheiroMT.Location = New System.Drawing.Point(13, 177)
        Me.chkFicheiroMT.Name = "chkFicheiroMT"
        Me.chkFicheiroMT.Size = New System.Drawing.Size(224, 24)
        Me.chkFicheiroMT.TabIndex = 5
        Me.chkFicheiroMT.Text = "Criar Ficheiro  (SEPA) Moeda X"
        Me.ToolTip1.SetToolTip(Me.chkFicheiroMT, "Criar Ficheiro (SEPA) Moeda X")
        Me.chkFicheiroMT.Visible = False
        '
        'chkSepaExcel
        '
        Me.chkSepaExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSepaExcel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkSepaExcel.Location = New System.Drawing.Point(254, 9)
        Me.chkSepaExcel.Name = "chkSepaExcel"
        Me.chkSepaExcel.Size = New System.Drawing.Size(264, 24)
        Me.chkSepaExcel.TabIndex = 5
        Me.chkSepaExcel.Text = "Criar Ficheiro IGCP (Excel) - Euro"
        Me.ToolTip1.SetToolTip(Me.chkSepaExcel, "Criar Ficheiro IGCP (Excel) - Euro")
        '
        'chkBCIEuro
        '
        Me.chkBCIEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBCIEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkBCIEuro.Location = New System.Drawing.Point(13, 52)
        Me.chkBCIEuro.Name = "chkBCIEuro"
        Me.chkBCIEuro.Size = New System.Drawing.Size(241, 24)
        Me.chkBCIEuro.TabIndex = 5
        Me.chkBCIEuro.Text = "Criar Ficheiro BCI - Euro"
        Me.ToolTip1.SetToolTip(Me.chkBCIEuro, "Criar Ficheiro BCI - Euro")
        '
        'chkBCIMT
        '
        Me.chkBCIMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBCIMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkBCIMT.Location = New System.Drawing.Point(254, 52)
        Me.chkBCIMT.Name = "chkBCIMT"
        Me.chkBCIMT.Size = New System.Drawing.Size(264, 24)
        Me.chkBCIMT.TabIndex = 5
        Me.chkBCIMT.Text = "Criar Ficheiro BCI - X"
        Me.ToolTip1.SetToolTip(Me.chkBCIMT, "Criar Ficheiro BCI - X")
        '
        'chkBIMMT
        '
        Me.chkBIMMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBIMMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkBIMMT.Location = New System.Drawing.Point(253, 96)
        Me.chkBIMMT.Name = "chkBIMMT"
        Me.chkBIMMT.Size = New System.Drawing.Size(264, 24)
        Me.chkBIMMT.TabIndex = 5
        Me.chkBIMMT.Text = "Criar Ficheiro BIM - X"
        Me.ToolTip1.SetToolTip(Me.chkBIMMT, "Criar Ficheiro BIM - X")
        '
        'chkBIMEuro
        '
        Me.chkBIMEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBIMEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkBIMEuro.Location = New System.Drawing.Point(12, 96)
        Me.chkBIMEuro.Name = "chkBIMEuro"
        Me.chkBIMEuro.Size = New System.Drawing.Size(241, 24)
        Me.chkBIMEuro.TabIndex = 5
        Me.chkBIMEuro.Text = "Criar Ficheiro BIM - Euro"
        Me.ToolTip1.SetToolTip(Me.chkBIMEuro, "Criar Ficheiro BIM - Euro")
        '
        'chkBIM_I_EUR
        '
        Me.chkBIM_I_EUR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBIM_I_EUR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkBIM_I_EUR.Location = New System.Drawing.Point(12, 138)
        Me.chkBIM_I_EUR.Name = "chkBIM_I_EUR"
        Me.chkBIM_I_EUR.Size = New System.Drawing.Size(241, 24)
        Me.chkBIM_I_EUR.TabIndex = 5
        Me.chkBIM_I_EUR.Text = "Criar Ficheiro BIM_I - Euro"
        Me.ToolTip1.SetToolTip(Me.chkBIM_I_EUR, "Criar Ficheiro BIM_I - Euro")
        '
        'chkBIM_I_MT
        '
        Me.chkBIM_I_MT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBIM_I_MT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkBIM_I_MT.Location = New System.Drawing.Point(253, 138)
        Me.chkBIM_I_MT.Name = "chkBIM_I_MT"
        Me.chkBIM_I_MT.Size = New System.Drawing.Size(264, 24)
        Me.chkBIM_I_MT.TabIndex = 5
        Me.chkBIM_I_MT.Text = "Criar Ficheiro BIM_I - X"
        Me.ToolTip1.SetToolTip(Me.chkBIM_I_MT, "Criar Ficheiro BIM_I - X")
        '
        'JFicheiroMultiMoeda
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.chkBIM_I_MT)
        Me.Controls.Add(Me.chkBIM_I_EUR)
        Me.Controls.Add(Me.chkBIMEuro)
        Me.Controls.Add(Me.chkBIMMT)
        Me.Controls.Add(Me.chkBCIMT)
        Me.Controls.Add(Me.chkBCIEuro)
        Me.Controls.Add(Me.chkSepaExcel)
        Me.Controls.Add(Me.chkFicheiroMT)
        Me.Controls.Add(Me.chkFicheiroEuro)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(528, 212)
        Me.Text = "FICHEIRO BANCO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents chkFicheiroEuro As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFicheiroMT As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSepaExcel As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBCIEuro As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBCIMT As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBIMMT As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBIMEuro As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBIM_I_EUR As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBIM_I_MT As Gizmox.WebGUI.Forms.CheckBox
End Class
