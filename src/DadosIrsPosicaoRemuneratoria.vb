' Declares the designer-managed side of a user control that derives from UserControlWithAnoLectivo
' and is built by calling InitializeComponent from its constructor. The controls it declares are
' WithEvents fields, so event handlers can bind to them through Handles clauses. Service objects
' and several state fields are created or set to defaults whenever an instance is constructed.
' Dispose releases the designer's component container before handing off to the base class.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports PE_101
Imports InovarServices.DALDTOs
Imports InovarMais.Core
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DadosIrsPosicaoRemuneratoria
    Inherits UserControlWithAnoLectivo

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing if no designer component was ever added to it, and it is
        ' released only on an explicit Dispose call (disposing True), not on the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs whether or not the container existed, so the base class always gets to
        ' release its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields moves any Handles-bound
    ''' event handlers over to that new control.
    ''' </summary>
    Friend WithEvents txtVencimentoIndice As TextBoxComVirgula
    Friend WithEvents btGrupoMusicaDanca As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btVinculoEntidade As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAnosPermanenciaEscalao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblAnosEscalao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btRecalcularDiasEscalao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ChkProfessorTitular As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbQZPNovo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDataCarreira As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDataProxProgressao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataProximaProgressao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents chkDocContrAposAposent As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblDataReposicio As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataReposicionamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbEscReposDefin As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents GBEstagiario As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents cmbMotivoEntradaEntidadeExercicioFuncoes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMotivoAlteracaoEntidadeOrigem As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTipoMudancaSituacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents grpSIOE As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents DGProfEstagiario As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtEstagioSemestre As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEstagioOrientador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btNovoEstagio As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarEstagio As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbEstagioInstituicao As Gizmox.WebGUI.Forms.ComboBox

    ''' <summary>
    ''' Each control instance creates its own service objects at construction; they are not shared
    ''' between instances.
    ''' </summary>
    Private ServicoPessoal As New PessoalService

    Private ServicoComboBox As New ComboBoxService
    Private sEscola As New DadosEscolaService
    Private sTab As New TabelasGeraisService

    Private Inicio As Boolean
    Private frm_MudaIndice As JEscaloes


    Private _ValorDocente As Boolean
    Private _IdCategoriaProf As Integer
    Public _PK_Funcionario As Integer

    Private _MudouIndiceAtualtxt As Boolean = False
    ''' <summary>
    ''' At class level, Dim makes the field Private; it stays Nothing until something assigns it.
    ''' </summary>
    Dim _dtoIGEFE As DTOIGEFEValidacaoPessoa = Nothing

    ''' <summary>
    ''' These three keys default to 0 until they are set.
    ''' </summary>
    Private _FkCategoriaTecEspecializados As Integer = 0
    Private _FkCategoriaTecSuperior As Integer = 0
    Private _FkCategoriaDocenteNivel2 As Integer = 0

    ''' <summary>
    ''' The list starts out empty rather than Nothing, so it can be enumerated straight after
    ''' construction.
    ''' </summary>
    Private _ListaVinculos As New List(Of DTOVinculo)

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
