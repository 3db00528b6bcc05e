' Declares the designer half of a Gizmox WebGUI form built on FormBase. It holds the form's check
' boxes, labels and text box, public fields callers can set before showing it, and private flags
' and lists for work in progress. Service objects are created once per form instance, and
' TempoServicoGuardado lets listeners subscribe to saves.
Imports InovarServices
Imports InovarMais.Core.Web
Imports InovarMais.Core
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JTempoServicoIgefe
    Inherits FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when no designer components were added, so it is only disposed
        ' when present and disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in both cases.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkDocenteAEC As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblAntesP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDepoisP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkNovoPostoTrabalho As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFaltasInjustFerias As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtCodEscola As Gizmox.WebGUI.Forms.TextBox

    Public _FK_Funcionario As Integer
    Public Docente As Boolean
    Public _PK_PessoalTempoServico As Integer
    ''' <summary>
    ''' Starts False, so it stays False unless the caller sets it.
    ''' </summary>
    Public NovoRegisto As Boolean = False

    Dim Inicio As Boolean = True

    Dim PodePreencherAvaliacao As Boolean = False

    Dim PK_PessoalTempoServFaltas As Integer

    ''' <summary>
    ''' Created with the form, so it is never Nothing before first use.
    ''' </summary>
    Dim ListaValoresTemposDescontar As New List(Of InovarServices.DALDTOs.DTOListaFaltasDescontaTempoServico)

    Dim CalculouTempoServico As Boolean = False
    Dim ConcursoDepoisProf As Boolean = False
    Dim FaltasDescontoInicial As Integer = 0

    Dim dirtyWarning As New WarningOnDirty
    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Dim ServicoComboBox As New InovarServices.GLOBAL_.ComboBoxService
    Dim ServicoTempoServico As New InovarServices.Pessoal.TempoServicoService
    Dim ServicoFaltas As New InovarServices.Pessoal.FaltasService

    Public Event TempoServicoGuardado As TempoServicoGuardadoEventHandler

    ''' <summary>
    ''' Both stay Nothing until assigned.
    ''' </summary>
    Dim _Tempo As InovarServices.DALDTOs.DTOPessoalTempoServico
    Dim _listaTemposServico As List(Of InovarServices.DALDTOs.DTOPessoalTempoServico)

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
