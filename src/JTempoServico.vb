Imports InovarMais.Core
Imports InovarMais.Core.CalcularTempoServico
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports i9.Blazor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JTempoServico
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent runs, so a form built
    ''' through this parameterless constructor is fully set up before any caller touches it.
    ''' </summary>
    Public Sub New()
        'Nota: necessário para as chamadas por reflexão
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no non-visual components, and this check
        ' covers that case. When disposing is False the call comes from a finalizer, and other
        ' managed objects must not be touched then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call sits outside the If so the base form releases its own resources on both paths,
        ' including when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtHorario242 As TextBoxComVirgula
    Friend WithEvents lbHorario As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FlowLayoutPanel7 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtHorario123 As TextBoxComVirgula
    Friend WithEvents lblTempos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkMeiaJornada As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkDocenteAEC As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblAntesP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDepoisP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkNovoPostoTrabalho As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFaltasInjustFerias As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtCodEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btAcumulado As Gizmox.WebGUI.Forms.Button
    Friend WithEvents FlowLayoutPanel8 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents cmbCategoriaProfissional As Gizmox.WebGUI.Forms.ComboBox

#Region "Propriedades Públicas"

    Public _FK_Funcionario As Integer
    Public Docente As Boolean

    ''' <summary>
    ''' Id do Tempo de serviço a editar/adicionar
    ''' </summary>
    ''' <remarks></remarks>
    Public _PK_PessoalTempoServico As Integer

    ''' <summary>
    ''' Indica se é uma criação de TempoServico ou
    ''' </summary>
    ''' <remarks></remarks>
    Public NovoRegisto As Boolean = False

    ''' <summary>
    ''' Indica se é a primeira vez que preenche a página
    ''' </summary>
    ''' <remarks></remarks>
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Indica se pode preencher os campos relativos à Avaliação ( dias úteis completos e data de transição de classe).
    ''' </summary>
    ''' <remarks></remarks>
    Private PodePreencherAvaliacao As Boolean = False

#End Region

#Region "Variáveis Privadas"

    ''' <summary>
    ''' Primary Key da entidade detalhe que liga as faltas ao tempo de serviço (tabela PessoalTempoServFaltas ou PessoalTempoServFaltasVar)
    ''' </summary>
    ''' <remarks></remarks>
    Dim PK_PessoalTempoServFaltas As Integer

    ''' <summary>
    ''' Lista dos valores de dias e tempos de serviço a descontar relativos a cada tipo de falta
    ''' </summary>
    ''' <remarks></remarks>
    Dim ListaValoresTemposDescontar As New List(Of DTOListaFaltasDescontaTempoServico)

    ''' <summary>
    ''' Indica se já recalculou as faltas injustificadas dadas em Férias
    ''' </summary>
    ''' <remarks></remarks>
    Dim CalculouTempoServico As Boolean = False

    ''' <summary>
    ''' Indica se há concurso depois da entrada na profissionalização em exercício
    ''' </summary>
    ''' <remarks></remarks>
    Dim ConcursoDepoisProf As Boolean = False

    ''' <summary>
    ''' Número de dias e tempos a descontar conseguidos a partir das faltas associadas ao tempo de serviço que está ser alterado ou criado.
    ''' </summary>
    ''' <remarks></remarks>
    Dim FaltasDescontoInicial As Integer = 0
#End Region

#Region "Event Handlers"
    Public Delegate Sub TempoServicoGuardadoEventHandler(ByVal TempoServico As DTOPessoalTempoServico, ByVal NovoRegisto As Boolean, ByVal CalculouTempoServico As Boolean)
    Public Delegate Sub DesdobrouTempoServicoAcumuladoEventHandler()

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so the form still works when opened by
    ''' a caller that does not listen for saves.
    ''' </summary>
    Public Event TempoServicoGuardado As TempoServicoGuardadoEventHandler

    ''' <summary>
    ''' This event is kept apart from TempoServicoGuardado so a caller can tell splitting a combined
    ''' record from an ordinary save.
    ''' </summary>
    Public Event DesdobrouTempoServicoAcumulado As DesdobrouTempoServicoAcumuladoEventHandler

#End Region

    ''' <summary>
    ''' Field initializers like this one and the service fields below run after the base constructor
    ''' and before the constructor body, so they exist before InitializeComponent wires any handler
    ''' that might use them.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty()

#Region "Serviços"

    ''' <summary>
    ''' Serviço de Pessoal
    ''' </summary>
    ''' <remarks></remarks>
    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService

    ''' <summary>
    ''' Serviço de Combo-Boxes
    ''' </summary>
    ''' <remarks></remarks>
    Dim ServicoComboBox As New GLOBAL_.ComboBoxService

    ''' <summary>
    ''' Serviço de Tempo de Serviço
    ''' </summary>
    ''' <remarks></remarks>
    Dim ServicoTempoServico As New InovarServices.Pessoal.TempoServicoService

    ''' <summary>
    ''' Each form instance creates its own service objects, and none of them are shared between open
    ''' forms.
    ''' </summary>
    Dim ServicoFaltas As New InovarServices.Pessoal.FaltasService
#End Region

End Class
