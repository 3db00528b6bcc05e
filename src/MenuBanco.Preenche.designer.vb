Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Partial Class MenuBanco
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    Friend WithEvents DGBancos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btApagarRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btGerarFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIBAN As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalAbonos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalDescontos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalReceber As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalAbonos As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDescontos As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalReceber As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalAbonos242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDescontos242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalReceber242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalAbonos111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDescontos111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalReceber111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgtFonteFinanciamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents dtpDiaTransferencia As Gizmox.WebGUI.Forms.DateTimePicker
	Friend WithEvents txtNIBEscola As Gizmox.WebGUI.Forms.MaskedTextBox
	Friend WithEvents cmbBancos As Gizmox.WebGUI.Forms.ComboBox
	Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtTLiquidoFolhas111 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTDescontosFolhas111 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTAbonosFolhas111 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTAbonosFolhas242 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTDescontosFolhas242 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTLiquidoFolhas242 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTotalReceber123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDescontos123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalAbonos123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTAbonosFolhas123 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTDescontosFolhas123 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTLiquidoFolhas123 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
	Friend WithEvents txtReferenciaEscola As Gizmox.WebGUI.Forms.TextBox

	Friend WithEvents chkFF242 As Gizmox.WebGUI.Forms.CheckBox

	Friend WithEvents chkFF123 As Gizmox.WebGUI.Forms.CheckBox
	Friend WithEvents chkFF111 As Gizmox.WebGUI.Forms.CheckBox
	Friend WithEvents dgtBicSwift As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
	Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
	Friend WithEvents txtSwift As Gizmox.WebGUI.Forms.TextBox
	Friend WithEvents txtProcuraNome As Gizmox.WebGUI.Forms.TextBox
	Friend WithEvents lblFolhasFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblExportarFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTipoFicheiro As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblFolhasFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblExportarFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblExportarFF123 As Gizmox.WebGUI.Forms.Label
End Class
