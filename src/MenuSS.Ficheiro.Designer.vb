Partial Public Class MenuSS
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    Friend WithEvents DGFicheirosSS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTaxaSS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNISS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataNascimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtMesReferencia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNatureza As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btGerarFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoFicheiroSS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarFicheiroSS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtDescontosEmFolhas111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents dgtRemuneracao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSinal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDias As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGTaxaSS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTaxa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemuneracao_Taxa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtValorTotal111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtEntidadePatronal111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtFonteFinanciamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtValorTotal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtValorTotal242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescontosEmFolhas As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescontosEmFolhas242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtEntidadePatronal As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtEntidadePatronal242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDiferenca As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbNome As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNatureza As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbTaxa As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtValorTotal123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescontosEmFolhas123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtEntidadePatronal123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalAPagar As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btCorrigirDiferenca As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btDiasSS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbMesRef As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btNotasMensais As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnFolhaVencimentosGuia As Gizmox.WebGUI.Forms.Button

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property
End Class
