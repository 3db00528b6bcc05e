' Partial user control holding the designer container, three checkboxes, two service instances and
' private state that the rest of the class shares. The constructor runs InitializeComponent, and
' Dispose releases the component container before calling the base control's cleanup.
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.Tipos
Imports InovarServices.DALDTOs
Imports i9.Services.Entidades
Imports InovarMais.Core.SO
Imports InovarMais.Core
Imports SubSonic
Imports Newtonsoft.Json
Imports SubSonic.SqlQuery
Imports InovarMais.Core.Web
Imports MfaGUILibrary
Imports MembershipRolesProfiles
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports i9.Utilizadores.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MenuFuncionariosMunicipios
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, not during finalization, and is
        ' skipped when no designer components were created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base dispose runs on both paths, so the inherited control always gets its own
        ' cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Forms Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkAtualizaFaltasElo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAtualizaFaltasLORRIRIA As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkAtualizaFaltasMedidata As Gizmox.WebGUI.Forms.CheckBox

    ''' <summary>
    ''' Both services are created with the control, before InitializeComponent runs in the
    ''' constructor.
    ''' </summary>
    Private sMun As New PessoalMunicipiosService
    Private sMunLorriria As New PessoalMunicipioEVVOTORService

    Private _LFunc As New List(Of DTOListaPessoal)
    Private _ErroBarraProgresso As String = ""
    Private _NomeEscola As String = ""
    Private _PathRoot As String = ""
    Private _LPK As New List(Of Integer)

    ''' <summary>
    ''' Calling Add twice with the same key throws, so repeated keys must be written through the
    ''' indexer.
    ''' </summary>
    Private _DictExp As New System.Collections.Generic.Dictionary(Of Integer, Integer)

    Private _FicheiroExcelMedidata As Byte() = Nothing

    Private _LogUtilizadorIP As String = ""

    Private _SeparadorDecimal As String = ""
    ''' <summary>
    ''' Starts as Nothing, so code reading either byte array must check it first.
    ''' </summary>
    Private _Result As Tuple(Of String, Byte(), Byte()) = Nothing

    Private PBar As TaskBarEx.FrmProgressBar

    Private _Ano As Integer = 0

    '--------------------------------- VARIAVEIS GLOBAIS [MEDIDATA] ---------------------------------
    Private _LFinalParaAtualizarNumMunicip As New List(Of Tuple(Of String, String, String)) 'Tuple<SS, NumeroMecanografico, NumeroMunicip> 
    '--------------------------------- -------------------------- ---------------------------------

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
