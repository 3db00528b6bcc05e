' Declares the controls and state of a Visual WebGUI user control for fund requisitions: its
' buttons and guide-number text box, the active year and month, the current requisition and
' application plan, its service helpers, and its access configuration. The constructor builds the
' designer layout, and Dispose releases the designer component container.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports Gizmox.WebGUI.Common.Resources
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.FolhaVencimentos
Imports System.Collections.Generic
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarServices.Implementations

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuRequisicaoFundos
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btResumo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNotasMensais As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCriarEditarGuia As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNumeroGuia As Gizmox.WebGUI.Forms.TextBox

    Private Inicio As Boolean = True
    Private Inicio2 As Boolean = True
    Private BloquearJanela As Boolean = False

    Private AnoActivo As Integer = 0
    Private MesActivo As Integer = 0
    ''' <summary>
    ''' Field initializers run before the constructor body, so this reads NomeDescritivo and Grupo
    ''' before InitializeComponent has run.
    ''' </summary>
    Private confp As New InovarServices.DALDTOs.configuracaodeAcesso(0, Me.NomeDescritivo, 0, Me.Grupo, "", True, True, True, False, "")
    Private Requisicao As DTORequisicaoFundos = Nothing
    Private PlanoAplicacao As DTOPlanoAplicacaoVerbas = Nothing

    Private sFolhas As New UtilVencimentosFolhas()
    Private ServicoUtilVenc As New UtilVencimentosService()
    Private ServicoReqFundos As New RequisicaoFundosService()

    Private dirtyWarning As New WarningOnDirty()

    Private _guiaReceita As New InovarServices.DALDTOs.DTOGuiaReceita()

    ''' <summary>
    ''' The constructor only lays out the designer controls; all fields above are already
    ''' initialized when it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call (not finalization) and only
        ' if one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed on every call, whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub

End Class
