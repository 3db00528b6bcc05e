' Declares the state a web user control keeps between its handlers: the active year and month, an
' access configuration, lookup dictionaries, service instances and a progress bar. It also
' disposes the designer's components and has a constructor that builds the designer layout.
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs
Imports InovarServices.Controls
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.DBHelper.Helper
Imports TaskBarEx
Imports InovarServices.Controls.Items
Imports InovarServices.Pessoal

Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources

Imports System.Web
Imports System.Management


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuSS
    Inherits UserControlBase
    Implements InovarServices.IConfigureAccess

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, and only when the designer created
        ' a container; the base class is disposed either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Declarações"
    Private _IDDescontoSS As Integer = 0

#Region "Módulos Chamados"

#End Region

    Private AnoActivo As Integer = 0
    Private MesActivo As Integer = 0
    Private Inicio As Boolean = True
    Dim BloquearJanela As Boolean = False

    ''' <summary>
    ''' Evaluated when the instance is created, before InitializeComponent runs, so it takes
    ''' NomeDescritivo and Grupo as they stand at that moment.
    ''' </summary>
    Dim confp As New configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "") 'inicializar a variavel de configuração de acesso

    'Segurança Social
    Dim FichSS As DTOFicheiroSS = Nothing
    Dim FolhasReqFundos As New List(Of DTOFolhaVencReqFundosParaFicheiros)

    Dim DictNomes As New Dictionary(Of Integer, String)
    Dim DictFF As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Keys are compared by exact Double equality, so a rate computed by different arithmetic may
    ''' miss a stored key.
    ''' </summary>
    Dim DictTaxa As New Dictionary(Of Double, String)
    Dim DictNatureza As New Dictionary(Of String, String)
    Dim DictMesRef As New Dictionary(Of String, String)

    Dim sDescont As New DescontosService
    Dim ServicoSS As New SegurancaSocialService
    Dim ServicoFolhas As New UtilVencimentosFolhas
    Dim ServicoUtilVenc As New UtilVencimentosService

    Private PBar As FrmProgressBar
    Private _ErroBarraProgresso As String = ""
    Private _DictDiasHorIncompDoc As New Dictionary(Of Integer, List(Of DTOValidadorDadosFunc))


#End Region

    ''' <summary>
    ''' Only builds the designer layout; the field initialisers above have already run by then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
