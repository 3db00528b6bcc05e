Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices

    ''' <summary>
    ''' The correction of a month's employer's sheet (EntidadePatronal_SS or _CGA) and deduction slip
    ''' (guia) of social security or CGA from that month's file (JFolhaVencimentosGuia): the values they
    ''' hold now per funding source, the values the file's lines give (employer's share for the sheet,
    ''' the workers' for the slip) and the sheet's rubric/activity where a difference goes.
    ''' </summary>
    Public Class FolhaVencimentosGuiaService

        Private ReadOnly _isCGA As Boolean, _idEscola As Integer, _ano As Integer, _mes As Integer, _ff As Integer

        Public Sub New(isCGA As Boolean, IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, EscolaContinente As Boolean, TratarNumDiasSSHorIncompletos As Boolean)
            _isCGA = isCGA : _idEscola = IDEscola : _ano = Ano : _mes = Mes : _ff = FF
        End Sub

        Private ReadOnly Property FolhaEntidade As String
            Get
                Return If(_isCGA, "EntidadePatronal_CGA", "EntidadePatronal_SS")
            End Get
        End Property

        Private Function LinhaFolha(FF As Integer) As DataRow
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff AND Descricao = @d ORDER BY PK_FolhaVencimentos LIMIT 1",
                           SQL.Parameter("e", _idEscola), SQL.Parameter("a", _ano), SQL.Parameter("m", _mes), SQL.Parameter("ff", FF), SQL.Parameter("d", FolhaEntidade))
            Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0))
        End Function

        ''' <summary>The employer's sheet of the funding source (Nothing when the month has none).</summary>
        Public Function GetFolhaVencimentos(FF As Integer, NIFEscola As String) As DTOFolhaVencimentos
            Dim r = LinhaFolha(FF)
            If r Is Nothing Then Return Nothing
            Return New DTOFolhaVencimentos With {.PK_FolhaVencimentos = CInt(r("PK_FolhaVencimentos")), .Ano_Folha = _ano, .Mes_Folha = _mes, .Fonte_Financiamento = FF,
                .Numero_Folha = Pessoal.VencimentosService.Inteiro(r("NumeroFolha")), .FolhaVenc_Descricao = New List(Of DTOFolhaVencimentosDescricao) From {New DTOFolhaVencimentosDescricao With {.Numero_Folha = Pessoal.VencimentosService.Inteiro(r("NumeroFolha")), .Descricao_Folha = Pessoal.VencimentosService.Texto(r("Descricao"))}},
                .Data_Pagamento = If(IsDBNull(r("DataPagamento")), "", CDate(r("DataPagamento")).ToString("dd-MM-yyyy")), .Valor_Iliquido = Pessoal.VencimentosService.Numero(r("ValorIliquido")),
                .Total_Descontos = Pessoal.VencimentosService.Numero(r("TotalDescontos")), .Valor_Liquido = Pessoal.VencimentosService.Numero(r("ValorLiquido"))}
        End Function

        ''' <summary>The sheet with its rubrics (Nothing without a sheet).</summary>
        Public Function GetFolhaVencimentosDescr(Folha As DTOFolhaVencimentos) As DTOFolhaVencimentosDescricao
            If Folha Is Nothing Then Return Nothing
            Return Pessoal.UtilVencimentosFolhas.DaFolhaDescricao(Folha.PK_FolhaVencimentos)
        End Function

        ''' <summary>The month's slip of the social security (or CGA) deduction for the funding source.</summary>
        Public Function GetGuia(FF As Integer, Mes As Integer) As DTOGuiaDescontoVencimento
            Return Pessoal.UtilVencimentosFolhas.Guias("g.Fk_Escola = @e AND g.Ano = @a AND g.Mes = @m AND g.FonteFinanciamento = @ff AND d.Tipo = @t",
                SQL.Parameter("e", _idEscola), SQL.Parameter("a", _ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("t", If(_isCGA, 4, 12))).FirstOrDefault()
        End Function

        Public Function GetValorAtual_FolhaVencimentos(FF As Integer, NIFEscola As String) As Double
            Dim r = LinhaFolha(FF)
            Return If(r Is Nothing, 0, Pessoal.VencimentosService.Numero(r("ValorIliquido")))
        End Function

        Public Function GetValorAtual_Guia(FF As Integer) As Double
            Dim g = GetGuia(FF, _mes)
            Return If(g Is Nothing, 0, g.Valor_Guia)
        End Function

        ''' <summary>The employer's share the file's lines give (CGA contributions or the social security employer rate on each pay).</summary>
        Public Function GetValorPagar_FolhaVencimentos(LinhasCGA As List(Of DTOLinhaFicheiroCGA), LinhasSS As List(Of DTOLinhaFicheiroSS)) As Double
            If _isCGA Then Return GLOBAL_.UtilService.Arredonda(If(LinhasCGA, New List(Of DTOLinhaFicheiroCGA)).Sum(Function(l) l.Contribuicao_Final), 2)
            Return GLOBAL_.UtilService.Arredonda(If(LinhasSS, New List(Of DTOLinhaFicheiroSS)).Sum(Function(l) If(l.Sinal_Remuneracao = "-", -1, 1) * GLOBAL_.UtilService.Arredonda(l.Remuneracao_Final * l.Taxa_Entidade / 100, 2)), 2)
        End Function

        ''' <summary>The workers' share the file's lines give (CGA quotas or the social security worker's rate on each pay).</summary>
        Public Function GetValorPagar_Guia(LinhasCGA As List(Of DTOLinhaFicheiroCGA), LinhasSS As List(Of DTOLinhaFicheiroSS)) As Double
            If _isCGA Then Return GLOBAL_.UtilService.Arredonda(If(LinhasCGA, New List(Of DTOLinhaFicheiroCGA)).Sum(Function(l) l.Quota_Final), 2)
            Return GLOBAL_.UtilService.Arredonda(If(LinhasSS, New List(Of DTOLinhaFicheiroSS)).Sum(Function(l) If(l.Sinal_Remuneracao = "-", -1, 1) * GLOBAL_.UtilService.Arredonda(l.Remuneracao_Final * l.Taxa_Funcionario / 100, 2)), 2)
        End Function

        ''' <summary>What must be added to the current value to reach the value to pay.</summary>
        Public Function GetDiferenca(ValorAtual As Double, ValorPagar As Double) As Double
            Return GLOBAL_.UtilService.Arredonda(ValorPagar - ValorAtual, 2)
        End Function

        Private Function Actividades(NIFEscola As String) As List(Of Tuple(Of Integer, Integer, Func(Of DTOFolhaVencDescrRubricas, Double)))
            Return New List(Of Tuple(Of Integer, Integer, Func(Of DTOFolhaVencDescrRubricas, Double))) From {
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_190(_ano), 190, CType(Function(r) r.Activ190_Valor, Func(Of DTOFolhaVencDescrRubricas, Double))),
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_191(_ano, NIFEscola), 191, CType(Function(r) r.Activ191_Valor, Func(Of DTOFolhaVencDescrRubricas, Double))),
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_192(_ano, NIFEscola), 192, CType(Function(r) r.Activ192_Valor, Func(Of DTOFolhaVencDescrRubricas, Double))),
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_197(_ano), 197, CType(Function(r) r.Activ197_Valor, Func(Of DTOFolhaVencDescrRubricas, Double))),
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_198(_ano), 198, CType(Function(r) r.Activ198_Valor, Func(Of DTOFolhaVencDescrRubricas, Double))),
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_199(_ano), 199, CType(Function(r) r.Activ199_Valor, Func(Of DTOFolhaVencDescrRubricas, Double))),
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_957(), 957, CType(Function(r) r.Activ957_Valor, Func(Of DTOFolhaVencDescrRubricas, Double))),
                Tuple.Create(GLOBAL_.ActivService.GetAtiv_519(_ano), 519, CType(Function(r) r.Activ519_Valor, Func(Of DTOFolhaVencDescrRubricas, Double)))}
        End Function

        ''' <summary>Each rubric/activity of the sheet ("rubric key#activity#code") with its value.</summary>
        Public Function GetDCRubricaAtividadeValor(Rubricas As List(Of DTOFolhaVencDescrRubricas), NIFEscola As String) As Dictionary(Of String, Double)
            Dim res As New Dictionary(Of String, Double)
            For Each r In Rubricas
                For Each a In Actividades(NIFEscola)
                    res(r.PK_FolhaVencDescrRubricas & "#" & a.Item1 & "#" & a.Item2) = a.Item3(r)
                Next
            Next
            Return res
        End Function

        ''' <summary>The choices of the grid's last column: the sheet's rubric/activities for the sheet's row, D (teaching) / ND (non-teaching) for the slip's row.</summary>
        Public Function GetDSRubricaAtividade(Folha As Boolean, Rubricas As List(Of DTOFolhaVencDescrRubricas), NIFEscola As String) As List(Of KeyValuePair(Of String, String))
            If Not Folha Then Return New List(Of KeyValuePair(Of String, String)) From {New KeyValuePair(Of String, String)("D", "D"), New KeyValuePair(Of String, String)("ND", "ND")}
            Dim res As New List(Of KeyValuePair(Of String, String))
            For Each r In Rubricas
                For Each a In Actividades(NIFEscola)
                    res.Add(New KeyValuePair(Of String, String)(r.PK_FolhaVencDescrRubricas & "#" & a.Item1 & "#" & a.Item2, r.Sigla_Rubrica & " / " & a.Item1))
                Next
            Next
            Return res
        End Function

    End Class

End Namespace
