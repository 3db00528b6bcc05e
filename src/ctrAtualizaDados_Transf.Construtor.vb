' Holds the construction and teardown side of the personnel-data control, derived from
' UserControlWithAnoLectivo: it creates the service objects, the state flags and the empty lists
' that the rest of the class fills and reads. Disposal releases the designer component container
' before handing off to the base class.
Imports InovarServices.Pessoal.ImportaDados
Imports System.Windows.Forms
Imports ManageExcel.XlsAuxiliar
Imports InovarServices.GLOBAL_.Utils
Imports InovarServices
Imports InovarDal.DALPESSOAL
Imports Gizmox.WebGUI.Forms
Imports i9.Widgets.Autocomplete

Partial Public Class ctrAtualizaDados_Transf
    Inherits UserControlWithAnoLectivo

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not from a finalizer, and only
        ' if the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is always disposed, whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    Public ServicoUtil As New InovarServices.GLOBAL_.UtilService
    ''' <summary>
    ''' Each control instance gets its own service objects; field initializers run after the base
    ''' constructor and before InitializeComponent.
    ''' </summary>
    Private ServicoComboBox As New InovarServices.GLOBAL_.ComboBoxService
    Private ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Private sUtilTransf As New InovarServices.Pessoal.TransferenciaDePessoal

    Private Inicio As Boolean = True
    Private _Docente As Boolean = False

    Private _PKPessoalAtual As Integer = 0
    Private _PKPedido As Integer = 0
    Private _LogUser As String = ""

    ''' <summary>
    ''' Every list and dictionary here starts empty rather than Nothing, so it can be enumerated or
    ''' added to before any data is loaded.
    ''' </summary>
    Private _PesEsc As New List(Of InovarDal.DALPESSOAL.PessoalEscalo) 'Escalões Pessoal
    Private _PesDescontos As New List(Of InovarDal.DALPESSOAL.PessoalDesconto)
    Private _PesSubFamil As New List(Of InovarDal.DALPESSOAL.PessoalSubsidioFamiliar)
    Private _PesDescendentes As New List(Of InovarDal.DALPESSOAL.PessoalDescendente)
    Private _PesCurriculo As New List(Of InovarDal.DALPESSOAL.RegBioAccaoFormacao)
    Private _PesTempoServico As New List(Of InovarDal.DALPESSOAL.PessoalTempoServico)
    Private _PesTempoServicoFaltas As New List(Of InovarDal.DALPESSOAL.PessoalTempoServicoFalta)
    Private _PesHabilitacoes As New List(Of InovarDal.DALPESSOAL.PessoalHabilitaco)
    Private _PesEstagios As New List(Of InovarDal.DALPESSOAL.PessoalEstagio)
    Private _PesAvalDesempenho As New List(Of InovarDal.DALPESSOAL.PessoalAvaliacaoDesempenho)
    Private _PesAulasObservadas As New List(Of InovarDal.DALPESSOAL.PessoalAulasObservada)

    Private _PesDocumentos As New List(Of InovarDal.DALIMAGENS.DocumentosPessoal)

    Private _ListaEstadosCivis As New List(Of InovarServices.DALDTOs.DTOEstadosCivis)
    Private _ListaTipoIdentificacao As New List(Of InovarServices.DALDTOs.DTOTipoIdentificacao)
    Private _ListaDistritos As New List(Of InovarServices.DALDTOs.DTODistrito)
    Private _ListaConcelhos As New List(Of InovarServices.DALDTOs.DTOConcelho)
    Private _ListaFreguesias As New List(Of InovarServices.DALDTOs.DTOFreguesia)
    Private _ListaVinculos As New List(Of InovarServices.DALDTOs.DTOVinculo)
    Private _ListaCategorias As New List(Of InovarServices.DALDTOs.DTOCategoriaProfissional)
    Private _ListaCodigosGrupo As New List(Of InovarServices.DALDTOs.DTOGrupoDocencia)
    Private _TabEscaloes As New List(Of InovarDal.DALPESSOAL.Escalo)
    Private _VeioDoIGEFE As Boolean = False
    Private _ApenasConsulta As Boolean = False

    ''' <summary>
    ''' Keys are the evaluation objects themselves, so a lookup finds its text only through the
    ''' equality that PessoalAvaliacaoDesempenho defines, which is reference identity unless that
    ''' type overrides it.
    ''' </summary>
    Private _DictAvalDesempMobEsc As New Dictionary(Of InovarDal.DALPESSOAL.PessoalAvaliacaoDesempenho, String)

    ''' <summary>
    ''' Fields are already initialized when InitializeComponent builds the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
