' Declares the controls and per-instance state of a Gizmox WebGUI user control that derives from
' UserControlBase. Controls are held in WithEvents fields, so this class's methods can attach to
' their events with Handles clauses. Lists, services and WarningOnDirty objects are created with
' each instance, so instances share none of them. The constructor fills the control fields by
' calling InitializeComponent, and Dispose releases the components container before passing
' cleanup to the base class.
Imports Gizmox.WebGUI.Forms
Imports System.Web
Imports System.ServiceModel
Imports System.Web.Services
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarDal
Imports Newtonsoft.Json
Imports InovarDal.Linq
Imports System.Data.SqlClient
Imports Relatorios.Pessoal
Imports Gizmox.WebGUI.Forms.Office
Imports i9.Utilizadores.UI
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarDiretorHelper
Imports InovarMais.Core.Web

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuAuxilios
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl esta substituindo Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose(True) call and only if it was
        ' created, so a control without a container is still disposed without error.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on every path, so the inherited control cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field stays Nothing until InitializeComponent assigns it. Friend access makes
    ''' the controls reachable from other code in the same assembly, not only from this class.
    ''' </summary>
    Friend WithEvents pnlImportaExportaIdentificacoes As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btImportarIdentificacoes As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btExportaIdentificacoes As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialogImpPessoal As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents btApagarEntidadePatronalADSEJaneiro2015 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btVencJan2015 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btDiferencaTaxaJaneiro2015 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btMunicipios As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRegistosBiograficos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlRecuperarIndices As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btRecuperarIndices As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtPasswordIndices As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents pnlDocumentos As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btImportarDoc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents btVerificarFicheiroIRSMensal As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btVencFev2017 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btCodigoCGA25 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalculaSubRef As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btFicheiroEVVOTOR As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcularVencimentos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btDifIRS_DL10B As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcVencIGEFENotaInf_5 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btIRSImportacoes As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btCGA_Codigo58 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcularVencimentos_DL26B As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btValidarVencimentos_DL26B As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcularCGA As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRetroSRJunho2023 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btFeriasConcedidasRetif As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btIGEFEHorasExtras As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcularVencParaRetroativos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btAlterarAtividade519 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecalcularIRSMesAdicionalExames As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' A class-level Dim is Private, the same access as the fields that follow.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    Private _IDEscola As Integer = 0
    Private _AnoVenc As Integer = 0
    Private _MesVenc As Integer = 0
    Private _FicheiroQUALATIA As String = ""
    Private _LogUtilizadorIP As String = ""
    ''' <summary>
    ''' These lists exist as soon as the instance is built, so code can add to them without first
    ''' checking for Nothing.
    ''' </summary>
    Private _LdtoVencimentosRecalcularIRS As New List(Of DTOValidadorDadosFunc)
    Private _LdtoVencimentosRecalcular As New List(Of DTORecalculoVencimento)
    Private _LdtoVencimentosRecalcularCGA As New List(Of DTORecalculoVencimento)
    Private _PathRoot As String = ""
    Private _NomeEscola As String = ""
    Private _LVencCodigosCGA00 As New List(Of DTOVencimentosDadosFunc)
    Private _LVencCodigosCGA25 As New List(Of DTOVencimentosDadosFunc)
    Private _LdtoVencimentosCGA58 As New List(Of DTOLinhaFicheiroCGA)
    Private _TotalDocumentos As Integer = 0
    Private _ErroImportarDocumentos As String = ""
    Private _LdtoRetifFeriaTempos As New List(Of DTOTempoServicoRecalcFerias)
    ''' <summary>
    ''' Each control instance creates its own service objects at construction, and no other instance
    ''' uses them.
    ''' </summary>
    Private sAuxilios As New AuxiliosService
    Private sUtilVenc As New UtilVencimentosService
    Private sPessoal As New PessoalService
    Private sMunicip As New PessoalMunicipiosService
    Private Inicio As Boolean = True


    Private _NIFEscola As String = ""

    ''' <summary>
    ''' There are six separate WarningOnDirty objects, one per field, and all of them are created
    ''' when the instance is built.
    ''' </summary>
    Private dirtyWarningProcessos As New WarningOnDirty()
    Private dirtyWarningCodigosPostais As New WarningOnDirty()
    Private dirtyWarningGrupo As New WarningOnDirty()
    Private dirtyWarningGuia As New WarningOnDirty()
    Private dirtyWarningCodigo00CGA As New WarningOnDirty()
    Private dirtyWarningAnoLectivo As New WarningOnDirty()
    ''' <summary>
    ''' PBar has no initializer, so it holds Nothing until some code assigns a progress form.
    ''' </summary>
    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' The dictionary starts empty and can hold at most one String per Integer key.
    ''' </summary>
    Private _LMesesAdicionaisAtiv519 As New Dictionary(Of Integer, String)
    Private _LMesesAdicionaisRecalcIRS As New List(Of DTOMesAdicionalDisponivel)

    ''' <summary>
    ''' Field initializers run after the implicit base constructor call and before
    ''' InitializeComponent, so the lists and services already exist when the designer code runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
