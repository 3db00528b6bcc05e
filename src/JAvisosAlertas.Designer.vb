<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAvisosAlertas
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.flpAvisos = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.pnlRecupTS = New Gizmox.WebGUI.Forms.Panel()
        Me.lblVideoProgressao = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.pnlPE017 = New Gizmox.WebGUI.Forms.Panel()
        Me.btPE0171 = New Pessoal.PE017()
        Me.lblPE017 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.pnlNotaInformativa = New Gizmox.WebGUI.Forms.Panel()
        Me.lblNotaInformativa = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.pnlIRSNov2024 = New Gizmox.WebGUI.Forms.Panel()
        Me.lblInfoIRSNov2024 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lblVencDez2024 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.pnlVencDez2024 = New Gizmox.WebGUI.Forms.Panel()
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.flpAvisos.SuspendLayout()
        Me.pnlRecupTS.SuspendLayout()
        Me.pnlPE017.SuspendLayout()
        Me.pnlNotaInformativa.SuspendLayout()
        Me.pnlIRSNov2024.SuspendLayout()
        Me.pnlVencDez2024.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(5, 8)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(509, 23)
        Label4.TabIndex = 0
        Label4.Text = "» Reposição de tempo de serviço congelado DL n.º 48-B/2024, de 25 de julho:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(5, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(567, 23)
        Label1.TabIndex = 0
        Label1.Text = "» Relação de Docentes Processados em Agosto de 2024 (Congelamento tempo de serviço" & _
            "):"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(5, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(567, 23)
        Label2.TabIndex = 0
        Label2.Text = "» Recolha de informação no âmbito da reposição do tempo de serviço congelado:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.Red
        Label3.Location = New System.Drawing.Point(8, 7)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(567, 25)
        Label3.TabIndex = 0
        Label3.Text = "» Atenção! Retificação do IRS de retroativos, nos vencimentos de novembro:"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flpAvisos
        '
        Me.flpAvisos.Controls.Add(Me.pnlRecupTS)
        Me.flpAvisos.Controls.Add(Me.pnlPE017)
        Me.flpAvisos.Controls.Add(Me.pnlNotaInformativa)
        Me.flpAvisos.Controls.Add(Me.pnlVencDez2024)
        Me.flpAvisos.Controls.Add(Me.pnlIRSNov2024)
        Me.flpAvisos.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.TopDown
        Me.flpAvisos.Location = New System.Drawing.Point(9, 9)
        Me.flpAvisos.Name = "flpAvisos"
        Me.flpAvisos.Size = New System.Drawing.Size(579, 330)
        Me.flpAvisos.TabIndex = 0
        '
        'pnlRecupTS
        '
        Me.pnlRecupTS.Controls.Add(Me.lblVideoProgressao)
        Me.pnlRecupTS.Controls.Add(Label4)
        Me.pnlRecupTS.Location = New System.Drawing.Point(0, 0)
        Me.pnlRecupTS.Name = "pnlRecupTS"
        Me.pnlRecupTS.Size = New System.Drawing.Size(576, 68)
        Me.pnlRecupTS.TabIndex = 0
        '
        'lblVideoProgressao
        '
        Me.lblVideoProgressao.AutoSize = True
        Me.lblVideoProgressao.ClientMode = False
        Me.lblVideoProgressao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVideoProgressao.LinkColor = System.Drawing.Color.Blue
        Me.lblVideoProgressao.Location = New System.Drawing.Point(20, 40)
        Me.lblVideoProgressao.Name = "lblVideoProgressao"
        Me.lblVideoProgressao.Size = New System.Drawing.Size(56, 13)
        Me.lblVideoProgressao.TabIndex = 1
        Me.lblVideoProgressao.TabStop = True
        Me.lblVideoProgressao.Text = "- Visualizar video"
        Me.lblVideoProgressao.Url = "https://youtu.be/E45auYE4zcU"
        '
        'pnlPE017
        '
        Me.pnlPE017.Controls.Add(Me.btPE0171)
        Me.pnlPE017.Controls.Add(Me.lblPE017)
        Me.pnlPE017.Controls.Add(Label1)
        Me.pnlPE017.Location = New System.Drawing.Point(0, 68)
        Me.pnlPE017.Name = "pnlPE017"
        Me.pnlPE017.Size = New System.Drawing.Size(575, 68)
        Me.pnlPE017.TabIndex = 0
        '
        'btPE0171
        '
        Me.btPE0171.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.btPE0171.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btPE0171.Location = New System.Drawing.Point(439, 34)
        Me.btPE0171.Name = "btPE0171"
        Me.btPE0171.Size = New System.Drawing.Size(115, 27)
        Me.btPE0171.TabIndex = 2
        Me.btPE0171.Text = "Button1"
        Me.btPE0171.Visible = False
        '
        'lblPE017
        '
        Me.lblPE017.AutoSize = True
        Me.lblPE017.ClientMode = False
        Me.lblPE017.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPE017.LinkColor = System.Drawing.Color.Blue
        Me.lblPE017.Location = New System.Drawing.Point(20, 40)
        Me.lblPE017.Name = "lblPE017"
        Me.lblPE017.Size = New System.Drawing.Size(56, 13)
        Me.lblPE017.TabIndex = 1
        Me.lblPE017.TabStop = True
        Me.lblPE017.Text = "- Gerar relatório (PE017)"
        '
        'pnlNotaInformativa
        '
        Me.pnlNotaInformativa.Controls.Add(Me.lblNotaInformativa)
        Me.pnlNotaInformativa.Controls.Add(Label2)
        Me.pnlNotaInformativa.Location = New System.Drawing.Point(0, 136)
        Me.pnlNotaInformativa.Name = "pnlNotaInformativa"
        Me.pnlNotaInformativa.Size = New System.Drawing.Size(575, 68)
        Me.pnlNotaInformativa.TabIndex = 0
        '
        'lblNotaInformativa
        '
        Me.lblNotaInformativa.AutoSize = True
        Me.lblNotaInformativa.ClientMode = False
        Me.lblNotaInformativa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotaInformativa.LinkColor = System.Drawing.Color.Blue
        Me.lblNotaInformativa.Location = New System.Drawing.Point(20, 40)
        Me.lblNotaInformativa.Name = "lblNotaInformativa"
        Me.lblNotaInformativa.Size = New System.Drawing.Size(56, 13)
        Me.lblNotaInformativa.TabIndex = 1
        Me.lblNotaInformativa.TabStop = True
        Me.lblNotaInformativa.Text = "- Ver documento"
        '
        'pnlIRSNov2024
        '
        Me.pnlIRSNov2024.Controls.Add(Me.lblInfoIRSNov2024)
        Me.pnlIRSNov2024.Controls.Add(Label3)
        Me.pnlIRSNov2024.Location = New System.Drawing.Point(576, 0)
        Me.pnlIRSNov2024.Name = "pnlIRSNov2024"
        Me.pnlIRSNov2024.Size = New System.Drawing.Size(575, 68)
        Me.pnlIRSNov2024.TabIndex = 0
        Me.pnlIRSNov2024.Visible = False
        '
        'lblInfoIRSNov2024
        '
        Me.lblInfoIRSNov2024.AutoSize = True
        Me.lblInfoIRSNov2024.ClientMode = False
        Me.lblInfoIRSNov2024.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoIRSNov2024.LinkColor = System.Drawing.Color.Blue
        Me.lblInfoIRSNov2024.Location = New System.Drawing.Point(20, 40)
        Me.lblInfoIRSNov2024.Name = "lblInfoIRSNov2024"
        Me.lblInfoIRSNov2024.Size = New System.Drawing.Size(56, 13)
        Me.lblInfoIRSNov2024.TabIndex = 1
        Me.lblInfoIRSNov2024.TabStop = True
        Me.lblInfoIRSNov2024.Text = "- Ver instruções"
        '
        'lblVencDez2024
        '
        Me.lblVencDez2024.AutoSize = True
        Me.lblVencDez2024.ClientMode = False
        Me.lblVencDez2024.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVencDez2024.LinkColor = System.Drawing.Color.Blue
        Me.lblVencDez2024.Location = New System.Drawing.Point(20, 40)
        Me.lblVencDez2024.Name = "lblVencDez2024"
        Me.lblVencDez2024.Size = New System.Drawing.Size(56, 13)
        Me.lblVencDez2024.TabIndex = 1
        Me.lblVencDez2024.TabStop = True
        Me.lblVencDez2024.Text = "- Ver documento"
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(5, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(567, 23)
        Label5.TabIndex = 0
        Label5.Text = "» Processamento de vencimentos de Dezembro (IRS de retroativos do próprio ano)"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlVencDez2024
        '
        Me.pnlVencDez2024.Controls.Add(Me.lblVencDez2024)
        Me.pnlVencDez2024.Controls.Add(Label5)
        Me.pnlVencDez2024.Location = New System.Drawing.Point(0, 204)
        Me.pnlVencDez2024.Name = "pnlVencDez2024"
        Me.pnlVencDez2024.Size = New System.Drawing.Size(575, 68)
        Me.pnlVencDez2024.TabIndex = 0
        '
        'JAvisosAlertas
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.flpAvisos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(595, 348)
        Me.Text = " AVISOS E ALERTAS"
        Me.flpAvisos.ResumeLayout(False)
        Me.pnlRecupTS.ResumeLayout(False)
        Me.pnlPE017.ResumeLayout(False)
        Me.pnlNotaInformativa.ResumeLayout(False)
        Me.pnlIRSNov2024.ResumeLayout(False)
        Me.pnlVencDez2024.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents flpAvisos As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents pnlRecupTS As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblVideoProgressao As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents pnlPE017 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblPE017 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents btPE0171 As Pessoal.PE017
    Friend WithEvents pnlNotaInformativa As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblNotaInformativa As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents pnlIRSNov2024 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblInfoIRSNov2024 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents pnlVencDez2024 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblVencDez2024 As Gizmox.WebGUI.Forms.LinkLabel
End Class
