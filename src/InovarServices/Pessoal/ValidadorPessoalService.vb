Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The checks the staff validator and the identification tab run on staff data.</summary>
    Partial Public Class ValidadorPessoalService

        ''' <summary>
        ''' An identity-card (BI) number: 7 or 8 digits, optionally followed by its check digit, which must then
        ''' make the weighted sum (9 down to 1) a multiple of 11 (a check digit of 10 is written 0).
        ''' </summary>
        Public Function VerificarSeBIValidoECalculaDigito(Numero As String) As Boolean
            Dim n = Replace(Trim(Numero), " ", "")
            If n.Length < 7 OrElse n.Length > 9 OrElse Not n.All(AddressOf Char.IsDigit) Then Return False
            If n.Length < 9 Then Return True
            Dim soma = 0
            For i = 0 To 7
                soma += (AscW(n(i)) - 48) * (9 - i)
            Next
            Dim digito = (11 - soma Mod 11) Mod 11
            Return If(digito = 10, 0, digito) = AscW(n(8)) - 48
        End Function

        ''' <summary>
        ''' A citizen-card (CC) number: the whole document number (8 digits, check digit, 2 letters, version digit),
        ''' whose characters (letters A=10 .. Z=35) pass the card's mod-10 check, every second one from the right
        ''' doubled; or the civil number alone, checked as an identity-card number.
        ''' </summary>
        Public Function ValidaCC(Numero As String) As Boolean
            Dim n = Replace(Trim(Numero), " ", "").ToUpperInvariant()
            If n.All(AddressOf Char.IsDigit) Then Return VerificarSeBIValidoECalculaDigito(n)
            If n.Length <> 12 Then Return False
            Dim soma = 0
            For i = 0 To 11
                Dim c = n(11 - i)
                Dim v As Integer
                If Char.IsDigit(c) Then
                    v = AscW(c) - 48
                ElseIf c >= "A"c AndAlso c <= "Z"c AndAlso (i = 1 OrElse i = 2) Then
                    v = AscW(c) - 55
                Else
                    Return False
                End If
                If i Mod 2 = 1 Then
                    v *= 2
                    If v > 9 Then v -= 9
                End If
                soma += v
            Next
            Return soma Mod 10 = 0
        End Function

        ''' <summary>
        ''' Runs the checks on the school's active staff and returns one entry per kind of error checked, with the staff found:
        ''' no NIF or an invalid one, no IBAN, no social security number while discounting to social security, no
        ''' professional category, no birth date, younger than 18, a declared disability without its degree, and both or
        ''' neither of CGA and social security discounted; and the schools of service periods without a valid school code.
        ''' </summary>
        ''' <summary>
        ''' The schools named in service periods whose school code (for CGA) is missing or not a number of at least 4 digits:
        ''' one entry per school name (in Nome_Funcionario, as TabValidacaoTempoServicoCodEscola shows it), with the number of
        ''' periods in Outras_Observacoes.
        ''' </summary>
        Private Shared Function EscolasTempoServicoSemCodigoCGA() As DTOValidadorPessoal
            Dim erro As New DTOValidadorPessoal With {.Tipo_Erro = TipoErroValidacaoPessoal.Formato_Codigo_Escola_Invalido_CGA,
                                                     .Descricao_Erro = "Escolas do tempo de serviço sem código de escola válido (CGA)"}
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT TRIM(Escola) AS Escola, COUNT(*) AS N FROM PessoalTempoServico WHERE TRIM(COALESCE(Escola, '')) <> '' " &
                "AND NOT (TRIM(COALESCE(_CodigoEscolaME, '')) REGEXP '^[0-9]{4,}$') GROUP BY TRIM(Escola) ORDER BY TRIM(Escola)")
            For Each r As DataRow In dt.Rows
                Dim n = CInt(r("N"))
                erro.Lista_Funcionarios.Add(New DTOValidadorPessoalDadosFunc With {.Nome_Funcionario = CStr(r("Escola")),
                                            .Outras_Observacoes = n & If(n = 1, " registo", " registos")})
            Next
            erro.Tem_Erro = erro.Lista_Funcionarios.Count > 0
            Return erro
        End Function

        Public Function RunValidadorPessoal(IDEscola As Integer, AnoLetivo As Integer, AnoLetivoTexto As String, AnoCivil As Integer,
                                            UtilizadorInovar As Boolean, EscolaContinente As Boolean) As List(Of DTOValidadorPessoal)
            Dim pessoas = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT PK_Pessoal, COALESCE(Numproc, 0) AS Numproc, COALESCE(Nome, '') AS Nome, Docente, COALESCE(NumContribuinte, '') AS NIF, " &
                "COALESCE(IBAN, '') AS IBAN, COALESCE(NumeroSS_DescontaCGA, '') AS NISS, COALESCE(FK_CategoriaProfissional, 0) AS Categoria, DataNascimento, " &
                "COALESCE(DeclaranteDeficiente, 0) AS Deficiente, COALESCE(_GrauIncapacidade, 0) AS Grau, COALESCE(DescontoEntidade_CGA, 0) AS CGA, " &
                "COALESCE(DescontoEntidade_SS, 0) AS SS FROM Pessoal WHERE Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= CURDATE() ORDER BY Nome").Rows.Cast(Of DataRow).ToList()
            Dim verificacoes As New List(Of Tuple(Of TipoErroValidacaoPessoal, String, Func(Of DataRow, Boolean))) From {
                Tuple.Create(TipoErroValidacaoPessoal.Funcionarios_Sem_NIF, "Funcionários sem NIF ou com NIF inválido",
                             New Func(Of DataRow, Boolean)(Function(r) Not (IsNumeric(r("NIF")) AndAlso CStr(r("NIF")).Trim().Length = 9 AndAlso GLOBAL_.UtilService.ValidaNIF(CInt(r("NIF")))))),
                Tuple.Create(TipoErroValidacaoPessoal.Funcionarios_Sem_IBAN, "Funcionários sem IBAN", New Func(Of DataRow, Boolean)(Function(r) Trim(CStr(r("IBAN"))) = "")),
                Tuple.Create(TipoErroValidacaoPessoal.Funcionarios_Sem_NISS, "Funcionários da Segurança Social sem NISS",
                             New Func(Of DataRow, Boolean)(Function(r) CDbl(r("SS")) > 0 AndAlso Trim(CStr(r("NISS"))) = "")),
                Tuple.Create(TipoErroValidacaoPessoal.Funcionarios_Sem_Categoria_Carreira, "Funcionários sem categoria", New Func(Of DataRow, Boolean)(Function(r) CInt(r("Categoria")) = 0)),
                Tuple.Create(TipoErroValidacaoPessoal.Dia_Nascimento_Invalido, "Funcionários sem data de nascimento", New Func(Of DataRow, Boolean)(Function(r) IsDBNull(r("DataNascimento")))),
                Tuple.Create(TipoErroValidacaoPessoal.Idade_Minima_Inferior, "Funcionários com menos de 18 anos",
                             New Func(Of DataRow, Boolean)(Function(r) Not IsDBNull(r("DataNascimento")) AndAlso CDate(r("DataNascimento")).AddYears(18) > Date.Today)),
                Tuple.Create(TipoErroValidacaoPessoal.Deficientes_Sem_Deficiencia, "Declarantes deficientes sem grau de incapacidade",
                             New Func(Of DataRow, Boolean)(Function(r) CBool(r("Deficiente")) AndAlso CInt(r("Grau")) = 0)),
                Tuple.Create(TipoErroValidacaoPessoal.Funcionarios_CGA_SS_Erro, "Funcionários com CGA e Segurança Social (ou nenhum)",
                             New Func(Of DataRow, Boolean)(Function(r) (CDbl(r("CGA")) > 0) = (CDbl(r("SS")) > 0)))}
            Dim resultado As New List(Of DTOValidadorPessoal)
            For Each v In verificacoes
                Dim erro As New DTOValidadorPessoal With {.Tipo_Erro = v.Item1, .Descricao_Erro = v.Item2}
                For Each r In pessoas.Where(v.Item3)
                    erro.Lista_Funcionarios.Add(New DTOValidadorPessoalDadosFunc With {.PK_Pessoal = CInt(r("PK_Pessoal")), .Numero_Processo = CInt(r("Numproc")),
                                                .Nome_Funcionario = CStr(r("Nome")), .Pessoal_Docente = Not IsDBNull(r("Docente")) AndAlso CStr(r("Docente")) = "S"})
                Next
                erro.Tem_Erro = erro.Lista_Funcionarios.Count > 0
                resultado.Add(erro)
            Next
            resultado.Add(EscolasTempoServicoSemCodigoCGA())
            Return resultado
        End Function



    End Class

End Namespace
