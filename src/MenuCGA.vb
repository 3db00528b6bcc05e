' Declares a user control that implements InovarServices.IConfigureAccess, releases its designer
' component container on disposal, and holds service instances, period and lock flags, and lookup
' dictionaries as instance state.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.licencielientebd
Imports InovarServices.Pessoal


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuCGA
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the managed disposal path releases the container, and the Nothing check skips it
        ' when no container was ever assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnFolhaVencimentosGuia As Gizmox.WebGUI.Forms.Button

    Private ServicoUtilVenc As New UtilVencimentosService
    Private ServicoCGA As New UtilVencimentosCGAService
    Private ServicoFolhas As New UtilVencimentosFolhas
    Private Inicio As Boolean = True
    Private AnoActivo As Integer = 0
    Private MesActivo As Integer = 0
    Private BloquearJanela As Boolean = False
    ''' <summary>
    ''' Field initializers run before the constructor body, so NomeDescritivo and Grupo are read
    ''' before InitializeComponent is called.
    ''' </summary>
    Private confp As New configuracaodeAcesso(0, Me.NomeDescritivo, 0, Grupo, "", True, True, True, False, "")
    Private _TemDiferencasNasLinhas As Boolean = False
    Private FichCGA As DTOFicheiroCGA = Nothing
    ''' <summary>
    ''' With As New on a multi-name declaration, each dictionary gets its own separate instance.
    ''' </summary>
    Private DictFF, DictNomes As New Dictionary(Of Integer, String)
    Private DictCodigo, DictNumBenef, DictDataEfeito As New Dictionary(Of String, String)
    Private DictMovimento As New Dictionary(Of Integer, Integer)
    Private FolhasReqFundos As New List(Of DTOFolhaVencReqFundosParaFicheiros)

    ''' <summary>
    ''' Builds the designer-defined controls once the field initializers above have run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
