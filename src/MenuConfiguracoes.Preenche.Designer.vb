Partial Class MenuConfiguracoes
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents rdbtAutorizacaoPreviaSim As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rdbtAutorizacaoPreviaNao As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents DGAno As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents cmdNovoAno As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtServidorSMTP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtLoginSMTP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPasswordSMTP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtAnoCivil As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckAnoCivilActivo As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtAnoLectivo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckAnoLectivoActivo As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents PK_VencimentosAnosCivis As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents pictLogotipoEscola As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents cmdApagarEscola As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents optGestaoSim As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents optGestaoNao As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents paGestaoVencimentos As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents paFuncResponsavelVenc As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents optGestaoVencNao As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents optGestaoVencSim As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents cmbFuncResponsavel As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkSSL As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtPortaSMTP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Update1 As Updater
    Friend WithEvents btEncerraTempoServNaoDoc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btEncerraTempoServDocente As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtWebService As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEmailComunicacaoFaltas As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblEmailFaltas As Gizmox.WebGUI.Forms.Label
    Friend WithEvents optSSSim As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents optSSNao As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents btInfo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtEmailNomeAmigavel As Gizmox.WebGUI.Forms.TextBox
    Private WithEvents grpEdubox As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lblChaveEdubox As Gizmox.WebGUI.Forms.Label
    Private WithEvents btnInfoEdubox As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkEdubox As Gizmox.WebGUI.Forms.CheckBox
    Private WithEvents btnGerarSenhaEdubox As Gizmox.WebGUI.Forms.Button
    Private WithEvents txtSenhaEdubox As Gizmox.WebGUI.Forms.TextBox
    Private WithEvents btPessoalAExportarSIGA As Gizmox.WebGUI.Forms.Button
    Private WithEvents btPostoAcessoSige As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtPortalUnicard As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAniversario_Texto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAniversario_Assunto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtAniversario_BCC As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBAniversarios As Gizmox.WebGUI.Forms.GroupBox
End Class
