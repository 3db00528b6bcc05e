Imports InovarDal
Imports InovarMais
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.Pessoal
Imports System.Management
Imports Telerik.Reporting
Imports Telerik.Reporting.XmlSerialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuEmails
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IConfigureAccess

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only when the designer created non-visual components, so it can be
        ' Nothing. It is released only on the explicit Dispose path, never from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the base control always gets to release its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgtEmailLog_Log As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each tab keeps its own attachment list. Both start empty and live as long as this screen
    ''' instance, so items stay until they are removed.
    ''' </summary>
    Private lAnexosEmailNormal As New List(Of InovarServices.DALDTOs.DTOAnexoEmail)
    Private lAnexosEmailMapas As New List(Of InovarServices.DALDTOs.DTOAnexoEmail)
    ''' <summary>
    ''' One service instance is created with the screen and shared by every operation on it.
    ''' </summary>
    Private sPessoal As New PessoalService()
    ''' <summary>
    ''' These strings start as "" rather than Nothing, so appending to them or testing their length
    ''' needs no null check.
    ''' </summary>
    Private _email As String = ""
    Private ErrosEnvioMapas As String = ""
    Private ErrosEnvioNormal As String = ""
    Private Inicio As Boolean = True
    Private needRefresh As Boolean = True
    Private _EscolaNomeEscolaImpressao As String = "" '''Variavel da Designação da Escola que aparecerá nos cabeçalhos dos Relatórios.
    Private _CodEscolaMISI As String = "" 'Variavel do código da Escola do MISI.
    Private _EmailSMTP As String = ""
    Private _EmailLoginSMTP As String = ""
    Private _EmailPasswSMTP As String = ""
    Private _EmailPortaSMTP As String = ""
    ''' <summary>
    ''' SSL defaults to True while the other SMTP settings default to empty, so SSL stays on unless
    ''' it is explicitly set to False.
    ''' </summary>
    Private _EmailSSL As Boolean = True
    Private _EmailNomeAmigavel As String = ""
    Private _EmailResponderPara As String = ""
    Private _TipoUtilizadorProgramaNome As String = ""

    ''' <summary>
    ''' Pk do utilizador da AcessosDB
    ''' </summary>
    ''' <remarks></remarks>
    Private _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0

    Private _TipoTipoUtilizadorPrograma As String = ""

    ''' <summary>
    ''' Pk do utilizador da PessoalDB
    ''' </summary>
    ''' <remarks></remarks>
    Private _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Private _EnderecoIP As String = ""
    Private _IDEscola As Integer = 0
    Private _MoradaEscola As String = ""
    Private _CodPostalEscola As String = ""
    Private _TelefoneEscola As String = ""
    Private _FaxEscola As String = ""
    Private _EmailEscola As String = "" 'Variavel do Mail da Escola que aparecerá nos cabeçalhos dos Relatórios
    Private _EmailParaVencimentos As String = ""
    ''' <summary>
    ''' The table is created empty and is never Nothing, but the school logo stays Nothing until one
    ''' is assigned, so code drawing it has to allow for Nothing.
    ''' </summary>
    Private _Logotipos As New DataTable
    Private _LogotipoEscola As System.Drawing.Image = Nothing
    Private _NIFEscola As String = ""
    Private _NomeEscola As String = ""
    Private _EscolaLocalidadeImpressaoEscola As String = ""
    Private _EscolaMultiMoeda As Boolean = False
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' At class level, Dim declares a Private field, the same as the fields around it. The list
    ''' starts empty.
    ''' </summary>
    Dim _LpksPessoalFalhouEmail As New List(Of Integer)

    ''' <summary>
    ''' IP da Config ou se não encontrar tem o Enderço local do Cliene
    ''' </summary>
    Private _LogIP As String = ""
    Private _UsarEmailInstitucional As Boolean = False
    Private _UsaGestaoProcessos As Boolean = False
    Private _UtilizadorLog As String = ""

    ''' <summary>
    ''' Propriedade para o ExtraForm da Seleção dos Emails para saber se é de Angola ou não.
    ''' </summary>
    ''' <remarks></remarks>
    Private _Angola As Boolean = False

    ''' <summary>
    ''' Propriedade para passar o Tipo de Responsável para a Declaração PE011.
    ''' </summary>
    ''' <remarks></remarks>
    Private _TipoResponsavel_PE011 As String = ""

    ''' <summary>
    ''' Propriedade para passar o Nome do Responsável para a Declaração PE011.
    ''' </summary>
    ''' <remarks></remarks>
    Private _NomeResponsavel_PE011 As String = ""

    ''' <summary>
    ''' Propriedade para passar o Texto de Declaração da PE011.
    ''' </summary>
    ''' <remarks></remarks>
    Private _TextoDeclaracao_PE011 As String = ""

    ''' <summary>
    ''' InitializeComponent must run after MyBase.New and before anything touches a control field,
    ''' because every WithEvents control stays Nothing until it is created there.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'A chamada a InitializeComponent é requerida pelo Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
