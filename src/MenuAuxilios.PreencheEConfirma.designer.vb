Partial Class MenuAuxilios
    Inherits InovarMais.Core.Web.UserControlBase

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btNomesMinusculos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNomesMaisculos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btPrimeiraLetraMaiuscula As Gizmox.WebGUI.Forms.Button
    Friend WithEvents gbEscaloes As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btCorrigirEscaloes As Gizmox.WebGUI.Forms.Button
    Friend WithEvents gbVencimentos As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents pnlGuias As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btGravarGuia As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNGuiaNova As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNGuiaAntiga As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btVencJan2013 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcularTributavelIRS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlAlterarProcessos As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btGravarProcessos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtProcessoAtual As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtProcessoAntigo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btCGAEntidade As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarVencimentos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btCodigo00CGA As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btObsVencJunho As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlProcessoApagado As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btAtivar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlApagaGrupo As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btGravarGrupo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtProcessoGrupo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents pnlDuplicarFicha As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btDuplicarFicha As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtProcessoDuplicarFicha As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents pnlCodigoPostal As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtCPLocalidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btCodigosPostais As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtCP3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCP4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btQUALATIA As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btTaxaADSE As Gizmox.WebGUI.Forms.Button
    Friend WithEvents gbDiversos As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbAnoLetivoEmFalta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btCriarAnoLetivo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btIBAN As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btFeriasConcedidas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btCargos As Gizmox.WebGUI.Forms.Button


End Class
