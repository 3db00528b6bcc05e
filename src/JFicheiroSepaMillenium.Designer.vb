<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFicheiroSepaMillenium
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
        Me.dtpDiaMillennium = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.dtpDiaOutros = New Gizmox.WebGUI.Forms.DateTimePicker()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(10, 10)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(76, 18)
        Label5.TabIndex = 0
        Label5.Text = "Millennium"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label6.Location = New System.Drawing.Point(10, 43)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(76, 18)
        Label6.TabIndex = 0
        Label6.Text = "Outros"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.BtGravar.Location = New System.Drawing.Point(149, 72)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gerar Ficheiro")
        '
        'dtpDiaMillennium
        '
        Me.dtpDiaMillennium.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.dtpDiaMillennium.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.dtpDiaMillennium.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpDiaMillennium.CustomFormat = "dd-MM-yyyy"
        Me.dtpDiaMillennium.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDiaMillennium.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDiaMillennium.Location = New System.Drawing.Point(86, 10)
        Me.dtpDiaMillennium.Name = "dtpDiaMillennium"
        Me.dtpDiaMillennium.Size = New System.Drawing.Size(86, 20)
        Me.dtpDiaMillennium.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtpDiaMillennium, "Dia da Transferência")
        '
        'dtpDiaOutros
        '
        Me.dtpDiaOutros.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.dtpDiaOutros.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.dtpDiaOutros.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpDiaOutros.CustomFormat = "dd-MM-yyyy"
        Me.dtpDiaOutros.ForeColor = System.Drawing.Color.DimGray
        Me.dtpDiaOutros.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpDiaOutros.Location = New System.Drawing.Point(86, 43)
        Me.dtpDiaOutros.Name = "dtpDiaOutros"
        Me.dtpDiaOutros.Size = New System.Drawing.Size(86, 20)
        Me.dtpDiaOutros.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtpDiaOutros, "Dia da Transferência")
        '
        'JFicheiroSepaMillenium
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.dtpDiaOutros)
        Me.Controls.Add(Me.dtpDiaMillennium)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(201, 104)
        Me.Text = "DATAS TRANSFERÊNCIAS"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dtpDiaMillennium As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents dtpDiaOutros As Gizmox.WebGUI.Forms.DateTimePicker
End Class
