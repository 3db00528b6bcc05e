' Declares the designer-managed half of a Gizmox WebGUI form derived from FormBase: its disposal
' override, a text box and several label controls, and the private state it holds for a staff
' record and a pay month. Three public events, each typed by its own delegate, pass recalculated
' amounts to listeners as Double values. The constructor only runs InitializeComponent, so the
' controls are built when the form is created.
Imports InovarMais.CORE.PE_101
Imports InovarMais.Core
Imports InovarMais.Utilizadores
Imports System.Data.SqlClient
Imports i9.Utilizadores.UI
Imports CoreMais
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JVencimentoBase
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Both checks matter: components is Nothing when the designer added no components, and
        ' when disposing is False the contained managed objects are not disposed here.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path, so the base form releases its own resources even when there is
        ' nothing local to dispose.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtNMesesAltPosRemunAA As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblTotalAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDataEfeitoDiasAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDiasAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblValorDiaAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalDiasAA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIRS As Gizmox.WebGUI.Forms.Label

#Region "Declarações/Variáveis/Objectos/Eventos"

    Dim JanelaBloqueada As Boolean = False
    Dim ServicoVencFalt As New UtilVencimentosFaltasService
    Dim sUtilVenc As New UtilVencimentosService

    ''' <summary>
    ''' These five parameters are the payload every AlterouDados subscriber receives, so changing
    ''' the signature breaks each handler.
    ''' </summary>
    Public Delegate Sub AlterouDadosEventHandler(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)
    Public Delegate Sub AlterouDadosObrigacoesEventHandler(ByVal TotalObrigatorias As Double, ByVal TotalFacultativas As Double, ByVal ValorProcessar As Double)
    Public Delegate Sub AlterouDadosObrigacoesREventHandler(ByVal TotalObrigatoriasR As Double, ByVal TotalFacultativasR As Double)
    Public Event AlterouDados As AlterouDadosEventHandler
    Public Event AlterouDadosObrigacoes As AlterouDadosObrigacoesEventHandler
    Public Event AlterouDadosObrigacoesR As AlterouDadosObrigacoesREventHandler

    Dim Inicio As Boolean = True

    Dim _TemAlteracoes As Boolean = False
    Dim _DTOVencParental As DTOVencParentalidade
    Dim _DTOVencRP As DTOVencRubricaPrincipal
    Dim _DTOVencDoen As DTOVencDoenca

    Dim _PKPessoal As Integer
    Dim _PDocente As Boolean
    Dim _PVencHorario As Double
    Dim _PVencimentoBase As Double
    Dim _PHorario As Double
    Dim _PHorarioCompleto As Double
    Dim _PIndice As Integer

    Dim _AnoVenc As Integer
    Dim _mesVenc As Integer

    Dim _DescontaSS As Boolean

    Dim _aplicouTaxaReducao As Boolean

    Dim _DtoDFunc As DTOVencimentosDadosFunc = Nothing
    Dim _DTVenc As DTOVencimento

    Dim _AplicaConfigTipoTaxaIRS As Boolean = False

    Dim _DictTipos As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)

#End Region

    ''' <summary>
    ''' Only InitializeComponent runs here, so every field keeps its declared starting value, for
    ''' example JanelaBloqueada False, Inicio True and an empty _DictTipos.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
