Namespace Global.InovarServices.DALDTOs

    ''' <summary>A training action in a staff member's record (table RegBioAccaoFormacao).</summary>
    Public Class DTOPessoalAccaoFormacao
        Public Property PK_RegBioAccaoFormacao As Integer
        ''' <summary>
        ''' The year is held as a string, like the start, end and submission dates below; no format
        ''' is checked here.
        ''' </summary>
        Public Property Ano As String = ""
        Public Property Formacao As String = ""
        ''' <summary>
        ''' Hours and credits are both Double and are stored independently.
        ''' </summary>
        Public Property Horas As Double
        Public Property Creditos As Double
        Public Property Observacoes As String = ""
        Public Property _Instituicao As String = ""
        Public Property _DataInicio As String = ""
        Public Property _DataTermo As String = ""
        Public Property _Classificacao As String = ""
        Public Property _Artigo8 As Boolean
        Public Property _Artigo9 As Boolean
        ''' <summary>
        ''' The hours still to use are stored as given; nothing here computes them from Horas or
        ''' from the hours by step.
        ''' </summary>
        Public Property _NumHorasPorUtilizar As Double
        Public Property _OrigemRegistoIGEFE As Boolean
        ''' <summary>
        ''' These update fields (through _PKAtualizacaoDados) are set by neither constructor, so the
        ''' full constructor leaves them False, "" or 0.
        ''' </summary>
        Public Property _DadosForamAtualizados As Boolean
        Public Property _DataAtualizouDados As String = ""
        Public Property _DataSubmissao As String = ""
        Public Property _MotivoRecusouPedido As String = ""
        Public Property _PKAtualizacaoDados As Integer
        ''' <summary>
        ''' Both lists are created with New, so a parameterless record starts with empty lists. The
        ''' full constructor replaces them with the caller's lists, which it does not check.
        ''' </summary>
        Public Property Anexos_AccaoFormacao As New List(Of DTODocumentoPessoalAccaoFormacao)
        Public Property _ListaEscaloes As New List(Of DTOPessoalAcaoFormHorasEscalao)

        ''' <summary>
        ''' A record built this way has key 0, empty strings, empty lists and all flags False.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of JAccaoFormacao's save.</summary>
        Public Sub New(PK_RegBioAccaoFormacao As Integer, Ano As String, Formacao As String, Horas As Double, Observacoes As String, Creditos As Double,
                       Anexos_AccaoFormacao As List(Of DTODocumentoPessoalAccaoFormacao), Instituicao As String, DataInicio As String, DataTermo As String,
                       Classificacao As String, Artigo8 As Boolean, Artigo9 As Boolean, NumHorasPorUtilizar As Double, OrigemRegistoIGEFE As Boolean,
                       ListaEscaloes As List(Of DTOPessoalAcaoFormHorasEscalao))
            ' Observacoes and Creditos are passed in the reverse of their declaration order, and
            ' the attachments list is stored as given, so the caller and this record share it.
            Me.PK_RegBioAccaoFormacao = PK_RegBioAccaoFormacao : Me.Ano = Ano : Me.Formacao = Formacao : Me.Horas = Horas
            Me.Observacoes = Observacoes : Me.Creditos = Creditos : Me.Anexos_AccaoFormacao = Anexos_AccaoFormacao : _Instituicao = Instituicao
            _DataInicio = DataInicio : _DataTermo = DataTermo : _Classificacao = Classificacao : _Artigo8 = Artigo8 : _Artigo9 = Artigo9
            ' _ListaEscaloes becomes the caller's list itself, replacing the empty one created at
            ' declaration.
            _NumHorasPorUtilizar = NumHorasPorUtilizar : _OrigemRegistoIGEFE = OrigemRegistoIGEFE : _ListaEscaloes = ListaEscaloes
        End Sub
    End Class

End Namespace
