' Declares the fields, service objects and state of a user control that inherits its school-year
' handling from UserControlWithAnoLectivo and implements InovarServices.IConfigureAccess. The
' grids, buttons, text boxes, masked date boxes and file dialogs are declared here but never
' created in this code, so they stay Nothing until InitializeComponent runs in the constructor.
' Dispose frees the designer component container and then hands off to the base control.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOsFREQUENCIAS
Imports InovarServices.DALDTOsPESSOAL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabAtualizacaoDados
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause naming these controls be attached
    ''' automatically each time the field is assigned a control.
    ''' </summary>
    Friend WithEvents DGAccoesFormacao As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAnoLectivoAccaoFormacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesignacaoAccaoFormacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAnexosAccao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasAccaoFormacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCreditos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPK_AccaoFormacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btEditarGravarDados As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TxtTotalCreditos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btApagarRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGAnexos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDescricaoAnexo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeAnexo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtObservacoesServicos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents gbObsAnexos As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents DGSubmissoes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataPedido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtChkTratado As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtImagemVerPedido As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents txtFiliacao1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFiliacao2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lblAnexo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btVerAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents mskDataEmissaoRegCrim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents mskDataValidadeRegCrim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescricaoRegCrim As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog2 As Gizmox.WebGUI.Forms.OpenFileDialog

    ''' <summary>
    ''' These services are created by field initializers, which run before the constructor body.
    ''' Each control instance gets its own set before InitializeComponent is called.
    ''' </summary>
    Public ServicoUtil As UtilService = New UtilService
    Private ServicoPessoal As PessoalService = New PessoalService
    Private ServicoComboBox As ComboBoxService = New ComboBoxService
    Private ServicoSubFamiliar As SubsidioFamiliarService = New SubsidioFamiliarService()
    Private sImagens As New InovarServices.Pessoal.ImagensService()
    Private sAtualDados As New InovarServices.Pessoal.AtualizacaoDadosService


    Private Inicio As Boolean = True
    Private _Docente As Boolean = False
    Private _IdFuncionario As Integer
    ''' <summary>
    ''' The identification, fiscal, family subsidy and professional activity DTOs start as Nothing.
    ''' Code that reads them must allow for the case where they have not been loaded yet.
    ''' </summary>
    Private _Identificacao As DTODadosFuncIdentificacao = Nothing
    Private _Fiscal As DTODadosFuncFiscaisBancarios = Nothing
    Private _dadosSubsidioFamiliar As DTOPessoalSubsidioFamiliar = Nothing
    Private _dtoAtiv As DTODadosFuncActivProfissional = Nothing
    Private _AlteracaoPeloProprio As Boolean = True

    ''' <summary>
    ''' Both collections are created when the control is built, so they are empty rather than
    ''' Nothing at first. Calling Add on the dictionary with a key that already exists throws
    ''' ArgumentException, while assigning through the indexer replaces the entry.
    ''' </summary>
    Private _AnexosCurriculos As New Dictionary(Of Integer, DTOAnexoFalta)
    Private _dtoAnexos As New List(Of DTOAnexoFalta)
    Private _dtoAnexoRegCrim As DTOAnexoFalta = Nothing

    Private _LogUser As String = ""
    ''' <summary>
    ''' The view icon is looked up only once per instance, when the field initializer runs, and then
    ''' reused.
    ''' </summary>
    Private ImgVer As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle = MyResources.GetIcon(MyResourcesIcons.OlhoVisualizar)

    ''' <summary>
    ''' InitializeComponent has to run before any member uses the WithEvents controls, because until
    ''' then those fields hold Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. components can be Nothing
        ' when no designer component was ever registered, which is why it is checked first.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs whether disposing is True or False, so the inherited control
        ' always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
