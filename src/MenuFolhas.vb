' Declares the web user control that shows pay sheet grids (descriptions, numbers, values, payment
' dates), per-sheet rubric values and discount-type totals, chosen by month, year and FF combo
' boxes and driven by buttons and a context menu. Each control is a WithEvents field, so Handles
' clauses anywhere in the partial class can bind to its events. Service objects, period and
' recalculation state, an access configuration, and the current and working sheet records are held
' as instance fields that all methods of the class share. The constructor builds the controls, and
' Dispose releases the component container.
Imports InovarDiretorApi.Clients


Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Utilizadores
Imports InovarServices
Imports InovarServices.DALDTOs.EnumAreaVencimento
Imports InovarServices.Pessoal
Imports InovarServices.Pessoal.Metodos
Imports InovarServices.Pessoal.Pessoas

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuFolhas
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This grid's four text columns are declared directly below it.
    ''' </summary>
    Friend WithEvents DGDescricaoFolhas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDescricaoFolha As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumeroFolha As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorFolha As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalFolhas As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btNovaRubrica As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarRubrica As Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' This grid has a rubric column, one column per numbered value, then total, discount and net
    ''' columns.
    ''' </summary>
    Friend WithEvents DGRubricasPorFolha As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor190 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor191 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor192 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor197 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor198 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor199 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtTotalRubricas As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbLog As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtTdesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVLiquido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalLiquido As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTotalDesc As Gizmox.WebGUI.Forms.MaskedTextBox
    ''' <summary>
    ''' This grid pairs a description column with a value column, and is shown next to the txtTOTAL
    ''' box.
    ''' </summary>
    Friend WithEvents DGDescricaoTipoDesconto As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTOTAL As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbTotalRubricas As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTotalDescontos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btQUALATIA As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRegistarFolhas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarFolha As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtValor957 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor519 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btReposicaoSetembro2014 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovaFolha As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btMudarFF As Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' This context menu holds the two menu items declared below it.
    ''' </summary>
    Friend WithEvents ContextMenu1 As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents MenuItemMudarFF As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItemAjustarTotais As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents btNotasMensais As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' Both services are created with each control instance and reused by every method, so they are
    ''' never Nothing.
    ''' </summary>
    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Private ServicoFolhasVenc As New InovarServices.Pessoal.UtilVencimentosFolhas
    ''' <summary>
    ''' Both flags start True, so code that tests them sees True until the class first sets them to
    ''' False.
    ''' </summary>
    Private Inicio As Boolean = True
    Private Inicio2 As Boolean = True
    ''' <summary>
    ''' Year and month start at zero, a value no real month takes, so a period has not yet been
    ''' chosen while they stay zero.
    ''' </summary>
    Private AnoActivo As Integer = 0
    Private MesActivo As Integer = 0
    Private BloquearJanela As Boolean = False


    ''' <summary>
    ''' Strings start as empty text rather than Nothing, so reading them before assignment does not
    ''' throw.
    ''' </summary>
    Private _IDEscola As Integer = 0
    Private _FFRecalcular As Integer = 0
    Private _AnoRecalcular As Integer = 0
    Private _MesRecalcular As Integer = 0
    Private _ErroBarraProgresso As String = ""
    Private _EscolaContinente As Boolean = True
    Private _VerificaExportacaoParaRecalculo As Boolean = True
    Private _UtilizMexeuVencimentos As String = ""

    Private _TratarDiasHorarioIncompleto As Boolean = True

    'variável para ter o nif da escola
    Private _NIFEscola As String = ""

    ''' <summary>
    ''' Field initialisers run after the base constructor and before InitializeComponent.
    ''' NomeDescritivo and Grupo are therefore read as the base class has set them at that point.
    ''' </summary>
    Private confp As New DALDTOs.configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")

    ''' <summary>
    ''' Both sheet records start as Nothing, so any read before a sheet is loaded must handle
    ''' Nothing.
    ''' </summary>
    Private FolhaVenc As DALDTOs.DTOFolhaVencimentos = Nothing
    Private FolhaVenc_Atual As DALDTOs.DTOFolhaVencimentos = Nothing


    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so it can be enumerated or added to at once.
    ''' </summary>
    Private FolhaVencDescontos As New List(Of DALDTOs.DTOFolhaVencimentosDescontos)
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' InitializeComponent must run here before any control field is used, because the control
    ''' fields stay Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose. During finalisation, disposing is
        ' False and other managed objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed on both paths, whether or not the container was released.
        MyBase.Dispose(disposing)
    End Sub
End Class
