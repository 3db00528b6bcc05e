' A designer-generated partial class for a user control that inherits UserControlWithAnoLectivo
' and implements IConfigureAccess. It declares the grids, text boxes, combo boxes and buttons as
' WithEvents fields, and exposes two public events. It holds one service object per service type
' and a set of per-category DTO fields, most of which start as Nothing. The constructor calls
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base class.
Imports Pessoal.InovarComum
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports Pessoal.Relatorios
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports RGPD_UI
Imports TaskBarEx
Imports Newtonsoft.Json
Imports InovarDal




<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, when disposing is True, and
        ' not from a finaliser; the Nothing check covers a form whose designer code never created
        ' the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class cleanup runs on both paths and comes last, so this control's own
        ' components are gone before the base tears itself down.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtVinculo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtIndice As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtVencimentoBase As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtVencimento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorarioCompleto As Gizmox.WebGUI.Forms.TextBox
    ''' <summary>
    ''' Unlike the other text boxes, the field for the schedule uses the TextBoxComVirgula type
    ''' rather than the standard WebGUI TextBox.
    ''' </summary>
    Friend WithEvents txtHorario As TextBoxComVirgula
    Friend WithEvents DGAbonos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesignacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorAbono As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents DGDescontos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTipoDesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorDesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    ''' <summary>
    ''' The three total fields are MaskedTextBox controls, so what they display follows whatever
    ''' mask the designer sets on them.
    ''' </summary>
    Friend WithEvents txtValorTotal_Abonos As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtValorTotal_Descontos As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalReceber As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbActividade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lbGravacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btApagarDesconto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoDesconto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoAbono As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcularDescontos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btAplicarTaxa As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbTaxaAplicada As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtValorInicialAbono As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btSetembro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pictAlerta As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents btNotasMensais As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblIndice As Gizmox.WebGUI.Forms.Label

#Region "Enventos"
    ''' <summary>
    ''' These public events use the custom delegate types GravouVencimentoEventHandler and
    ''' ApagouVencimentoEventHandler, so handlers must match those signatures.
    ''' </summary>
    Public Event GravouVencimento As GravouVencimentoEventHandler
    Public Event ApagouVencimento As ApagouVencimentoEventHandler
#End Region


#Region "Declarações"
    ''' <summary>
    ''' Each service is created once per control instance by its field initialiser and shared by
    ''' every member of that instance. Field initialisers run after the base constructor and before
    ''' InitializeComponent.
    ''' </summary>
    Private ServicoPessoal As New PessoalService
    Private ServicoComboBox As New ComboBoxService
    Private ServicoTempServ As New TempoServicoService
    Private ServicoVencimento As New VencimentosService
    Private ServicoUtilVenc As New UtilVencimentosService
    Private ServicoUtilVencFalt As New UtilVencimentosFaltasService

    ''' <summary>
    ''' Starts True on every new instance; no other value is set for it here.
    ''' </summary>
    Private Inicio As Boolean = True
    Private CalculaVencComBaseFonteFinanc As Boolean = False
    Private _ErroBarraProgresso As String = ""

    Private PBar As FrmProgressBar

    Private _DTRecalculoReslocacao As New DataTable

    ''' <summary>
    ''' Nothing assigned to an Integer is simply 0 in VB. Both keys therefore start at 0, and 0
    ''' cannot be told apart from a real key whose value is 0.
    ''' </summary>
    Public FK_Pessoal As Integer = Nothing
    Public _FKVencimentoJaGravado As Integer = Nothing

    Public PessoalDocente As Boolean = False
    Private DescontaSS As Boolean = False
    ''' <summary>
    ''' Each of these three Double fields starts at 0, so code that reads them before they are set
    ''' sees a zero value and no error.
    ''' </summary>
    Public HorarioRegBioFF111 As Double = 0
    Public HorarioRegBioFF242 As Double = 0
    Public HorarioRegBioFF123 As Double = 0
    Public TemVinculoNormal As Boolean = True

    ''' <summary>
    ''' A class-level Dim is Private in VB, so these flags and initial totals are visible only
    ''' inside this class.
    ''' </summary>
    Dim AnoMesBloqueado As Boolean = False

    Dim TotalAbonosInicial As Double = 0
    Dim TotalDescontosInicial As Double = 0

    ''' <summary>
    ''' Built by a field initialiser, so NomeDescritivo and Grupo are read as they stand after the
    ''' base constructor and before InitializeComponent runs.
    ''' </summary>
    Dim confp As New configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")

    ''' <summary>
    ''' Created empty rather than left as Nothing, so it can be looped over or added to without a
    ''' null check.
    ''' </summary>
    Dim ListaOutrosDescontosPessoal As New List(Of DTOPessoalDescontos)

    'ADIÇÃO VENCIMENTO GERAL (MODELO NOVO)----

    Dim VencGeral As DTOVencimento = Nothing

    'retroativos sfn
    Dim VencSFN As DTOVencSFN = Nothing
    'retroativo doença
    Dim VencDoenca As DTOVencDoenca = Nothing
    'retroativo abono falhas
    Dim VencAbonosFalhas As DTOVencAbonoFalhas = Nothing
    'bolsas de estudo
    Dim VencBolsaEstudo As DTOVencAbonoSimples = Nothing

    ''' <summary>
    ''' Has no initialiser, so it defaults to Nothing, exactly like the neighbouring fields that
    ''' assign Nothing explicitly.
    ''' </summary>
    Dim VencDadosFunc As DTOVencimentosDadosFunc

    'lista de abonos de vencimento
    Dim VencAbonos As New List(Of DTOVencimentoAbono)
    'lista de descontos de vencimento
    Dim VencDescontos As New List(Of DTOVencimentoDesconto)

    'VencimentoBase
    Dim VencRubricaPrincipal As DTOVencRubricaPrincipal = Nothing
    'Subsídio de Refeicao
    Dim VencSubRefeicao As DTOVencSubsidioRefeicao = Nothing
    'Subsídio Familiar
    Dim VencSubFamiliar As DTOVencSubsidioFamiliar = Nothing
    'Horas Extraordinarias
    Dim VencHorasExtra As DTOVencHoraExtraordinaria = Nothing
    'Trabalho Noturno
    Dim VencTrabalhoNoct As DTOVencTrabalhoNocturno = Nothing
    'Abono Cessacao funcoes
    Dim VencCessFuncoes As DTOVencCessacaoFuncoes = Nothing

    'outros abonos
    Dim VencOutrosAbonos As DTOVencAbonoSimples = Nothing
    'prestacoes familiares
    Dim VencPrestFamiliares As DTOVencAbonoSimples = Nothing
    'outras pensoes
    Dim VencOutrasPensoes As DTOVencAbonoSimples = Nothing
    'prestações de desempregado
    Dim VencPremioDesemp As DTOVencAbonoSimples = Nothing
    'gratificacao
    Dim VencGratif As DTOVencGratificacaoSuplemento = Nothing
    'suplemento
    Dim VencSuplementos As DTOVencGratificacaoSuplemento = Nothing
    'parentalidade
    Dim VencParentalidade As DTOVencParentalidade = Nothing
    'acidentes trabalho
    Dim VencAcidentes As DTOVencAcidenteTrabalho = Nothing
    'subsidio desemprego
    Dim VencSubsidioDesemprego As DTOVencAbonoSimples = Nothing
    'ajudas de custo
    Dim VencAjudasCusto As DTOVencAbonoSimples = Nothing
    'ajudas de custo exames
    Dim VencAjudasCustoExames As DTOVencAbonoSimples = Nothing
    ''' <summary>
    ''' Has the same DTOVencAbonoSimples type as the other simple allowance fields and also starts
    ''' as Nothing.
    ''' </summary>
    Dim VencSubResidencia As DTOVencAbonoSimples = Nothing

    'Subsídio de Turno
    Dim VencSubTurno As DTOVencAbonoSimples = Nothing

    'Isenção de horário
    Dim VencIsencaoHor As DTOVencAbonoSimples = Nothing


    'Subsididos de Representacao
    Dim VencRepresentacao As DTOVencAbonoSimples = Nothing
    'Honorarios para Orgaos Sociais
    Dim VencOrgSocial As DTOVencAbonoSimples = Nothing
    'Colaboracao Tecnica Especializada
    Dim VencColaborTecn As DTOVencAbonoSimples = Nothing
    'Apoio a Investigacao Cientifica
    Dim VencApoioExtraord As DTOVencGratificacaoSuplemento = Nothing
    'Acrescimo remuneratorio
    Dim VencAcrescRemun As DTOVencGratificacaoSuplemento = Nothing

    ''' <summary>
    ''' Unlike the two lists above, this dictionary starts as Nothing, so it must be created before
    ''' any entry is added or looked up.
    ''' </summary>
    Dim VencAbonosGenericos As Dictionary(Of String, DTOVencAbonoGenerico) = Nothing

    Dim VencBolsaEstagio As DTOVencAbonoSimples = Nothing

    ''' <summary>
    ''' Private has the same effect here as the Dim used on the neighbouring fields.
    ''' </summary>
    Private VencAcrescRemunProfOrient As DTOVencGratificacaoSuplemento = Nothing

    Private _AplicouRetroativoSetembro2014 As Boolean = False

    ''' <summary>
    ''' Controlo da caixa de dialogo de deteção de utilizador sair do ecrã sem guardar
    ''' </summary>
    Private dirtyWarning As WarningOnDirty = New WarningOnDirty()
#End Region

    ''' <summary>
    ''' InitializeComponent creates and assigns the WithEvents controls, and their Handles clauses
    ''' are wired at that point. Any code that touches a control must therefore run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
