<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAgrupamentosEscolasMISI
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
        Me.btnSave = New Gizmox.WebGUI.Forms.Button
        Me.txtNomeAgrp = New Gizmox.WebGUI.Forms.TextBox
        Me.txtCodAgrp = New Gizmox.WebGUI.Forms.TextBox
        Me.cmbFreguesia = New Gizmox.WebGUI.Forms.ComboBox
        Me.cmbConcelho = New Gizmox.WebGUI.Forms.ComboBox
        Me.cmbDistrito = New Gizmox.WebGUI.Forms.ComboBox
        Me.chkSedeEscola = New Gizmox.WebGUI.Forms.CheckBox
        Me.txtAgrupID = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNomeEscola = New Gizmox.WebGUI.Forms.TextBox
        Me.txtCodEscola = New Gizmox.WebGUI.Forms.TextBox
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        GroupBox1.SuspendLayout()
        GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.CustomTemplate = "BtGravar_Style"
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnSave.Location = New System.Drawing.Point(484, 233)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 25)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "G"
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.txtNomeAgrp)
        GroupBox1.Controls.Add(Me.txtCodAgrp)
        GroupBox1.Controls.Add(Label2)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        GroupBox1.Location = New System.Drawing.Point(13, 9)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(494, 88)
        GroupBox1.TabIndex = 7
        GroupBox1.TabStop = False
        GroupBox1.Text = "Inserir/Editar Agrupamento"
        '
        'txtNomeAgrp
        '
        Me.txtNomeAgrp.AllowDrag = False
        Me.txtNomeAgrp.Location = New System.Drawing.Point(70, 52)
        Me.txtNomeAgrp.Name = "txtNomeAgrp"
        Me.txtNomeAgrp.Size = New System.Drawing.Size(409, 20)
        Me.txtNomeAgrp.TabIndex = 3
        '
        'txtCodAgrp
        '
        Me.txtCodAgrp.AllowDrag = False
        Me.txtCodAgrp.Location = New System.Drawing.Point(70, 23)
        Me.txtCodAgrp.MaxLength = 6
        Me.txtCodAgrp.Name = "txtCodAgrp"
        Me.txtCodAgrp.Size = New System.Drawing.Size(100, 20)
        Me.txtCodAgrp.TabIndex = 2
        Me.txtCodAgrp.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label2.Location = New System.Drawing.Point(13, 49)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(54, 23)
        Label2.TabIndex = 1
        Label2.Text = "Nome:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label1.Location = New System.Drawing.Point(13, 20)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(54, 23)
        Label1.TabIndex = 0
        Label1.Text = "Código:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.cmbFreguesia)
        GroupBox2.Controls.Add(Me.cmbConcelho)
        GroupBox2.Controls.Add(Me.cmbDistrito)
        GroupBox2.Controls.Add(Me.chkSedeEscola)
        GroupBox2.Controls.Add(Me.txtAgrupID)
        GroupBox2.Controls.Add(Label5)
        GroupBox2.Controls.Add(Me.txtNomeEscola)
        GroupBox2.Controls.Add(Me.txtCodEscola)
        GroupBox2.Controls.Add(Label3)
        GroupBox2.Controls.Add(Label4)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(13, 108)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(494, 121)
        GroupBox2.TabIndex = 7
        GroupBox2.TabStop = False
        GroupBox2.Text = "Inserir/Editar Escola"
        '
        'cmbFreguesia
        '
        Me.cmbFreguesia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbFreguesia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFreguesia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFreguesia.ForeColor = System.Drawing.Color.DimGray
        Me.cmbFreguesia.Location = New System.Drawing.Point(329, 82)
        Me.cmbFreguesia.Name = "cmbFreguesia"
        Me.cmbFreguesia.Size = New System.Drawing.Size(150, 21)
        Me.cmbFreguesia.TabIndex = 0
        '
        'cmbConcelho
        '
        Me.cmbConcelho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbConcelho.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConcelho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConcelho.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConcelho.Location = New System.Drawing.Point(172, 82)
        Me.cmbConcelho.Name = "cmbConcelho"
        Me.cmbConcelho.Size = New System.Drawing.Size(150, 21)
        Me.cmbConcelho.TabIndex = 0
        '
        'cmbDistrito
        '
        Me.cmbDistrito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbDistrito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrito.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistrito.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDistrito.Location = New System.Drawing.Point(16, 82)
        Me.cmbDistrito.Name = "cmbDistrito"
        Me.cmbDistrito.Size = New System.Drawing.Size(150, 21)
        Me.cmbDistrito.TabIndex = 0
        '
        'chkSedeEscola
        '
        Me.chkSedeEscola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.chkSedeEscola.Location = New System.Drawing.Point(429, 24)
        Me.chkSedeEscola.Name = "chkSedeEscola"
        Me.chkSedeEscola.Size = New System.Drawing.Size(50, 17)
        Me.chkSedeEscola.TabIndex = 4
        Me.chkSedeEscola.Text = "Sede"
        '
        'txtAgrupID
        '
        Me.txtAgrupID.AllowDrag = False
        Me.txtAgrupID.Location = New System.Drawing.Point(291, 23)
        Me.txtAgrupID.MaxLength = 6
        Me.txtAgrupID.Name = "txtAgrupID"
        Me.txtAgrupID.Size = New System.Drawing.Size(100, 20)
        Me.txtAgrupID.TabIndex = 2
        Me.txtAgrupID.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label5.Location = New System.Drawing.Point(200, 21)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(84, 23)
        Label5.TabIndex = 0
        Label5.Text = "Código Agrup.:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNomeEscola
        '
        Me.txtNomeEscola.AllowDrag = False
        Me.txtNomeEscola.Location = New System.Drawing.Point(70, 52)
        Me.txtNomeEscola.Name = "txtNomeEscola"
        Me.txtNomeEscola.Size = New System.Drawing.Size(409, 20)
        Me.txtNomeEscola.TabIndex = 3
        '
        'txtCodEscola
        '
        Me.txtCodEscola.AllowDrag = False
        Me.txtCodEscola.Location = New System.Drawing.Point(70, 23)
        Me.txtCodEscola.MaxLength = 6
        Me.txtCodEscola.Name = "txtCodEscola"
        Me.txtCodEscola.Size = New System.Drawing.Size(100, 20)
        Me.txtCodEscola.TabIndex = 2
        Me.txtCodEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label3.Location = New System.Drawing.Point(13, 49)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(54, 23)
        Label3.TabIndex = 1
        Label3.Text = "Nome:"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Label4.Location = New System.Drawing.Point(13, 20)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(54, 23)
        Label4.TabIndex = 0
        Label4.Text = "Código:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JAgrupamentosEscolasMISI
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(520, 267)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.Text = "AGRUPAMENTOS / ESCOLAS"
        GroupBox1.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNomeAgrp As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodAgrp As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNomeEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkSedeEscola As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtAgrupID As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbDistrito As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbConcelho As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbFreguesia As Gizmox.WebGUI.Forms.ComboBox
End Class
