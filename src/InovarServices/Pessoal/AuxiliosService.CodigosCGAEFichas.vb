Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosService

        ''' <summary>The month's payroll lines still without the CGA situation code 00.</summary>
        Public Function GetVencimentosParaCodigosCGA00(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTOVencimentosDadosFunc)
            Return VencimentosSemCodigoCGA(IDEscola, Ano, Mes, "00")
        End Function

        ''' <summary>The month's payroll lines still without the CGA situation code 25.</summary>
        Public Function GetVencimentosParaCodigosCGA25(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTOVencimentosDadosFunc)
            Return VencimentosSemCodigoCGA(IDEscola, Ano, Mes, "25")
        End Function

        ''' <summary>Sets the CGA situation code 00 on the given payroll lines of that month.</summary>
        Public Sub CreateCodigosCGA00(L As List(Of DTOVencimentosDadosFunc), Ano As Integer, Mes As Integer, LogUser As String, Observacao As String, SoData As Boolean, Data As Date)
            GravaCodigoCGA(L, Ano, Mes, "00")
        End Sub

        ''' <summary>Sets the CGA situation code 25 on the given payroll lines of that month.</summary>
        Public Sub CreateCodigosCGA25(L As List(Of DTOVencimentosDadosFunc), Ano As Integer, Mes As Integer, LogUser As String)
            GravaCodigoCGA(L, Ano, Mes, "25")
        End Sub

        Private Function VencimentosSemCodigoCGA(IDEscola As Integer, Ano As Integer, Mes As Integer, Codigo As String) As List(Of DTOVencimentosDadosFunc)
            ' Beside each salary, the one of the month before (December before January; an additional month's is its month's) from the same funding source.
            Dim normal = UtilVencimentosService.GetMesNormalDoMesAdicional(Mes)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, v.FK_Pessoal, p.Nome, p.Numproc, v.Indice, " & DGAEPService.SQLBasePaga("v") & ", v.FonteFinanciamento, v.Actividade, v.TotalAbonos, v.TotalDescontos, v.TotalReceber, v.Observacoes, " &
                           DGAEPService.SQLBasePaga("w") & ", w.TaxaReducaoSalarial, v.TaxaReducaoSalarial FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                           "LEFT JOIN Vencimentos w ON w.FK_Escola = v.FK_Escola AND w.FK_Pessoal = v.FK_Pessoal AND w.FonteFinanciamento = v.FonteFinanciamento AND w.Ano = @aa AND w.Mes = @ma " &
                           "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND COALESCE(v.CodigoSituacaoCGA, '') <> @c ORDER BY p.Nome",
                           SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("c", Codigo), SQL.Parameter("aa", If(normal = 1, Ano - 1, Ano)), SQL.Parameter("ma", If(normal = 1, 12, normal - 1)))
            Dim L As New List(Of DTOVencimentosDadosFunc)
            For Each r As DataRow In dt.Rows
                L.Add(New DTOVencimentosDadosFunc With {.PK_Vencimento = CInt(r(0)), .FK_Pessoal = CInt(r(1)), .Nome_Pessoal = If(TryCast(r(2), String), ""), .FK_Vinculo = If(IsDBNull(r(3)), 0, CInt(r(3))),
                      .Indice_Vencimento = If(IsDBNull(r(4)), 0, CInt(r(4))), .Vencimentos_Base = If(IsDBNull(r(5)), 0, CDbl(r(5))), .Fonte_Financiamento = CInt(r(6)), .Actividade_Vencimentos = CInt(r(7)),
                      .Ano_Vencimento = Ano, .Mes_Vencimento = Mes, .Total_Abonos = If(IsDBNull(r(8)), 0, CDbl(r(8))), .Total_Descontos = If(IsDBNull(r(9)), 0, CDbl(r(9))), .Total_Receber = If(IsDBNull(r(10)), 0, CDbl(r(10))),
                      .Observacoes_Vencimento = If(TryCast(r(11), String), ""), .Taxa_ReducaoSalarial = VencimentosService.Numero(r(14)),
                      .Horario_Semanal = VencimentosService.Numero(r(12)), .Horario_Completo = VencimentosService.Numero(r(13))})   ' the previous month's base pay and rate, as JColocarCodigoCGA00 shows them
            Next
            Return L
        End Function

        Private Sub GravaCodigoCGA(L As List(Of DTOVencimentosDadosFunc), Ano As Integer, Mes As Integer, Codigo As String)
            For Each v In L
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET CodigoSituacaoCGA = @c, DataAlteracao = NOW(), NumeroAlteracao = NumeroAlteracao + 1 WHERE PK_Vencimento = @pk AND Ano = @a AND Mes = @m",
                      SQL.Parameter("c", Codigo), SQL.Parameter("pk", v.PK_Vencimento), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            Next
        End Sub

        ''' <summary>True when the record with that process number was already duplicated.</summary>
        Public Function CheckDuplicacaoFichaAECJaExiste(Processo As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM PessoalDuplicacaoAEC d JOIN Pessoal p ON p.PK_Pessoal = d.FK_PessoalOrigem WHERE p.Numproc = @n", SQL.Parameter("n", Processo)).Rows.Count > 0
        End Function

        ''' <summary>Copies the record with that process number into a new record under the next free process number, and logs the duplication for the civil year.</summary>
        Public Sub CriaFichaDuplicadaAECS(Processo As Integer, AnoCivil As Integer, LogUser As String)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "CREATE TEMPORARY TABLE tmpDupAEC SELECT * FROM Pessoal WHERE Numproc = @n LIMIT 1; " &
                           "SET @orig = (SELECT PK_Pessoal FROM tmpDupAEC); " &
                           "UPDATE tmpDupAEC SET PK_Pessoal = 0, Numproc = (SELECT COALESCE(MAX(Numproc), 0) + 1 FROM Pessoal); " &
                           "INSERT INTO Pessoal SELECT * FROM tmpDupAEC; " &
                           "INSERT INTO PessoalDuplicacaoAEC (FK_PessoalOrigem, FK_PessoalDuplicado, AnoCivil, LogUser, Data) VALUES (@orig, LAST_INSERT_ID(), @ano, @log, NOW()); " &
                           "DROP TEMPORARY TABLE tmpDupAEC; SELECT @orig",
                           SQL.Parameter("n", Processo), SQL.Parameter("ano", AnoCivil), SQL.Parameter("log", LogUser))
        End Sub

        ''' <summary>The rule for these notes is not in the program: reported through the caller's error path.</summary>
        Public Sub AtualizaObservacoesVencimentos(IDEscola As Integer, Ano As Integer, Mes As Integer, Log As String)
            Throw New NotSupportedException("Auxílio não disponível: a regra das observações de " & Mes & "/" & Ano & " não está no programa.")
        End Sub

        ''' <summary>The QUALATIA card file's layout is not in the program: reported through the caller's error path.</summary>
        Public Function GetPessoalParaCartoesQUALATIA() As List(Of String)
            Throw New NotSupportedException("Auxílio não disponível: o formato do ficheiro de cartões QUALATIA não está no programa.")
        End Function

        ''' <summary>Brings a deleted process back into the lists.</summary>
        Public Sub UnDeleteProcessoPeloPK(PK_Pessoal As Integer, LogUser As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Apagado = 0 WHERE PK_Pessoal = @pk", SQL.Parameter("pk", PK_Pessoal))
        End Sub

        ''' <summary>The rule that recovers the teachers' índices is not in the program.</summary>
        Public Sub RecuperaIndicesPessoalDocente(LogUser As String)
            Throw New NotSupportedException("Auxílio não disponível: a regra de recuperação dos índices não está no programa.")
        End Sub

        ''' <summary>The rule that recalculates the IRS file's optional ADSE contributions is not in the program: reported through the caller's error text.</summary>
        Public Function CheckRecalculoFicheiroIRS_ContribFacult_ADSE(Ano As Integer, Mes As Integer) As List(Of DTOLinhaFicheiroIRS)
            Throw New NotSupportedException("Auxílio não disponível: a regra das contribuições facultativas (ADSE) do ficheiro IRS não está no programa.")
        End Function

        Public Sub UpdateFicheiroIRS_ContribFacult_ADSE(L As List(Of DTOLinhaFicheiroIRS), LogUser As String)
            Throw New NotSupportedException("Auxílio não disponível: a regra das contribuições facultativas (ADSE) do ficheiro IRS não está no programa.")
        End Sub

    End Class

End Namespace
