Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>The two periods in which teachers' career progression was frozen.</summary>
        Public Shared ReadOnly PeriodosCongelamento As Tuple(Of Date, Date)() = {
            Tuple.Create(New Date(2005, 8, 30), New Date(2007, 12, 31)),
            Tuple.Create(New Date(2011, 1, 1), New Date(2017, 12, 31))}

        ''' <summary>
        ''' The teachers in service in the school year (no cessation before its 1 September) whose frozen time to recover, worked
        ''' out from their service periods, differs from the value saved in their record (_CalculoCongelamento1P/2P). For each
        ''' freeze period, each service period overlapping it counts its days inside the freeze, in proportion to its weekly
        ''' timetable against a full one when incomplete; the detail lists those periods (MenuValidacaoPessoal → JRecuperacaoCongelamento).
        ''' </summary>
        Public Function GetDocentesTratarCongelamento(AnoLetivo As Integer, Optional Progresso As ProgressReporter = Nothing) As List(Of DTOTempoServicoCongelamento)
            Dim docentes = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT PK_Pessoal, COALESCE(Numproc, 0) AS Numproc, COALESCE(Nome, '') AS Nome, COALESCE(_CalculoCongelamento1P, 0) AS C1, COALESCE(_CalculoCongelamento2P, 0) AS C2 " &
                "FROM Pessoal WHERE Docente = 'S' AND (Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= @inicio) ORDER BY Nome",
                SQL.Parameter("inicio", New Date(AnoLetivo, 9, 1))).Rows.Cast(Of DataRow)().ToList()
            Progresso?.SetMinMax(0, Math.Max(1, docentes.Count))
            Dim lista As New List(Of DTOTempoServicoCongelamento)
            Dim n = 0
            For Each d In docentes
                n += 1
                Progresso?.ReportProgress(n, d("Nome"), "Congelamento")
                Dim periodos = SQL.Q(SQL.BdItem.Pessoal,
                    "SELECT COALESCE(AnoDescricao, CAST(Ano AS CHAR), '') AS AnoLetivo, COALESCE(Escola, '') AS Escola, DataInicio, DataFim, COALESCE(Antiguidade, 0) AS Antiguidade, " &
                    "COALESCE(Tempo_Decorrido, 0) AS Decorrido, COALESCE(Progressao, 0) AS Progressao, COALESCE(Horario_FF111, 0) + COALESCE(Horario_FF242, 0) + COALESCE(Horario_FF123, 0) AS Semanal, " &
                    "COALESCE(Horario_Completo, 0) AS Completo FROM PessoalTempoServico WHERE IDFuncionario = @id AND DataInicio IS NOT NULL ORDER BY DataInicio",
                    SQL.Parameter("id", d("PK_Pessoal"))).Rows.Cast(Of DataRow)().ToList()
                Dim item As New DTOTempoServicoCongelamento With {._Processo = CInt(d("Numproc")), ._Nome = CStr(d("Nome")), ._PKPessoal = CInt(d("PK_Pessoal"))}
                item._DetalheP1 = Detalhe(periodos, PeriodosCongelamento(0))
                item._DetalheP2 = Detalhe(periodos, PeriodosCongelamento(1))
                item._ValorP1 = CInt(Math.Round(item._DetalheP1.Sum(Function(x) x._CalculoFinal), MidpointRounding.AwayFromZero))
                item._ValorP2 = CInt(Math.Round(item._DetalheP2.Sum(Function(x) x._CalculoFinal), MidpointRounding.AwayFromZero))
                If item._ValorP1 <> CInt(d("C1")) OrElse item._ValorP2 <> CInt(d("C2")) Then lista.Add(item)
            Next
            Return lista
        End Function

        Private Shared Function Detalhe(periodos As List(Of DataRow), congelamento As Tuple(Of Date, Date)) As List(Of DTOTempoServicoCongDetalhe)
            Dim l As New List(Of DTOTempoServicoCongDetalhe)
            For Each r In periodos
                Dim inicio = CDate(r("DataInicio"))
                Dim fim = If(IsDBNull(r("DataFim")), Date.Today, CDate(r("DataFim")))
                Dim de = If(inicio > congelamento.Item1, inicio, congelamento.Item1)
                Dim ate = If(fim < congelamento.Item2, fim, congelamento.Item2)
                If ate < de Then Continue For
                Dim dias = CInt((ate - de).TotalDays) + 1
                Dim semanal = CDbl(r("Semanal")), completo = CDbl(r("Completo"))
                Dim fator = If(completo > 0 AndAlso semanal > 0 AndAlso semanal < completo, semanal / completo, 1.0)
                l.Add(New DTOTempoServicoCongDetalhe With {._AnoLetivo = CStr(r("AnoLetivo")), ._Escola = CStr(r("Escola")), ._Inicio = inicio,
                      ._Termo = If(IsDBNull(r("DataFim")), "", fim.ToString("dd-MM-yyyy")), ._HorarioSemanal = semanal, ._HorarioCompleto = completo,
                      ._Antiguidade = CInt(r("Antiguidade")), ._DecorridoInicial = CInt(r("Decorrido")), ._DecorridoCalculado = dias,
                      ._Progressao = CInt(r("Progressao")), ._CalculoFinal = Math.Round(dias * fator, 2)})
            Next
            Return l
        End Function

        ''' <summary>
        ''' One service period's share in the two freezes (TabTempoServico's recalculation): when its year is one of AnosCongelados,
        ''' its days inside the first freeze (Item1, with their detail in Item2); when one of AnosDescongelados, its days inside the
        ''' second (Item3, detail in Item4); each in proportion to the weekly timetable against a full one when incomplete, as
        ''' GetDocentesTratarCongelamento counts them. A period outside both gives 0 and an empty detail. Validador is accepted
        ''' as the callers pass it and changes nothing.
        ''' </summary>
        Public Function GetValuesCongelamentoProgressao(DataInicio As Date, DataFim As Date, Ano As Integer, Progressao As Integer, Antiguidade As Integer,
                                                        HorarioCompleto As Double, HorarioSemanal As Double, AnosCongelados As List(Of Integer),
                                                        AnosDescongelados As List(Of Integer), PK_PessoalTempoServico As Integer, AnoDescricao As String,
                                                        Escola As String, TempoDecorrido As Integer, Validador As Boolean) As Tuple(Of Double, DTOTempoServicoCongDetalhe, Double, DTOTempoServicoCongDetalhe)
            Dim parte = Function(congelamento As Tuple(Of Date, Date), conta As Boolean) As DTOTempoServicoCongDetalhe
                            Dim d As New DTOTempoServicoCongDetalhe With {._AnoLetivo = If(AnoDescricao, ""), ._Escola = If(Escola, ""), ._Inicio = DataInicio,
                                ._Termo = DataFim.ToString("dd-MM-yyyy"), ._HorarioSemanal = HorarioSemanal, ._HorarioCompleto = HorarioCompleto,
                                ._Antiguidade = Antiguidade, ._DecorridoInicial = TempoDecorrido, ._Progressao = Progressao}
                            If Not conta Then Return d
                            Dim de = If(DataInicio > congelamento.Item1, DataInicio, congelamento.Item1)
                            Dim ate = If(DataFim < congelamento.Item2, DataFim, congelamento.Item2)
                            If ate < de Then Return d
                            d._DecorridoCalculado = CInt((ate - de).TotalDays) + 1
                            Dim fator = If(HorarioCompleto > 0 AndAlso HorarioSemanal > 0 AndAlso HorarioSemanal < HorarioCompleto, HorarioSemanal / HorarioCompleto, 1.0)
                            d._CalculoFinal = Math.Round(d._DecorridoCalculado * fator, 2)
                            Return d
                        End Function
            Dim p1 = parte(PeriodosCongelamento(0), AnosCongelados IsNot Nothing AndAlso AnosCongelados.Contains(Ano))
            Dim p2 = parte(PeriodosCongelamento(1), AnosDescongelados IsNot Nothing AndAlso AnosDescongelados.Contains(Ano))
            Return Tuple.Create(p1._CalculoFinal, p1, p2._CalculoFinal, p2)
        End Function

        ''' <summary>Saves, for each teacher listed, the frozen time worked out as the record's values (JRecuperacaoCongelamento's save).</summary>
        Public Sub UpdateRegistosCongelamentoProgressao(Lista As List(Of DTOTempoServicoCongelamento), LogUtilizadorIP As String)
            If Lista Is Nothing Then Return
            For Each d In Lista
                SQL.Q(SQL.BdItem.Pessoal, "UPDATE Pessoal SET _CalculoCongelamento1P = @p1, _CalculoCongelamento2P = @p2, UltimaAlteracao = @l WHERE " &
                      If(d._PKPessoal > 0, "PK_Pessoal = @pk", "Numproc = @proc"), SQL.Parameter("p1", d._ValorP1), SQL.Parameter("p2", d._ValorP2),
                      SQL.Parameter("l", LogUtilizadorIP), SQL.Parameter("pk", d._PKPessoal), SQL.Parameter("proc", d._Processo))
            Next
        End Sub

    End Class

End Namespace
