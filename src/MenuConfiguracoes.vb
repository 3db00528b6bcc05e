' Designer-managed half of the partial MenuConfiguracoes user control, which inherits
' UserControlWithAnoLectivo and implements IConfigureAccess. It declares the form's WebGUI
' controls, the service objects and state fields the rest of the class shares, and the GravouDados
' event. The constructor and the Dispose override tie these parts to the control's lifetime.
Imports InovarServices


Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core
Imports InovarMais
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarDal.Pessoal
Imports System.Data.Linq



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuConfiguracoes
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses. Assigning a new
    ''' control to one of these fields moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents txtAnexoEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpenFileDialog2 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents btApagarAnexoAniversario As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkUsarEmailInstitucional As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btEnvios As Gizmox.WebGUI.Forms.Button
    Friend WithEvents pnlEduboxFaltas As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtEduboxFaltasLogin As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEduboxFaltasEndpoint As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEduboxFaltasPassw As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkEduboxFaltas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents pnlComunFaltaGestorSuper As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label22 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkComunFaltaGestorSupervisor As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbHoraEnvioEmailsAniversario As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents chkConfigHorasEmailAniversario As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbTipoTaxaIRS As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btLog As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtEmailResponderPara As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTemposDias As Gizmox.WebGUI.Forms.ComboBox

#Region "Declarações"
    ''' <summary>
    ''' Each control instance creates its own service objects. VB runs field initializers after the
    ''' base constructor and before the body of New, so these already exist when InitializeComponent
    ''' runs.
    ''' </summary>
    Private ServicoUtil As New UtilService
    Private ServicoImagens As New ImagensService
    Private ServicoComboBox As New ComboBoxService
    Private ServicoAnoLectivo As New AnoLectivoService
    Private ServicoConfiguracoes As New ConfiguracoesService
    Private sTempo As New TempoServicoService

    Private DSAnos As New DataSet
    Private dirtyWarning As New WarningOnDirty
    Private Inicio As Boolean = True
    Private UltimoAnocivil As Integer
    Private _AnoEncerrarRegBio As String = ""
    Private _TotalRegistosEncerrados As Integer = 0
    Private _ErroBarraProgresso As String = ""
    Private _UtilizadorLog As String = ""
    Private _PermissaoEdubox As Boolean = False

    'Event para marcar quando o processamento dos dados dos funcionários for concluído e avisar a parte da web
    Public Event GravouDados As GravouDadosEventHandler
#End Region

    ''' <summary>
    ''' InitializeComponent is the constructor's only step, so any setup of the fields declared
    ''' above must happen after it returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Gizmox WebGUI Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit dispose (disposing True), not from
        ' a finalizer. The Nothing check covers a container that was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the inherited control always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
