Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>The service-time calculation of a service period (JTempoServico): days elapsed, the absences that discount, holidays.</summary>
    Partial Public Class TempoServicoService

        Private Shared Function Dias(de As Date, ate As Date) As Integer
            Return Math.Max(0, CInt((ate.Date - de.Date).TotalDays) + 1)
        End Function

        ''' <summary>True when the staff member finished a professional qualification (PessoalEstagio) before the school year began: that year's competition time counts after professionalisation.</summary>
        Public Function VerificaConcursoDepoisProfissionalizacao(FK_Funcionario As Integer, AnoLectivo As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM PessoalEstagio WHERE IDFuncionario = @f AND Conclusao IS NOT NULL AND Conclusao < @d",
                         SQL.Parameter("f", FK_Funcionario), SQL.Parameter("d", New Date(AnoLectivo, 9, 1))).Rows.Count > 0
        End Function

        ''' <summary>Calendar days from de to ate inclusive; on a partial schedule (hours below the full one) in proportion to the hours.</summary>
        Public Function DaTempoDecorrido(de As Date, ate As Date, HorarioCompleto As Double, HorarioIncompleto As Double, Docente As Boolean, Ano As Integer) As Integer
            Dim d = Dias(de, ate)
            If HorarioCompleto > 0 AndAlso HorarioIncompleto > 0 AndAlso HorarioIncompleto < HorarioCompleto Then Return CalculaDiasPorHorarioIncompleto(d, Docente, HorarioIncompleto, HorarioCompleto, Ano)
            Return d
        End Function

        ''' <summary>Under the half-day regime the period counts whole for retirement: the calendar days, not the days in proportion to the reduced hours.</summary>
        Public Function DaTempoDecorrido_MeiaJornada(FK_Funcionario As Integer, de As Date, ate As Date, HorarioCompleto As Double, HorarioIncompleto As Double, DiasDecorridos As Integer) As Integer
            Return Math.Max(DiasDecorridos, Dias(de, ate))
        End Function

        ''' <summary>The elapsed days less those inside the career-progression freezes (PeriodosCongelamento).</summary>
        Public Function GetDecorridoParaProgressao(Ano As Integer, Docente As Boolean, de As Date, ate As Date, FK_Funcionario As Integer, HorarioCompleto As Double, HorarioIncompleto As Double) As Integer
            Dim congelados = 0
            For Each c In PeriodosCongelamento
                Dim i = If(de > c.Item1, de, c.Item1), f = If(ate < c.Item2, ate, c.Item2)
                If f >= i Then congelados += Dias(i, f)
            Next
            Dim d = Math.Max(0, Dias(de, ate) - congelados)
            If HorarioCompleto > 0 AndAlso HorarioIncompleto > 0 AndAlso HorarioIncompleto < HorarioCompleto Then Return CalculaDiasPorHorarioIncompleto(d, Docente, HorarioIncompleto, HorarioCompleto, Ano)
            Return d
        End Function

        ''' <summary>
        ''' The staff member's absences between the dates (FaltasFuncionario), by kind, and what each discounts as its kind says
        ''' (Faltas_Desconta_TempoServico): all its days ("Total"), or the days beyond 30 ("30Mais"); half days count half, an absence of tempos or hours no day (as PE010).
        ''' </summary>
        Public Function CalculaFaltasADescontar(FK_Funcionario As Integer, Ano As Integer, de As Date, ate As Date, Docente As Boolean, PK_PessoalTempoServico As Integer) As List(Of DTOListaFaltasDescontaTempoServico)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT ff.Id_Falta, COALESCE(MAX(f.Descr), '') AS Descr, SUM(" & ImpressoesService.DiasDaFalta("ff") & ") AS Dias, SUM(COALESCE(ff.Tempo, 0) + COALESCE(ff.Horas, 0)) AS Tempos, " &
                "COALESCE(MAX(d.AntigTotal), 0) AS AT, COALESCE(MAX(d.Antig30Mais), 0) AS A30, COALESCE(MAX(d.ProgTotal), 0) AS PT, COALESCE(MAX(d.Prog30Mais), 0) AS P30, " &
                "COALESCE(MAX(d.ConcTotal), 0) AS CT, COALESCE(MAX(d.Conc30Mais), 0) AS C30, COALESCE(MAX(d.AposentTotal), 0) AS APT " &
                "FROM FaltasFuncionario ff LEFT JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta LEFT JOIN Faltas_Desconta_TempoServico d ON d.Fk_Falta = ff.Id_Falta " &
                "WHERE ff.Id_Funcionario = @f AND ff.Data_Falta >= @de AND ff.Data_Falta < @ate GROUP BY ff.Id_Falta ORDER BY ff.Id_Falta",
                SQL.Parameter("f", FK_Funcionario), SQL.Parameter("de", de.Date), SQL.Parameter("ate", ate.Date.AddDays(1)))
            Dim desconta = Function(r As DataRow, total As String, mais30 As String) As Double
                               Dim d = CDbl(r("Dias"))
                               Return If(CBool(r(total)), d, If(CBool(r(mais30)), Math.Max(0, d - 30), 0))
                           End Function
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DTOListaFaltasDescontaTempoServico With {
                .PK_Falta = CInt(r("Id_Falta")), .FK_PessoalTempoServico = PK_PessoalTempoServico, .Descricao_Falta = CStr(r("Descr")),
                .Dias_Faltas = CDbl(r("Dias")), .TemposHoras_Faltas = CDbl(r("Tempos")), .Descontar_Antiguidade = desconta(r, "AT", "A30"),
                .Descontar_Progressao = desconta(r, "PT", "P30"), .Descontar_Concurso = desconta(r, "CT", "C30"),
                .Descontar_Aposentacao = If(CBool(r("APT")), CDbl(r("Dias")), 0)}).ToList()
        End Function

        ''' <summary>Days in proportion to the partial schedule's hours over the full schedule's, rounded.</summary>
        Public Function CalculaDiasPorHorarioIncompleto(Dias As Integer, Docente As Boolean, HorarioIncompleto As Double, HorarioCompleto As Double, Ano As Integer) As Integer
            If HorarioCompleto <= 0 Then Return Dias
            Return CInt(Math.Round(Dias * HorarioIncompleto / HorarioCompleto, MidpointRounding.AwayFromZero))
        End Function

        ''' <summary>True unless another period of the staff member in that year starts after this one (a new period is the last).</summary>
        Public Function VerificaUltimoRegistoNoAno(FK_Funcionario As Integer, Ano As Integer, PK_PessoalTempoServico As Integer) As Boolean
            If PK_PessoalTempoServico = 0 Then Return True
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM PessoalTempoServico o JOIN PessoalTempoServico t ON t.PK_PessoalTempoServico = @pk " &
                         "WHERE o.IDFuncionario = @f AND o.Ano = @a AND o.PK_PessoalTempoServico <> @pk AND o.DataInicio > t.DataInicio",
                         SQL.Parameter("f", FK_Funcionario), SQL.Parameter("a", Ano), SQL.Parameter("pk", PK_PessoalTempoServico)).Rows.Count = 0
        End Function

        ''' <summary>
        ''' The holiday days granted: 22 working days and one more for each ten years of the seniority given (in days); a period
        ''' that ends (DataFim) before the holiday year that ends in Ano is over (31 Aug for a teacher, 31 Dec for others) gets them in
        ''' proportion to the year's months it reaches, rounded up.
        ''' </summary>
        Public Function GetTotalFeriasConcedidas(PK_PessoalTempoServico As Integer, FK_Funcionario As Integer, Docente As Boolean, Ano As Integer, AnoDescricao As String, Antiguidade As Integer, DataFim As Date) As Integer
            Dim total = 22 + (Antiguidade \ 365) \ 10
            Dim fim = If(Docente, New Date(Ano, 8, 31), New Date(Ano, 12, 31)), inicio = fim.AddDays(1).AddYears(-1)
            If DataFim.Year > 1900 AndAlso DataFim < fim AndAlso DataFim >= inicio Then total = CInt(Math.Ceiling(total * ((DataFim.Year - inicio.Year) * 12 + DataFim.Month - inicio.Month + 1) / 12.0))
            Return total
        End Function

        Private Shared Function ContaFaltas(FK_Funcionario As Integer, de As Date, ate As Date, Filtro As String) As Integer
            Return CInt(Math.Ceiling(CDbl(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(SUM(" & ImpressoesService.DiasDaFalta("ff") & "), 0) FROM FaltasFuncionario ff " &
                "WHERE ff.Id_Funcionario = @f AND ff.Data_Falta >= @de AND ff.Data_Falta < @ate AND " & Filtro,
                SQL.Parameter("f", FK_Funcionario), SQL.Parameter("de", de.Date), SQL.Parameter("ate", ate.Date.AddDays(1))).Rows(0)(0))))
        End Function

        ''' <summary>Holiday days taken in the holiday period: the absences of the kinds named holidays (Faltas "Férias...").</summary>
        Public Function DaTotalFeriasGozadasParaTempoServico(FK_Funcionario As Integer, Docente As Boolean, de As Date, ate As Date) As Integer
            Return ContaFaltas(FK_Funcionario, de, ate, "ff.Id_Falta IN (SELECT Pk_Falta FROM Faltas WHERE Descr LIKE 'Férias%')")
        End Function

        ''' <summary>The days carried from the previous year: what its last period left untaken (granted and carried, less taken and lost to absences), at most a year's grant.</summary>
        Public Function GetTotalFeriasAcumuladas(FK_Funcionario As Integer, Docente As Boolean, FeriasConcedidas As Integer, Ano As Integer, SemHorarioIncompleto As Boolean, TotHorarioIncompleto As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(Ferias_Concedidas, 0) + COALESCE(Ferias_Acumuladas, 0) - COALESCE(Ferias_Gozadas, 0) - COALESCE(Ferias_Faltas, 0) " &
                           "FROM PessoalTempoServico WHERE IDFuncionario = @f AND Ano = @a ORDER BY DataInicio DESC LIMIT 1",
                           SQL.Parameter("f", FK_Funcionario), SQL.Parameter("a", Ano - 1))
            If dt.Rows.Count = 0 Then Return 0
            Return Math.Max(0, Math.Min(CInt(dt.Rows(0)(0)), FeriasConcedidas))
        End Function

        ''' <summary>Holiday days lost: one a day of unjustified absence (the kinds classified "Injust") in the holiday period.</summary>
        Public Function DaTotalFaltasFeriasParaTempoServico(FK_Funcionario As Integer, Docente As Boolean, Ano As Integer, de As Date, ate As Date, HorarioCompleto As Integer) As Integer
            Return ContaFaltas(FK_Funcionario, de, ate, "ff.Id_Falta IN (SELECT Fk_Falta FROM ClassificacaoFalta WHERE Sigla = 'Injust' AND Fk_Falta IS NOT NULL)")
        End Function

        ''' <summary>Logs a change to (or the deletion of) an absence of a service period: what it was and what it became.</summary>
        Public Sub SaveLogFaltasTempoServico(AnoDescricao As String, Original As DTOPessoalTempoServFaltas, FK_FaltaNova As Integer, NomeFaltaNova As String, Dias As Double, Tempos As Double,
                                             DiasDescontar As Double, Acao As String, Fk_Acedido As Integer, Nome_Acedido As String, FK_Funcionario As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO LogFaltasTempoServico (Data, IDFuncionario, AnoDescricao, FK_PessoalTempoServicoFaltas, Acao, FaltaAntes, DiasAntes, TemposAntes, DescontarAntes, " &
                  "FaltaDepois, DiasDepois, TemposDepois, DescontarDepois, Utilizador) VALUES (NOW(), @f, @ano, @pk, @acao, @fa, @da, @ta, @dsa, @fd, @dd, @td, @dsd, @u)",
                  SQL.Parameter("f", FK_Funcionario), SQL.Parameter("ano", AnoDescricao), SQL.Parameter("pk", Original.PK_PessoalTempoServFaltas), SQL.Parameter("acao", Acao),
                  SQL.Parameter("fa", Original.Nome_Falta), SQL.Parameter("da", Original.Dias_Falta), SQL.Parameter("ta", Original.Tempos_Falta), SQL.Parameter("dsa", Original.Descontar_Dias),
                  SQL.Parameter("fd", NomeFaltaNova), SQL.Parameter("dd", Dias), SQL.Parameter("td", Tempos), SQL.Parameter("dsd", DiasDescontar), SQL.Parameter("u", LogUtilizadorIP))
        End Sub

        ''' <summary>Deletes the absences calculated for a service period, before they are saved again.</summary>
        Public Sub ApagaFaltasTempoServico(PK_PessoalTempoServico As Integer)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServicoFaltas WHERE FK_PessoalTempoServico = @ts", SQL.Parameter("ts", PK_PessoalTempoServico))
        End Sub

        ''' <summary>Saves the calculated absences under the period, as the dialog's grid lists them (the seniority discount as the days to discount); a kind the period already holds (saved with the grid's lines) is not written again.</summary>
        Public Sub GravaPessoalTempoServ_CalculouTempoServ(FK_Funcionario As Integer, Docente As Boolean, PK_PessoalTempoServico As Integer, AnoLectivo As Integer, AnoInicio As Integer,
                                                           Lista As List(Of DTOListaFaltasDescontaTempoServico), LogUtilizadorIP As String)
            For Each f In If(Lista, New List(Of DTOListaFaltasDescontaTempoServico))
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServicoFaltas (IDFuncionario, FK_PessoalTempoServico, FK_Falta, Nome_Falta, Dias_Falta, Tempos_Falta, Descontar_Dias, Descontar_Tempos) " &
                      "SELECT @f, @ts, @falta, @nome, @dias, @tempos, @desc, 0 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM PessoalTempoServicoFaltas WHERE FK_PessoalTempoServico = @ts AND FK_Falta = @falta)", SQL.Parameter("f", FK_Funcionario), SQL.Parameter("ts", PK_PessoalTempoServico),
                      SQL.Parameter("falta", f.PK_Falta), SQL.Parameter("nome", f.Descricao_Falta), SQL.Parameter("dias", f.Dias_Faltas), SQL.Parameter("tempos", f.TemposHoras_Faltas),
                      SQL.Parameter("desc", f.Descontar_Antiguidade))
            Next
        End Sub

        ''' <summary>
        ''' Splits an accumulated period (Ano -1) into one period a school year (teachers, 1 Sep-31 Aug, "2019/20") or calendar
        ''' year (other staff): each part keeps the period's data, its dates clipped to the year, and its share of each count of days
        ''' in proportion to its calendar days (the last part takes what rounding leaves). The accumulated period is deleted.
        ''' Gives the number of periods made (0 when the period is not an accumulated one with dates).
        ''' </summary>
        Public Function DesdobraRegistoAcumulado(PK_PessoalTempoServico As Integer, Docente As Boolean, LogUtilizadorIP As String) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM PessoalTempoServico WHERE PK_PessoalTempoServico = @pk AND Ano = -1 AND DataInicio IS NOT NULL AND DataFim IS NOT NULL",
                           SQL.Parameter("pk", PK_PessoalTempoServico))
            If dt.Rows.Count = 0 Then Return 0
            Dim r = dt.Rows(0)
            Dim de = CDate(r("DataInicio")).Date, ate = CDate(r("DataFim")).Date
            If ate < de Then Return 0
            Dim total = Dias(de, ate)
            Dim contagens = {"Tempo_Decorrido", "Tempo_Descontar", "Antiguidade", "Aposentacao", "Progressao", "ConcursoAntes", "ConcursoDepois"}
            Dim restos = contagens.ToDictionary(Function(c) c, Function(c) If(IsDBNull(r(c)), 0, CInt(r(c))))
            Dim colunas = dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) c <> "PK_PessoalTempoServico").ToList()
            Dim ano = If(Docente, If(de.Month >= 9, de.Year, de.Year - 1), de.Year)
            Dim feitos = 0
            Do
                Dim inicioAno = If(Docente, New Date(ano, 9, 1), New Date(ano, 1, 1)), fimAno = If(Docente, New Date(ano + 1, 8, 31), New Date(ano, 12, 31))
                Dim i = If(de > inicioAno, de, inicioAno), f = If(ate < fimAno, ate, fimAno)
                Dim ultimo = f >= ate
                Dim ps As New List(Of MySqlConnector.MySqlParameter)
                For Each c In colunas
                    Dim v As Object = r(c)
                    Select Case c
                        Case "Ano" : v = ano
                        Case "AnoDescricao" : v = If(Docente, ano & "/" & ((ano + 1) Mod 100).ToString("00"), CStr(ano))
                        Case "DataInicio" : v = i
                        Case "DataFim" : v = f
                    End Select
                    If contagens.Contains(c) Then
                        Dim parte = If(ultimo, restos(c), CInt(Math.Round(If(IsDBNull(r(c)), 0, CInt(r(c))) * Dias(i, f) / total, MidpointRounding.AwayFromZero)))
                        restos(c) -= parte
                        v = parte
                    End If
                    ps.Add(SQL.Parameter("p" & ps.Count, v))
                Next
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServico (" & String.Join(", ", colunas.Select(Function(c) "`" & c & "`")) & ") VALUES (" &
                      String.Join(", ", Enumerable.Range(0, colunas.Count).Select(Function(n) "@p" & n)) & ")", ps.ToArray())
                feitos += 1
                ano += 1
                If ultimo Then Exit Do
            Loop
            ApagaFaltasTempoServico(PK_PessoalTempoServico)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE PK_PessoalTempoServico = @pk", SQL.Parameter("pk", PK_PessoalTempoServico))
            Return feitos
        End Function

    End Class

End Namespace
