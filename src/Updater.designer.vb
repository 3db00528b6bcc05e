<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Updater
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.llblHistorico = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lblCurrentVersion = New Gizmox.WebGUI.Forms.Label()
        Me.lblOnlineVersion = New Gizmox.WebGUI.Forms.Label()
        Me.btnUpdate = New Gizmox.WebGUI.Forms.Button()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.llblHistorico)
        GroupBox1.Controls.Add(Me.lblCurrentVersion)
        GroupBox1.Controls.Add(Me.lblOnlineVersion)
        GroupBox1.Controls.Add(Label2)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.Controls.Add(Me.btnUpdate)
        GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(0, 0)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(211, 146)
        GroupBox1.TabIndex = 2
        GroupBox1.TabStop = False
        GroupBox1.Text = "Versão"
        '
        'llblHistorico
        '
        Me.llblHistorico.LinkColor = System.Drawing.Color.Blue
        Me.llblHistorico.Location = New System.Drawing.Point(57, 83)
        Me.llblHistorico.Name = "llblHistorico"
        Me.llblHistorico.Size = New System.Drawing.Size(102, 23)
        Me.llblHistorico.TabIndex = 6
        Me.llblHistorico.TabStop = True
        Me.llblHistorico.Text = "Ver histórico"
        Me.llblHistorico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCurrentVersion.Location = New System.Drawing.Point(91, 50)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(102, 23)
        Me.lblCurrentVersion.TabIndex = 5
        Me.lblCurrentVersion.Text = "..."
        Me.lblCurrentVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOnlineVersion
        '
        Me.lblOnlineVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblOnlineVersion.Location = New System.Drawing.Point(91, 22)
        Me.lblOnlineVersion.Name = "lblOnlineVersion"
        Me.lblOnlineVersion.Size = New System.Drawing.Size(102, 23)
        Me.lblOnlineVersion.TabIndex = 4
        Me.lblOnlineVersion.Text = "..."
        Me.lblOnlineVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(15, 50)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(76, 23)
        Label2.TabIndex = 3
        Label2.Text = "Instalada:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(15, 22)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(76, 23)
        Label1.TabIndex = 2
        Label1.Text = "Disponível:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnUpdate.Location = New System.Drawing.Point(59, 147)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(99, 23)
        Me.btnUpdate.TabIndex = 0
        Me.btnUpdate.Text = "Atualizar"
        Me.btnUpdate.Visible = False
        '
        'Updater
        '
        Me.Controls.Add(GroupBox1)
        Me.Size = New System.Drawing.Size(211, 146)
        GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUpdate As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblCurrentVersion As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblOnlineVersion As Gizmox.WebGUI.Forms.Label
    Friend WithEvents llblHistorico As Gizmox.WebGUI.Forms.LinkLabel

End Class
