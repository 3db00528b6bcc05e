Partial Class MenuCGA
    Inherits InovarMais.Core.Web.UserControlBase

    Friend WithEvents DGFicheirosCGA As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNCGA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCodigo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataEfeito As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalRemuneracao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtMov As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalQuota As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btGerarFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoFicheiroCGA As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarFicheiroCGA As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtValorTotalDescontosFolhas As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDiferenca As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgtFonteFinanciamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemuneracao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtQuota As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtContribuicao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalRemun242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalQuota242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalQuota111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalRemun111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDescontosFolhas111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescontoFolhas242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNome As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbCodigo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMovimento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btErros As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbNumCGA As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbDataEfeito As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btCodigos00Setembro2014 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblDescFolhasFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDescontosFolhas123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalRemun123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalQuota123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lbDescFolhasFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDescFolhasFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btNotasMensais As Gizmox.WebGUI.Forms.Button

End Class
