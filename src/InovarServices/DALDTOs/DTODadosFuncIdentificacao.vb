Namespace Global.InovarServices.DALDTOs

    ''' <summary>The identification part of a staff record (table Pessoal); dates are text dd-MM-yyyy, "" when none.</summary>
    Public Class DTODadosFuncIdentificacao
        ''' <summary>
        ''' The record's key.
        ''' </summary>
        Public Property PK_Pessoal As Integer
        ''' <summary>
        ''' NumProc is an Integer, while NumArquivo and Numero_Mecanografico beside it are text.
        ''' </summary>
        Public Property NumProc As Integer
        Public Property NumArquivo As String = ""
        Public Property Numero_Mecanografico As String = ""
        Public Property Nome As String = ""
        Public Property Sexo As String = ""
        ''' <summary>
        ''' Docente is text, not a Boolean, so whatever value the caller passes is stored as is.
        ''' </summary>
        Public Property Docente As String = ""
        ''' <summary>
        ''' The birth, emission and validity dates are stored as given, never parsed here, so a
        ''' malformed string is kept unchanged.
        ''' </summary>
        Public Property DataNascimento As String = ""
        Public Property FK_EstadoCivil As Integer
        Public Property FK_TipoIdentificacao As Integer
        Public Property NumeroIdentificacao As String = ""
        Public Property DataEmissaoIdentificacao As String = ""
        Public Property DataValidadeIdentificacao As String = ""
        ''' <summary>
        ''' This flag sits beside DataValidadeIdentificacao, but nothing here clears that date when
        ''' the flag is True.
        ''' </summary>
        Public Property ValidadeTipoIdentNaoAplica As Boolean
        Public Property FK_ArquivoIdentificacao As Integer
        Public Property FK_Nacionalidade As Integer
        ''' <summary>
        ''' District, municipality and parish are three independent integer keys, 0 when unset.
        ''' Nothing here checks that the municipality belongs to the district or the parish to the
        ''' municipality.
        ''' </summary>
        Public Property FK_Distrito As Integer
        Public Property FK_Concelho As Integer
        Public Property FK_Freguesia As Integer
        Public Property Morada As String = ""
        ''' <summary>
        ''' The postal code is held only as an integer key, not as its two text parts.
        ''' </summary>
        Public Property FK_CodigoPostal As Integer
        Public Property Telefone As String = ""
        Public Property Telemovel As String = ""
        Public Property E_Mail As String = ""
        Public Property FK_TabelaUtilizadores As Integer
        Public Property FK_FuncionarioResponsavel As Integer
        Public Property Observacoes As String = ""
        Public Property _ExportarMunicipio As Boolean
        Public Property _NumeroFuncMunicipio As String = ""
        Public Property _CentroCustosPOC As String = ""
        Public Property _TelemovelInstitucional As String = ""
        Public Property _EmailInstitucional As String = ""
        Public Property _NumUtenteSistemaSaude As String = ""
        Public Property _ExportaDadosSIGA As Boolean
        Public Property _ExportarParaIGEFE As Boolean
        ''' <summary>
        ''' A separate key from FK_FuncionarioResponsavel above; the two are set independently and
        ''' may differ.
        ''' </summary>
        Public Property _FKFuncResponsavelVencimento As Integer
        Public Property _Filiacao1 As String = ""
        Public Property _Filiacao2 As String = ""

        ''' <summary>
        ''' Leaves every key and number 0, every flag False and every text property "".
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of TabDadosPessoais.SaveDadosPessoais.</summary>
        Public Sub New(PK_Pessoal As Integer, NumProc As Integer, NumArquivo As String, Numero_Mecanografico As String, Nome As String, Sexo As String,
                       Docente As String, DataNascimento As String, FK_EstadoCivil As Integer, FK_TipoIdentificacao As Integer, NumeroIdentificacao As String,
                       DataEmissaoIdentificacao As String, DataValidadeIdentificacao As String, ValidadeTipoIdentNaoAplica As Boolean,
                       FK_ArquivoIdentificacao As Integer, FK_Nacionalidade As Integer, FK_Distrito As Integer, FK_Concelho As Integer, FK_Freguesia As Integer,
                       Morada As String, FK_CodigoPostal As Integer, Telefone As String, Telemovel As String, E_Mail As String, FK_TabelaUtilizadores As Integer,
                       FK_FuncionarioResponsavel As Integer, Observacoes As String, ExportarMunicipio As Boolean, NumeroFuncMunicipio As String,
                       CentroCustosPOC As String, TelemovelInstitucional As String, EmailInstitucional As String, NumUtenteSistemaSaude As String,
                       ExportaDadosSIGA As Boolean, ExportarParaIGEFE As Boolean, FKFuncResponsavelVencimento As Integer, Filiacao1 As String, Filiacao2 As String)
            ' The constructor takes 38 values by position, in exactly the declaration order. Runs
            ' of same-typed arguments, such as the five FK Integer keys from
            ' FK_ArquivoIdentificacao to FK_Freguesia, still compile when swapped and then store
            ' the keys in the wrong fields.
            Me.PK_Pessoal = PK_Pessoal : Me.NumProc = NumProc : Me.NumArquivo = NumArquivo : Me.Numero_Mecanografico = Numero_Mecanografico
            Me.Nome = Nome : Me.Sexo = Sexo : Me.Docente = Docente : Me.DataNascimento = DataNascimento : Me.FK_EstadoCivil = FK_EstadoCivil
            Me.FK_TipoIdentificacao = FK_TipoIdentificacao : Me.NumeroIdentificacao = NumeroIdentificacao
            Me.DataEmissaoIdentificacao = DataEmissaoIdentificacao : Me.DataValidadeIdentificacao = DataValidadeIdentificacao
            Me.ValidadeTipoIdentNaoAplica = ValidadeTipoIdentNaoAplica : Me.FK_ArquivoIdentificacao = FK_ArquivoIdentificacao
            Me.FK_Nacionalidade = FK_Nacionalidade : Me.FK_Distrito = FK_Distrito : Me.FK_Concelho = FK_Concelho : Me.FK_Freguesia = FK_Freguesia
            Me.Morada = Morada : Me.FK_CodigoPostal = FK_CodigoPostal : Me.Telefone = Telefone : Me.Telemovel = Telemovel : Me.E_Mail = E_Mail
            Me.FK_TabelaUtilizadores = FK_TabelaUtilizadores : Me.FK_FuncionarioResponsavel = FK_FuncionarioResponsavel : Me.Observacoes = Observacoes
            ' From here the parameters drop the underscore, so the underscored properties are
            ' assigned without Me.
            _ExportarMunicipio = ExportarMunicipio : _NumeroFuncMunicipio = NumeroFuncMunicipio : _CentroCustosPOC = CentroCustosPOC
            _TelemovelInstitucional = TelemovelInstitucional : _EmailInstitucional = EmailInstitucional : _NumUtenteSistemaSaude = NumUtenteSistemaSaude
            _ExportaDadosSIGA = ExportaDadosSIGA : _ExportarParaIGEFE = ExportarParaIGEFE : _FKFuncResponsavelVencimento = FKFuncResponsavelVencimento
            _Filiacao1 = Filiacao1 : _Filiacao2 = Filiacao2
        End Sub
    End Class

End Namespace
