<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAddSaidaTrabalhador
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btnGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNome = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDataSaida = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.gbxSaidaTrabalhador = New Gizmox.WebGUI.Forms.GroupBox()
        Me.cmbSubMotivoSaida = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbMotivoSaida = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtDataEntrada = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.gbxEntidadeDestino = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDesignacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoSIOE = New Gizmox.WebGUI.Forms.TextBox()
        Dim label11 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim label18 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim lblEstadoCivil As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim label4 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.gbxSaidaTrabalhador.SuspendLayout()
        Me.gbxEntidadeDestino.SuspendLayout()
        Me.SuspendLayout()
        '
        'label11
        '
        label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label11.Location = New System.Drawing.Point(12, 9)
        label11.Name = "Label11"
        label11.Size = New System.Drawing.Size(70, 23)
        label11.TabIndex = 0
        label11.Text = "Processo"
        label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label18
        '
        label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label18.Location = New System.Drawing.Point(12, 25)
        label18.Name = "Label18"
        label18.Size = New System.Drawing.Size(126, 20)
        label18.TabIndex = 0
        label18.Text = "Data de saída"
        label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEstadoCivil
        '
        lblEstadoCivil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblEstadoCivil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        lblEstadoCivil.Location = New System.Drawing.Point(12, 52)
        lblEstadoCivil.Name = "lblEstadoCivil"
        lblEstadoCivil.Size = New System.Drawing.Size(126, 21)
        lblEstadoCivil.TabIndex = 0
        lblEstadoCivil.Text = "Motivo de saída"
        lblEstadoCivil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label1
        '
        label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label1.Location = New System.Drawing.Point(12, 81)
        label1.Name = "Label1"
        label1.Size = New System.Drawing.Size(126, 21)
        label1.TabIndex = 0
        label1.Text = "Sub-motivo de saída"
        label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label2
        '
        label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label2.Location = New System.Drawing.Point(12, 81)
        label2.Name = "Label2"
        label2.Size = New System.Drawing.Size(126, 21)
        label2.TabIndex = 0
        label2.Text = "Designação"
        label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label3
        '
        label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label3.Location = New System.Drawing.Point(12, 52)
        label3.Name = "Label3"
        label3.Size = New System.Drawing.Size(126, 21)
        label3.TabIndex = 0
        label3.Text = "Código SIOE"
        label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label4
        '
        label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        label4.Location = New System.Drawing.Point(12, 25)
        label4.Name = "Label4"
        label4.Size = New System.Drawing.Size(126, 20)
        label4.TabIndex = 0
        label4.Text = "Data de entrada"
        label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.White
        Me.btnGravar.CustomTemplate = "BtGravar_Style"
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.btnGravar.Location = New System.Drawing.Point(475, 297)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(23, 25)
        Me.btnGravar.TabIndex = 9
        Me.btnGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Gravar")
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(85, 9)
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(66, 23)
        Me.txtProcesso.TabIndex = 1
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNome
        '
        Me.txtNome.AllowDrag = False
        Me.txtNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNome.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNome.ForeColor = System.Drawing.Color.DimGray
        Me.txtNome.Location = New System.Drawing.Point(157, 9)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(341, 23)
        Me.txtNome.TabIndex = 2
        '
        'txtDataSaida
        '
        Me.txtDataSaida.AllowDrag = False
        Me.txtDataSaida.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataSaida.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataSaida.CustomStyle = "Masked"
        Me.txtDataSaida.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataSaida.Location = New System.Drawing.Point(141, 25)
        Me.txtDataSaida.Mask = "##-##-####"
        Me.txtDataSaida.Name = "txtDataSaida"
        Me.txtDataSaida.Size = New System.Drawing.Size(68, 20)
        Me.txtDataSaida.TabIndex = 0
        Me.txtDataSaida.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'gbxSaidaTrabalhador
        '
        Me.gbxSaidaTrabalhador.Controls.Add(Me.cmbSubMotivoSaida)
        Me.gbxSaidaTrabalhador.Controls.Add(label1)
        Me.gbxSaidaTrabalhador.Controls.Add(lblEstadoCivil)
        Me.gbxSaidaTrabalhador.Controls.Add(Me.cmbMotivoSaida)
        Me.gbxSaidaTrabalhador.Controls.Add(label18)
        Me.gbxSaidaTrabalhador.Controls.Add(Me.txtDataSaida)
        Me.gbxSaidaTrabalhador.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbxSaidaTrabalhador.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gbxSaidaTrabalhador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.gbxSaidaTrabalhador.Location = New System.Drawing.Point(12, 46)
        Me.gbxSaidaTrabalhador.Name = "gbxSaidaTrabalhador"
        Me.gbxSaidaTrabalhador.Size = New System.Drawing.Size(486, 116)
        Me.gbxSaidaTrabalhador.TabIndex = 0
        Me.gbxSaidaTrabalhador.TabStop = False
        Me.gbxSaidaTrabalhador.Text = "Dados sobre a saída do trabalhador"
        '
        'cmbSubMotivoSaida
        '
        Me.cmbSubMotivoSaida.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbSubMotivoSaida.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubMotivoSaida.DropDownWidth = 200
        Me.cmbSubMotivoSaida.ForeColor = System.Drawing.Color.DimGray
        Me.cmbSubMotivoSaida.Location = New System.Drawing.Point(141, 81)
        Me.cmbSubMotivoSaida.Name = "cmbSubMotivoSaida"
        Me.cmbSubMotivoSaida.Size = New System.Drawing.Size(330, 25)
        Me.cmbSubMotivoSaida.TabIndex = 0
        '
        'cmbMotivoSaida
        '
        Me.cmbMotivoSaida.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMotivoSaida.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMotivoSaida.DropDownWidth = 200
        Me.cmbMotivoSaida.ForeColor = System.Drawing.Color.DimGray
        Me.cmbMotivoSaida.Location = New System.Drawing.Point(141, 52)
        Me.cmbMotivoSaida.Name = "cmbMotivoSaida"
        Me.cmbMotivoSaida.Size = New System.Drawing.Size(330, 25)
        Me.cmbMotivoSaida.TabIndex = 0
        '
        'txtDataEntrada
        '
        Me.txtDataEntrada.AllowDrag = False
        Me.txtDataEntrada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataEntrada.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataEntrada.CustomStyle = "Masked"
        Me.txtDataEntrada.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataEntrada.Location = New System.Drawing.Point(141, 25)
        Me.txtDataEntrada.Mask = "##-##-####"
        Me.txtDataEntrada.Name = "txtDataEntrada"
        Me.txtDataEntrada.Size = New System.Drawing.Size(68, 20)
        Me.txtDataEntrada.TabIndex = 0
        Me.txtDataEntrada.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'gbxEntidadeDestino
        '
        Me.gbxEntidadeDestino.Controls.Add(Me.txtDesignacao)
        Me.gbxEntidadeDestino.Controls.Add(Me.txtCodigoSIOE)
        Me.gbxEntidadeDestino.Controls.Add(label2)
        Me.gbxEntidadeDestino.Controls.Add(label3)
        Me.gbxEntidadeDestino.Controls.Add(label4)
        Me.gbxEntidadeDestino.Controls.Add(Me.txtDataEntrada)
        Me.gbxEntidadeDestino.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbxEntidadeDestino.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gbxEntidadeDestino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.gbxEntidadeDestino.Location = New System.Drawing.Point(12, 175)
        Me.gbxEntidadeDestino.Name = "gbxEntidadeDestino"
        Me.gbxEntidadeDestino.Size = New System.Drawing.Size(486, 116)
        Me.gbxEntidadeDestino.TabIndex = 0
        Me.gbxEntidadeDestino.TabStop = False
        Me.gbxEntidadeDestino.Text = "Entidade de destino (opcional)"
        '
        'txtDesignacao
        '
        Me.txtDesignacao.AllowDrag = False
        Me.txtDesignacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDesignacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesignacao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDesignacao.Location = New System.Drawing.Point(141, 81)
        Me.txtDesignacao.Name = "txtDesignacao"
        Me.txtDesignacao.Size = New System.Drawing.Size(330, 21)
        Me.txtDesignacao.TabIndex = 0
        '
        'txtCodigoSIOE
        '
        Me.txtCodigoSIOE.AllowDrag = False
        Me.txtCodigoSIOE.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCodigoSIOE.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoSIOE.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoSIOE.Location = New System.Drawing.Point(141, 51)
        Me.txtCodigoSIOE.Name = "txtCodigoSIOE"
        Me.txtCodigoSIOE.Size = New System.Drawing.Size(330, 22)
        Me.txtCodigoSIOE.TabIndex = 0
        '
        'JAddSaidaTrabalhador
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(4, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.gbxEntidadeDestino)
        Me.Controls.Add(Me.gbxSaidaTrabalhador)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(label11)
        Me.Controls.Add(Me.txtProcesso)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(510, 331)
        Me.Text = "NOVA SAÍDA DO TRABALHADOR"
        Me.gbxSaidaTrabalhador.ResumeLayout(False)
        Me.gbxEntidadeDestino.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDataSaida As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents gbxSaidaTrabalhador As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents cmbMotivoSaida As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbSubMotivoSaida As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDataEntrada As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents gbxEntidadeDestino As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtCodigoSIOE As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDesignacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
End Class
