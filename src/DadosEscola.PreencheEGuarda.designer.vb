Partial Class DadosEscola
    Inherits UserControlWithAnoLectivo
    Implements Global.InovarServices.IConfigureAccess

    Friend WithEvents txtTelefone As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTelemovel As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFax As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMoradaEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt1ParteCodigoPostalEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt2ParteCodigoPostalEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbDireccaoRegionalEducacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDescricaoPortaria As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt1ParteCodigoMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt2ParteCodigoMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroCliente As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoContratoSREF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbDistrito As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbConcelho As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNomeOrgaoGestao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents rbtOrgaoGestaoFeminino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtOrgaoGestaoMasculino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents cmbTipoOrgaoGestao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNomeServicoAdministrativo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents rbtServicoAdministrativoFeminino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtServicoAdministrativoMasculino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents cmbTipoServicoAdministrativo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtObsPortaria As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNomeEscolaParaImpressao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbFreguesiaEscola As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtCodigoPostalLocalidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNIBEscola As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtAlvara As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents mkbDataPortaria As Gizmox.WebGUI.Forms.Label
    Friend WithEvents mkbDataInicioActividade As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtLocalidadeImpressoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblCodigoEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btProcurarLocalidade As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button2 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button6 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button10 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtEscolaMin As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscolaSec As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscolaCap As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscolaDiv As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscolaSub As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIFRepresEntidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btEscolas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents rbtSexoTesoureiroM As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtSexoTesoureiroF As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents txtNomeTesoureiro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btEscolasClassifOrg As Gizmox.WebGUI.Forms.Button

#Region "Nancy Access"

    Public ReadOnly Property Grupo As String Implements Global.InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements Global.InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Escola"
        End Get
    End Property
#End Region

End Class
