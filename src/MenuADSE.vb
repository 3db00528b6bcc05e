' Declares the designer-side half of the MenuADSE user control: a grid of ADSE file lines, year,
' month, FF and name combo boxes, action buttons, and masked text boxes for totals grouped by the
' suffixes 242, 111 and 123. It also holds the control's working state: the active year and month,
' start-up and lock flags, lookup dictionaries, the current ADSE file DTO, a list of folha
' records, and its own service objects. The constructor runs the base constructor and the field
' initializers, then InitializeComponent, and Dispose releases the component container.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuADSE
    Inherits UserControlBase
    Implements InovarServices.IConfigureAccess

    'Required by the Designer: do not delete.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so assigning a new instance to one of these fields
    ''' detaches Handles-clause handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents DGListaFicheirosADSE As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNUB As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalRemuneracao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtMov As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalDesconto As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btGerarFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoFicheiroADSE As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtFF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtContribuicao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The 242, 111 and 123 suffixes pair each group of total boxes with the lblFF and lblDescFF
    ''' labels of the same number.
    ''' </summary>
    Friend WithEvents txtTotalRemun242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDesconto242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDesconto111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalRemun111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescontosFolhas111 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescontoFolhas242 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtReferenciaDUC As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNome As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIPC As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtRetencaoOE As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumFicheiro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtRemuneracao_ As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btApagarFicheiroADSE As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtDiferenca As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDescontosFolhas As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNome As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtTotalRemun123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDesconto123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalContribuicao123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescontosFolhas123 As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents gbDadosEscola As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btErros As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblDescFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF242 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDescFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF111 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDescFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblFF123 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btNotasMensais As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' AnoActivo and MesActivo start at 0 and Inicio starts at True, and nothing in this file
    ''' changes them.
    ''' </summary>
    Private AnoActivo As Integer = 0
    Private MesActivo As Integer = 0
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Starts False; nothing here reads or sets it.
    ''' </summary>
    Private BloquearJanela As Boolean = False

    ''' <summary>
    ''' DictFF maps an integer key to a string and starts empty rather than Nothing, so it can be
    ''' filled without a null check.
    ''' </summary>
    Private DictFF As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)()
    'Dictionary<Id da FicheiroADSE, Nome do Pessoal
    Private DictNomes As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)()

    ''' <summary>
    ''' In VB, field initializers run after MyBase.New returns, so NomeDescritivo and Grupo are read
    ''' once the base control exists but before InitializeComponent runs.
    ''' </summary>
    Private confp As New configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")

    ''' <summary>
    ''' FichADSE stays Nothing until it is assigned, so any code that reads it must check for
    ''' Nothing first.
    ''' </summary>
    Private FichADSE As DTOFicheiroADSE = Nothing
    Private FolhasReqFundos As List(Of DTOFolhaVencReqFundosParaFicheiros) = New List(Of DTOFolhaVencReqFundosParaFicheiros)()

    ''' <summary>
    ''' Each instance of the control creates its own ADSEService, UtilVencimentosFolhas and
    ''' UtilVencimentosService when it is constructed.
    ''' </summary>
    Private ServicoADSE As ADSEService = New ADSEService()
    Private ServicoFolhas As UtilVencimentosFolhas = New UtilVencimentosFolhas()
    Private ServicoUtilVenc As UtilVencimentosService = New UtilVencimentosService()

    ''' <summary>
    ''' No code here raises this event.
    ''' </summary>
    Public Event PessoalSelecionadoChanged As PessoalSelecionadoChangedEventHandler

    ''' <summary>
    ''' Order of construction: base constructor, then field initializers such as confp and the
    ''' services, then InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, when disposing is True, and
        ' only if it exists, while MyBase.Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
