' A form class built on FormBase that declares four comma-accepting text boxes, four group boxes,
' a service instance, a public AlterouDados event and private numeric and flag fields. The
' designer-managed components container is released in Dispose, and InitializeComponent builds the
' controls when the form is constructed.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports Inovar.InovarMais.Business
Imports Inovar.InovarMais.Core
Imports Inovar.InovarMais.Core.Web.Confirmar
Imports InovarServices
Imports i9.Utilizadores.Services

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JHorasExtraordinarias
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, and the container may be Nothing
        ' when no components were added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so FormBase always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles attach to these controls.
    ''' </summary>
    Friend WithEvents txtHoras2D_LR As TextBoxComVirgula
    Friend WithEvents txtValor2D_LR As TextBoxComVirgula
    Friend WithEvents txtHoras1D_LR As TextBoxComVirgula
    Friend WithEvents txtValor1D_LR As TextBoxComVirgula
    Friend WithEvents GBNoturnas As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GBDiurnas As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GBNoturnasAA As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GBDiurnasAA As Gizmox.WebGUI.Forms.GroupBox

    ''' <summary>
    ''' Dim at class level makes these fields Private, and this service is created once per form
    ''' instance.
    ''' </summary>
    Dim ServUtilVenc As New InovarServices.Pessoal.UtilVencimentosService

    Public Event AlterouDados As AlterouDadosEventHandler

    Dim ValorHoraNL As Double = 0
    Dim ValorHoraL As Double = 0
    Dim HorasDoc As Double = 0
    Dim HorasNaoDoc As Double = 0
    Dim _HorarioCompleto As Double = 0
    Dim _FKCategoriaProf As Integer = 0
    ''' <summary>
    ''' With no initializer, this reference stays Nothing until it is assigned, while the Boolean,
    ''' Double and Integer fields without one start at False or 0.
    ''' </summary>
    Dim DTO_VencHoras As InovarServices.DALDTOs.DTOVencHoraExtraordinaria

    Dim _PDocente As Boolean
    Dim _PHorario As Double
    Dim _AnoCivil As Integer
    Dim _PIndice As Integer
    Dim _VencimentoHorario As Double = 0
    Dim _MesVenc As Integer = 0
    Dim _AnoVenc As Integer = 0

    Dim _FKPessoal As Integer = 0

    Dim _Bloqueada As Boolean = False

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so the service and defaults exist when
    ''' the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
