' Declares the designer half of a user control, holding its input controls, service objects
' created with each instance, state fields and two public events, plus construction and disposal.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports i9.Blazor.Gizmox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabDadosPessoais
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls.
    ''' </summary>
    Friend WithEvents chkExportarIGEFE As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents CmbFuncRespVencimentos As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblFuncVencimentos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtFiliacao2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFiliacao1 As Gizmox.WebGUI.Forms.TextBox

#Region "Variáveis Privadas"
    ''' <summary>
    ''' These service objects are created by field initializers when the control is constructed, so
    ''' each instance has its own set.
    ''' </summary>
    Public ServicoUtil As New GLOBAL_.UtilService
    Private ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Private ServicoComboBox As New GLOBAL_.ComboBoxService
    Private sSiga As New Edubox.EduboxService
    Private Inicio As Boolean = True
    Private Docente As Boolean
    Private _IdFuncionario As Integer
    Private _Indentificacao As DTODadosFuncIdentificacao

#End Region

#Region "Properties"

#Region "Eventos de alteração no objecto cmbDocente"
    ''' <summary>
    ''' RaiseEvent on either event does nothing when no handler is attached.
    ''' </summary>
    Public Event MudouComboBoxDocente As MudouComboBoxDocenteEventHandler
    Public Event CopiouFichaDocenteNDocente As CopiouFichaDocenteNDocenteEventHandler

#End Region

#End Region

    ''' <summary>
    ''' InitializeComponent must run before the designer controls are used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
