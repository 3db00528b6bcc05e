' Partial class of a user control, inheriting UserControlBase and implementing IConfigureAccess,
' that holds service objects, lookup dictionaries, an access configuration and state flags as
' fields. The constructor only builds the designer layout, and Dispose releases the designer
' component container before the base cleanup.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Utils
Imports InovarServices.Pessoal
Imports InovarServices
Imports InovarServices.Modulos
Imports InovarServices.DALDTOs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuBanco
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFolhasFF123 As Gizmox.WebGUI.Forms.Label

    ''' <summary>
    ''' Handlers of PessoalSelecionadoChanged receive a single Integer argument, IDFuncionario.
    ''' </summary>
    Public Delegate Sub PessoalSelecionadoChangedEventHandler(ByVal IDFuncionario As Integer)
    Public Event PessoalSelecionadoChanged As PessoalSelecionadoChangedEventHandler

    ' Declaracao servicos
    Dim ServicoUtilVenc As New UtilVencimentosService
    Dim ServicoExportacao As New ExportacoesService
    Dim ServicoBanco As New BancosService
    Dim ListaBancos As New Dictionary(Of String, String)
    ''' <summary>
    ''' FichBanco stays Nothing until some code assigns it.
    ''' </summary>
    Dim FichBanco As DTOFicheiroBanco = Nothing
    Private DictFF As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Field initializers run before the constructor body, so NomeDescritivo and Grupo are read
    ''' before InitializeComponent runs.
    ''' </summary>
    Dim confp As New DALDTOs.configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")
    Private dirtyWarning As New WarningOnDirty

    Dim BloquearJanela As Boolean = False
    Dim Inicio As Boolean = True

    ''''''''''''''''' IConfigureAcess ''''''''''''''''''''
    Private AnoActivo As Integer = 0
    Private MesActivo As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit dispose with an existing container; the base
        ' call always runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
