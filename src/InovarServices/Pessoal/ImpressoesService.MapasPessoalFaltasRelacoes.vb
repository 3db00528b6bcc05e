Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>The staff columns the relations of teachers show, from Pessoal with its group and bond.</summary>
        Private Const ColunasRelacao As String =
            "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(g.CodGrupo, '') AS Grupo, IFNULL(v.Abreviatura, '') AS Vinculo, " &
            "IFNULL(p.Escalao, '') AS Escalao, p.Indice " &
            "FROM Pessoal p LEFT JOIN CodigosGrupo g ON g.PK_CodigoGrupo = p.FK_CodigoGrupo LEFT JOIN Me_Acesso v ON v.Pk_Me_Acesso = p.Vinculo "

        ''' <summary>Staff not ceased: no cessation date, or one still to come.</summary>
        Private Const NaoCessados As String = "(p.Data_CessacaoFuncao IS NULL OR p.Data_CessacaoFuncao > NOW())"

        ''' <summary>PE001: every teacher in office, of one school (FKEscola, the school where they teach) or of all (0), by group and name.</summary>
        Public Function ImprimirMapa001(FKEscola As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao & "WHERE p.Docente = 'S' AND " & NaoCessados & " AND (@e = 0 OR p.FK_EscolaLecciona = @e) ORDER BY Grupo, p.Nome",
                         SQL.Parameter("e", FKEscola))
        End Function

        ''' <summary>PE002: the teachers on contract (bond not of the board) whose contract runs in the school year that starts in AnoLectivo, by name.</summary>
        Public Function ImprimirMapa002(AnoLectivo As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao.Replace(" p.Indice ", " p.Indice, p.Data_InicioContrato AS InicioContrato, p.Data_TermoContrato AS TermoContrato ") &
                         "WHERE p.Docente = 'S' AND IFNULL(v.DoQuadro, 0) = 0 AND IFNULL(p.Data_InicioContrato, @i) <= @f AND IFNULL(p.Data_TermoContrato, @f) >= @i ORDER BY p.Nome",
                         SQL.Parameter("i", New Date(AnoLectivo, 9, 1)), SQL.Parameter("f", New Date(AnoLectivo + 1, 8, 31)))
        End Function

        ''' <summary>
        ''' PE003/PE004: the teachers of the board (bond DoQuadro) in office, of the school NomeEscola; PE03 by name, PE04 by
        ''' recruitment group then name.
        ''' </summary>
        Public Function ImprimirMapa003(NomeEscola As String, Mapa As String) As DataTable
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao & "WHERE p.Docente = 'S' AND IFNULL(v.DoQuadro, 0) = 1 AND " & NaoCessados &
                           If(Mapa = "PE04", " ORDER BY Grupo, p.Nome", " ORDER BY p.Nome"))
            dt.Columns.Add("Escola", GetType(String)).DefaultValue = NomeEscola
            For Each r As DataRow In dt.Rows
                r("Escola") = NomeEscola
            Next
            Return dt
        End Function

        ''' <summary>PE046: the non-teaching staff in office with one bond (IDVinculo, 0 for all), by name. The database is the school's own (IDEscola).</summary>
        Public Function PrintMapa046(IDEscola As Integer, IDVinculo As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, ColunasRelacao & "WHERE p.Docente = 'N' AND " & NaoCessados & " AND (@v = 0 OR p.Vinculo = @v) ORDER BY p.Nome",
                         SQL.Parameter("v", IDVinculo))
        End Function

        ''' <summary>PE092: the hour reductions of the school year AnoLectivo ("2026/2027", which the posts hold as "2026/27"): the posts held with a reduction of the teaching component, by name. The database is the school's own (IDEscola).</summary>
        Public Function PrintMapa092(IDEscola As Integer, AnoLectivo As String) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(c.Nome_Cargo, '') AS Cargo, c.Num_Horas AS Horas, c.Reducao_CL AS Reducao " &
                         "FROM PessoalCargos c JOIN Pessoal p ON p.PK_Pessoal = c.IDFuncionario WHERE c.Ano_Lectivo = @a AND IFNULL(c.Reducao_CL, 0) > 0 ORDER BY p.Nome, c.Nome_Cargo",
                         SQL.Parameter("a", Left(AnoLectivo, 5) & Right(AnoLectivo, 2)))
        End Function

        ''' <summary>PE100: the teachers in a temporary substitution running on DataTermo, with whom they replace, by name.</summary>
        Public Function PrintMapa100(DataTermo As Date) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(p.NomeDocente_Substituicao, '') AS Substituido, " &
                         "DATE_FORMAT(p.Inicio_Substituicao, '%d-%m-%Y') AS Inicio, DATE_FORMAT(p.Fim_Substituicao, '%d-%m-%Y') AS Fim FROM Pessoal p " &
                         "WHERE p.Docente = 'S' AND IFNULL(p.Substituicao_Temporaria, 0) = 1 AND IFNULL(p.Inicio_Substituicao, @d) <= @d AND IFNULL(p.Fim_Substituicao, @d) >= @d ORDER BY p.Nome",
                         SQL.Parameter("d", DataTermo.Date))
        End Function

        ''' <summary>
        ''' PE077 (teachers): the seniority list on DataAntiguidade of the chosen staff, most senior first: days since entering the
        ''' public service and the school, less the absences that discount seniority. The school year of the biographical register
        ''' (RegistoBiografico) names the list only; with ValidarDataEntradaEscola, staff with no school entry date by then are left out.
        ''' </summary>
        Public Function PrintMapa077_Docente(DataAntiguidade As Date, ListaPKPessoal As List(Of Integer), RegistoBiografico As String, ValidarDataEntradaEscola As Boolean) As DataTable
            Return Antiguidade(DataAntiguidade, ListaPKPessoal, ValidarDataEntradaEscola)
        End Function

        ''' <summary>PE077 (other staff): as the teachers' list.</summary>
        Public Function PrintMapa077_NaoDocente(DataAntiguidade As Date, ListaPKPessoal As List(Of Integer), ValidarDataEntradaEscola As Boolean) As DataTable
            Return Antiguidade(DataAntiguidade, ListaPKPessoal, ValidarDataEntradaEscola)
        End Function

        ''' <summary>
        ''' Absences of a type marked AntigTotal discount every day; of a type marked Antig30Mais only the days past 30 in a civil
        ''' year. Half days count half.
        ''' </summary>
        Private Function Antiguidade(Data As Date, LPK As List(Of Integer), ValidarDataEntradaEscola As Boolean) As DataTable
            Dim pks = If(LPK Is Nothing OrElse LPK.Count = 0, "0", String.Join(",", LPK.Select(Function(pk) CInt(pk))))
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(g.CodGrupo, '') AS Grupo, " &
                           "DATEDIFF(@d, p.Data_EntradaFuncaoPublica) + 1 AS DiasFuncaoPublica, DATEDIFF(@d, p.DataEntradaEscola) + 1 AS DiasEscola, 0.0 AS FaltasDescontadas " &
                           "FROM Pessoal p LEFT JOIN CodigosGrupo g ON g.PK_CodigoGrupo = p.FK_CodigoGrupo WHERE p.PK_Pessoal IN (" & pks & ")" &
                           If(ValidarDataEntradaEscola, " AND p.DataEntradaEscola <= @d", ""), SQL.Parameter("d", Data.Date))
            Dim faltas = SQL.Q(SQL.BdItem.Pessoal, "SELECT f.Id_Funcionario, YEAR(f.Data_Falta) AS Ano, IFNULL(d.AntigTotal, 0) AS Total, SUM(" & DiasDaFalta("f") & ") AS Dias " &
                             "FROM FaltasFuncionario f JOIN Faltas_Desconta_TempoServico d ON d.Fk_Falta = f.Id_Falta WHERE f.Id_Funcionario IN (" & pks & ") AND f.Data_Falta <= @d " &
                             "AND (d.AntigTotal = 1 OR d.Antig30Mais = 1) GROUP BY f.Id_Funcionario, YEAR(f.Data_Falta), IFNULL(d.AntigTotal, 0)", SQL.Parameter("d", Data.Date))
            For Each r As DataRow In dt.Rows
                Dim desconto = faltas.Select("Id_Funcionario = " & CInt(r("FKPessoal"))).Sum(Function(f) If(CBool(f("Total")), CDec(f("Dias")), Math.Max(0D, CDec(f("Dias")) - 30D)))
                r("FaltasDescontadas") = desconto
                For Each c In {"DiasFuncaoPublica", "DiasEscola"}
                    If Not IsDBNull(r(c)) Then r(c) = Math.Max(0D, CDec(r(c)) - desconto)
                Next
            Next
            dt.DefaultView.Sort = "DiasFuncaoPublica DESC, DiasEscola DESC, Nome"
            Return dt.DefaultView.ToTable()
        End Function

        ''' <summary>
        ''' PE044: the teachers' absences of a month (school FKEscola where they teach, 0 for all), one row per teacher with days of
        ''' each holiday type (Ferias1-5) and of each other type (Falta1-16) in the order given, and the total; refused absences
        ''' are left out, half days count half. With IncluirNumeroProcesso the name is preceded by the process number.
        ''' </summary>
        Public Function PrintMapa044(AnoCivil As Integer, Mes As Integer, LFaltasFerias As List(Of DALDTOs.DTOFaltas), LFaltas As List(Of DALDTOs.DTOFaltas), FKEscola As Integer, IncluirNumeroProcesso As Boolean) As DataTable
            Return MapaFaltasMes("S", AnoCivil, Mes, LFaltasFerias, LFaltas, FKEscola, IncluirNumeroProcesso, "Numproc")
        End Function

        ''' <summary>PE045: the same for the non-teaching staff; the number shown is the municipal one.</summary>
        Public Function PrintMapa045(AnoCivil As Integer, Mes As Integer, LFaltasFerias As List(Of DALDTOs.DTOFaltas), LFaltas As List(Of DALDTOs.DTOFaltas), FKEscola As Integer, IncluirNumeroProcessoMunic As Boolean) As DataTable
            Return MapaFaltasMes("N", AnoCivil, Mes, LFaltasFerias, LFaltas, FKEscola, IncluirNumeroProcessoMunic, "NumeroFuncionarioMunicipio")
        End Function

        Private Function MapaFaltasMes(Docente As String, Ano As Integer, Mes As Integer, Ferias As List(Of DALDTOs.DTOFaltas), Faltas As List(Of DALDTOs.DTOFaltas), FKEscola As Integer, ComNumero As Boolean, ColunaNumero As String) As DataTable
            Dim registos = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal, p.Nome, IFNULL(p." & ColunaNumero & ", '') AS Numero, f.Id_Falta, SUM(" & DiasDaFalta("f") & ") AS Dias " &
                                 "FROM FaltasFuncionario f JOIN Pessoal p ON p.PK_Pessoal = f.Id_Funcionario WHERE p.Docente = @d AND YEAR(f.Data_Falta) = @a AND MONTH(f.Data_Falta) = @m " &
                                 "AND (@e = 0 OR p.FK_EscolaLecciona = @e) AND NOT (f.DataDeferido IS NOT NULL AND IFNULL(f.Deferido, 0) = 0 AND IFNULL(f.RectificarRegistoFalta, 0) = 0) " &
                                 "GROUP BY p.PK_Pessoal, p.Nome, Numero, f.Id_Falta ORDER BY p.Nome",
                                 SQL.Parameter("d", Docente), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("e", FKEscola))
            Dim dt As New DataTable
            dt.Columns.Add("FKPessoal", GetType(Integer))
            dt.Columns.Add("Nome", GetType(String))
            Dim colunas = Ferias.Select(Function(f, i) New With {.Nome = "Ferias" & (i + 1), .PK = f.PK_Falta}).Concat(Faltas.Select(Function(f, i) New With {.Nome = "Falta" & (i + 1), .PK = f.PK_Falta})).ToList
            For Each c In colunas
                dt.Columns.Add(c.Nome, GetType(Decimal))
            Next
            dt.Columns.Add("Total", GetType(Decimal))
            For Each pessoa In registos.Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("PK_Pessoal")))
                Dim linha = dt.NewRow
                linha("FKPessoal") = pessoa.Key
                linha("Nome") = If(ComNumero, pessoa.First()("Numero") & " - ", "") & pessoa.First()("Nome")
                Dim total = 0D
                For Each c In colunas.Where(Function(x) x.PK <> 0)
                    Dim dias = pessoa.Where(Function(r) CInt(r("Id_Falta")) = c.PK).Sum(Function(r) CDec(r("Dias")))
                    If dias <> 0 Then linha(c.Nome) = dias : total += dias
                Next
                If total = 0 Then Continue For
                linha("Total") = total
                dt.Rows.Add(linha)
            Next
            Return dt
        End Function

        ''' <summary>PE042: the salaries processed in a month for the chosen staff, one row per funding source: base pay, allowances, deductions and net pay, by name.</summary>
        Public Function ImprimirMapa042(IDEscola As Integer, Ano As Integer, Mes As Integer, ListaPKPessoal As List(Of Integer)) As DataTable
            Dim pks = If(ListaPKPessoal Is Nothing OrElse ListaPKPessoal.Count = 0, "0", String.Join(",", ListaPKPessoal.Select(Function(pk) CInt(pk))))
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, v.FonteFinanciamento AS FF, v.VencimentoBase, " &
                         "v.TotalAbonos, v.TotalDescontos, v.TotalReceber FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                         "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FK_Pessoal IN (" & pks & ") ORDER BY p.Nome, v.FonteFinanciamento",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
        End Function

        ''' <summary>PE035: the ADSE deductions of a month (funding source FF, 0 for all), per staff member: beneficiary number, base, rate, deduction and employer's share; TotalEP, the employer's total.</summary>
        Public Function ImprimirMapa035(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As DataTable
            Dim dt = RelacaoDescontos("ADSE", IDEscola, Ano, Mes, FF, Nothing)
            dt.Columns.Add("TotalEP", GetType(Decimal)).DefaultValue = dt.Rows.Cast(Of DataRow).Sum(Function(r) If(IsDBNull(r("ValorEntidade")), 0D, CDec(r("ValorEntidade"))))
            dt.Rows.Cast(Of DataRow).ToList.ForEach(Sub(r) r("TotalEP") = dt.Columns("TotalEP").DefaultValue)
            Return dt
        End Function

        ''' <summary>PE037: the CGA deductions of a month of the chosen staff, as PE035.</summary>
        Public Function ImprimirMapa037(IDEscola As Integer, Ano As Integer, Mes As Integer, ListaPKPessoal As List(Of Integer)) As DataTable
            Return RelacaoDescontos("CGA", IDEscola, Ano, Mes, 0, If(ListaPKPessoal, New List(Of Integer)))
        End Function

        ''' <summary>The SQL of the days an absence record (aliased Falta, of FaltasFuncionario) counts: a day, or half of one, only where
        ''' it has no tempos and no hours (as PE010 counts them).</summary>
        Friend Shared Function DiasDaFalta(Falta As String) As String
            Return "IF(IFNULL(" & Falta & ".Tempo, 0) = 0 AND IFNULL(" & Falta & ".Horas, 0) = 0, IF(IFNULL(" & Falta & ".MeioDia, 0) = 1, 0.5, 1), 0)"
        End Function

        ''' <summary>The month's deductions of one kind (Descontos.Desconto) on the salaries saved, by name; LPK limits them to those staff.</summary>
        Friend Shared Function RelacaoDescontos(Desconto As String, IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, LPK As List(Of Integer)) As DataTable
            Dim filtro = If(LPK Is Nothing, "", " AND v.FK_Pessoal IN (" & If(LPK.Count = 0, "0", String.Join(",", LPK.Select(Function(pk) CInt(pk)))) & ")")
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(pd.NumBeneficiario, '') AS NumBeneficiario, v.FonteFinanciamento AS FF, " &
                         "SUM(vd.Incidencia) AS Incidencia, MAX(vd.Taxa) AS Taxa, SUM(vd.Valor) AS Valor, SUM(vd.ValorEntidade) AS ValorEntidade " &
                         "FROM VencimentosDescontos vd JOIN Vencimentos v ON v.PK_Vencimento = vd.FK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto " &
                         "JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto " &
                         "WHERE d.Desconto = @d AND v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND (@ff = 0 OR v.FonteFinanciamento = @ff)" & filtro &
                         " GROUP BY p.PK_Pessoal, p.Numproc, p.Nome, NumBeneficiario, v.FonteFinanciamento ORDER BY p.Nome, v.FonteFinanciamento",
                         SQL.Parameter("d", Desconto), SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF))
        End Function

        ''' <summary>
        ''' PE097: each absence type (the old ones too with IncluirAntigas) and how it discounts service time: seniority, career
        ''' progression, competitions and retirement, all days ("Total") or past 30 a year ("+30 dias"). The school's currency
        ''' (EscolaMultiMoeda) does not change the rules.
        ''' </summary>
        Public Function PrintMapa097(IncluirAntigas As Boolean, EscolaMultiMoeda As Boolean) As DataTable
            Dim Regra = Function(total As String, mais30 As String) "IF(IFNULL(d." & total & ", 0) = 1, 'Total', IF(IFNULL(d." & mais30 & ", 0) = 1, '+30 dias', ''))"
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT f.Letra AS Codigo, f.Descr AS Falta, " & Regra("AntigTotal", "Antig30Mais") & " AS Antiguidade, " & Regra("ProgTotal", "Prog30Mais") & " AS Progressao, " &
                         Regra("ConcTotal", "Conc30Mais") & " AS Concurso, IF(IFNULL(d.AposentTotal, 0) = 1, 'Total', '') AS Aposentacao " &
                         "FROM Faltas f LEFT JOIN Faltas_Desconta_TempoServico d ON d.Fk_Falta = f.Pk_Falta WHERE @antigas OR IFNULL(f.Antigas, 0) = 0 ORDER BY f.Letra",
                         SQL.Parameter("antigas", IncluirAntigas))
        End Function

        ''' <summary>PE098: each absence type and what it discounts in the salary of staff in the CGA and in Social Security regimes. The database is the school's own (IDEscola).</summary>
        Public Function PrintMapa098(IDEscola As Integer) As DataTable
            Dim Sim = Function(c As String) "IF(IFNULL(d." & c & ", 0) = 1, 'Sim', '')"
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT f.Letra AS Codigo, f.Descr AS Falta, " & Sim("Rc_Vencimento") & " AS CGA_Vencimento, " & Sim("Rc_SubRef") & " AS CGA_SubRefeicao, " &
                         Sim("Rc_Cga") & " AS CGA_Desconto, " & Sim("Rss_Vencimento") & " AS SS_Vencimento, " & Sim("Rss_SubRef") & " AS SS_SubRefeicao, " & Sim("Rss_Ss") & " AS SS_Desconto " &
                         "FROM Faltas f LEFT JOIN Faltas_Desconta_Vencimento d ON d.Fk_Falta = f.Pk_Falta ORDER BY f.Letra")
        End Function

        ''' <summary>
        ''' PE095: the teachers in office whose teaching component is reduced by article 79 in the school year AnoLectivo
        ''' ("2026/2027"), by age and years of service on 31 August before it: 2 hours at 50 years of age and 15 of service,
        ''' 4 at 55 and 20, 8 at 60 and 25; by name.
        ''' </summary>
        Public Function PrintMapa095(AnoLectivo As String) As DataTable
            Dim Data = New Date(CInt(Left(AnoLectivo, 4)), 8, 31)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(g.CodGrupo, '') AS Grupo, " &
                           "TIMESTAMPDIFF(YEAR, p.DataNascimento, @d) AS Idade, TIMESTAMPDIFF(YEAR, p.Data_EntradaFuncaoPublica, @d) AS AnosServico, 0 AS Reducao " &
                           "FROM Pessoal p LEFT JOIN CodigosGrupo g ON g.PK_CodigoGrupo = p.FK_CodigoGrupo WHERE p.Docente = 'S' AND " & NaoCessados &
                           " AND p.DataNascimento IS NOT NULL AND p.Data_EntradaFuncaoPublica IS NOT NULL ORDER BY p.Nome", SQL.Parameter("d", Data))
            For Each r As DataRow In dt.Rows
                Dim Idade = CInt(r("Idade")), Anos = CInt(r("AnosServico"))
                r("Reducao") = If(Idade >= 60 AndAlso Anos >= 25, 8, If(Idade >= 55 AndAlso Anos >= 20, 4, If(Idade >= 50 AndAlso Anos >= 15, 2, 0)))
            Next
            dt.DefaultView.RowFilter = "Reducao > 0"
            Return dt.DefaultView.ToTable()
        End Function

        ''' <summary>
        ''' PE099: the service time of each staff member in the list (table 0): a row per service period with its days for
        ''' seniority, retirement, progression and competitions, holidays granted and taken, and the absence days of the period by
        ''' kind (illness, family assistance, unjustified, other loss of pay). The region (EscolaContinente) does not change them.
        ''' </summary>
        Public Function PrintMapa099(ListaPKPessoal As List(Of Integer), EscolaContinente As Boolean) As List(Of DataTable)
            Return New List(Of DataTable) From {TempoServico(ListaPKPessoal)}
        End Function

        ''' <summary>The service periods of the staff (PessoalTempoServico) with the absences of each period counted by kind, by name and date.</summary>
        Friend Shared Function TempoServico(LPK As List(Of Integer)) As DataTable
            Dim pks = If(LPK Is Nothing OrElse LPK.Count = 0, "0", String.Join(",", LPK.Select(Function(pk) CInt(pk))))
            Dim Tipo = "CASE WHEN t.Descr LIKE '%Injustificad%' THEN 'Injust' WHEN t.Descr LIKE '%Doen%' OR t.Descr LIKE '%Consulta%' OR t.Descr LIKE '%Tratamento%' THEN 'Doenca' " &
                       "WHEN t.Descr LIKE '%Assist%' THEN 'AssistFam' WHEN IFNULL(v.Rc_Vencimento, 0) = 1 OR IFNULL(v.Rss_Vencimento, 0) = 1 THEN 'PerdaVenc' ELSE '' END"
            Dim SomaFaltas = Function(k As String) "(SELECT IFNULL(SUM(" & DiasDaFalta("f") & "), 0) FROM FaltasFuncionario f JOIN Faltas t ON t.Pk_Falta = f.Id_Falta " &
                                                   "LEFT JOIN Faltas_Desconta_Vencimento v ON v.Fk_Falta = t.Pk_Falta WHERE f.Id_Funcionario = p.PK_Pessoal " &
                                                   "AND DATE(f.Data_Falta) BETWEEN DATE(ts.DataInicio) AND DATE(IFNULL(ts.DataFim, NOW())) AND " & Tipo & " = '" & k & "') AS " & k
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Nome, p.Numproc AS Processo, IFNULL(NULLIF(ts.AnoDescricao, ''), ts.Ano) AS Ano, IFNULL(ts.Escola, '') AS Escola, " &
                         "DATE_FORMAT(ts.DataInicio, '%d-%m-%Y') AS Inicio, DATE_FORMAT(ts.DataFim, '%d-%m-%Y') AS Fim, IFNULL(ts.Antiguidade, 0) AS Antiguidade, IFNULL(ts.Aposentacao, 0) AS Aposentacao, " &
                         "IFNULL(ts.Progressao, 0) AS Progressao, IFNULL(ts.ConcursoDepois, IFNULL(ts.ConcursoAntes, 0)) AS Concurso, IF(IFNULL(ts.Esta_Escola, 0) = 1, '', 'Sim') AS NaoProf, " &
                         "IFNULL(ts.Ferias_Concedidas, 0) AS Concedidas, IFNULL(ts.Ferias_Gozadas, 0) AS Gozadas, " & String.Join(", ", {"Doenca", "AssistFam", "Injust", "PerdaVenc"}.Select(SomaFaltas)) &
                         ", IFNULL(ts.Observacoes, '') AS Observacoes FROM PessoalTempoServico ts JOIN Pessoal p ON p.PK_Pessoal = ts.IDFuncionario WHERE p.PK_Pessoal IN (" & pks & ") " &
                         "ORDER BY p.Nome, ts.DataInicio")
        End Function

        ''' <summary>
        ''' PE094, the biographical register of a civil year of the staff in the list, as nine tables: 0 the person (Docente 1/0),
        ''' 1 the steps, 2 the posts held in the year, 3 the year's absences, 4 their days per type, 5 the licences of the year
        ''' (Lic6Texto with pay, Lic7Texto without), 6 the service periods in the year (Antig, Aposent, Prog, ConcAntes,
        ''' ConcDepois), 7 the remarks, 8 the legend of the absence types. The region (EscolaContinente) does not change them.
        ''' </summary>
        Public Function PrintMapa094(ListaPKPessoal As List(Of Integer), AnoCivil As Integer, EscolaContinente As Boolean) As List(Of DataTable)
            Dim pks = If(ListaPKPessoal Is Nothing OrElse ListaPKPessoal.Count = 0, "0", String.Join(",", ListaPKPessoal.Select(Function(pk) CInt(pk))))
            Dim Ano = Function() SQL.Parameter("a", AnoCivil)
            Dim Faltas = "FROM FaltasFuncionario f JOIN Faltas t ON t.Pk_Falta = f.Id_Falta WHERE f.Id_Funcionario IN (" & pks & ") AND YEAR(f.Data_Falta) = @a "
            Dim Tabelas As New List(Of DataTable) From {
                SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, p.Docente = 'S' AS Docente, DATE_FORMAT(p.DataNascimento, '%d-%m-%Y') AS DataNascimento, " &
                      "p.NumeroIdentificacao, p.NumContribuinte AS NIF, p.NumeroSS_DescontaCGA AS NumeroSS, p.Morada, p.Telef AS Telefone, p.Telemovel, p.Email, " &
                      "DATE_FORMAT(p.Data_EntradaFuncaoPublica, '%d-%m-%Y') AS DataFuncaoPublica, @a AS Ano FROM Pessoal p WHERE p.PK_Pessoal IN (" & pks & ")", Ano()),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT Escalao, Indice, DATE_FORMAT(DataAlteracao, '%d-%m-%Y') AS Data FROM PessoalEscaloes WHERE IDFuncionario IN (" & pks & ") ORDER BY DataAlteracao"),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome_Cargo AS Cargo, Ano_Lectivo AS AnoLetivo, DATE_FORMAT(Data_Inicio, '%d-%m-%Y') AS Inicio, DATE_FORMAT(Data_Termo, '%d-%m-%Y') AS Termo, Num_Horas AS Horas " &
                      "FROM PessoalCargos WHERE IDFuncionario IN (" & pks & ") AND (Ano_Civil = @a OR YEAR(Data_Inicio) = @a OR YEAR(Data_Termo) = @a) ORDER BY Data_Inicio", Ano()),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT DATE_FORMAT(f.Data_Falta, '%d-%m-%Y') AS Data, t.Letra AS Codigo, t.Descr AS Falta, " & DiasDaFalta("f") & " AS Dias " & Faltas & "ORDER BY f.Data_Falta", Ano()),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT t.Letra AS Codigo, t.Descr AS Falta, SUM(" & DiasDaFalta("f") & ") AS Dias " & Faltas & "GROUP BY t.Letra, t.Descr ORDER BY t.Letra", Ano()),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(GROUP_CONCAT(IF(t.Descr LIKE '%sem vencimento%', NULL, CONCAT(t.Descr, ': ', d.Dias, ' dias')) SEPARATOR '; '), '') AS Lic6Texto, " &
                      "IFNULL(GROUP_CONCAT(IF(t.Descr LIKE '%sem vencimento%', CONCAT(t.Descr, ': ', d.Dias, ' dias'), NULL) SEPARATOR '; '), '') AS Lic7Texto " &
                      "FROM (SELECT f.Id_Falta, SUM(" & DiasDaFalta("f") & ") AS Dias FROM FaltasFuncionario f WHERE f.Id_Funcionario IN (" & pks & ") AND YEAR(f.Data_Falta) = @a GROUP BY f.Id_Falta) d " &
                      "JOIN Faltas t ON t.Pk_Falta = d.Id_Falta WHERE t.Descr LIKE 'Licen%'", Ano()),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(NULLIF(AnoDescricao, ''), Ano) AS Ano, Escola, DATE_FORMAT(DataInicio, '%d-%m-%Y') AS Inicio, DATE_FORMAT(DataFim, '%d-%m-%Y') AS Fim, " &
                      "IFNULL(Antiguidade, 0) AS Antig, IFNULL(Aposentacao, 0) AS Aposent, IFNULL(Progressao, 0) AS Prog, IFNULL(ConcursoAntes, 0) AS ConcAntes, IFNULL(ConcursoDepois, 0) AS ConcDepois " &
                      "FROM PessoalTempoServico WHERE IDFuncionario IN (" & pks & ") AND YEAR(DataInicio) <= @a AND YEAR(IFNULL(DataFim, NOW())) >= @a ORDER BY DataInicio", Ano()),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(Observacoes, '') AS Observacoes FROM Pessoal WHERE PK_Pessoal IN (" & pks & ")"),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT CONCAT(t.Letra, ' » ', t.Descr) AS Legenda " & Faltas & "ORDER BY Legenda", Ano())}
            Return Tabelas
        End Function

        ''' <summary>PE038: the CGA relation of a month (funding source FF, 0 for all) as PE035, with the month's totals of the employer's share (TotalEP) and of the deductions (TotalDesconto) on each row.</summary>
        Public Function ImprimirMapa038(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As DataTable
            Dim dt = RelacaoDescontos("CGA", IDEscola, Ano, Mes, FF, Nothing)
            Dim TotalEP = dt.Rows.Cast(Of DataRow).Sum(Function(r) If(IsDBNull(r("ValorEntidade")), 0D, CDec(r("ValorEntidade"))))
            Dim TotalDesconto = dt.Rows.Cast(Of DataRow).Sum(Function(r) If(IsDBNull(r("Valor")), 0D, CDec(r("Valor"))))
            dt.Columns.Add("TotalEP", GetType(Decimal)).DefaultValue = TotalEP
            dt.Columns.Add("TotalDesconto", GetType(Decimal)).DefaultValue = TotalDesconto
            For Each r As DataRow In dt.Rows
                r("TotalEP") = TotalEP : r("TotalDesconto") = TotalDesconto
            Next
            Return dt
        End Function

        ''' <summary>
        ''' PE029/PE029a, the yearly IRS relation: per staff member paid in the year, the taxable income with the IRS, the
        ''' contributions and union deductions, by the IRS tab's rule (IRSService); what was paid for previous years (retroactive items) in a row of its
        ''' own marked AnosAnteriores; by name.
        ''' </summary>
        Public Function ImprimirMapaRelacaoAnualIRS(IDEscola As Integer, Ano As Integer) As DataTable
            Dim Sindicato = "(SELECT IFNULL(SUM(x.Valor), 0) FROM VencimentosDescontos x JOIN Descontos d ON d.PK_Desconto = x.FK_Desconto WHERE x.FK_Vencimento = v.PK_Vencimento AND d.Desconto LIKE 'Sindicato%')"
            Dim Retroativos = "(SELECT IFNULL(SUM(a.Valor), 0) FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = v.PK_Vencimento AND r.Retroactivo = 1)"
            Dim Pessoa = "SELECT p.PK_Pessoal AS FKPessoal, IFNULL(p.NumContribuinte, '') AS NIF, p.Nome, "
            Dim DoAno = " FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a GROUP BY p.PK_Pessoal, p.NumContribuinte, p.Nome"
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM (" & Pessoa & "FALSE AS AnosAnteriores, SUM(" & IRSService.SqlRendimento("v") & " - " & Retroativos & ") AS Tributavel, SUM(" & IRSService.SqlDescontos("v", "5") & ") AS IRS, " &
                         "SUM(" & IRSService.SqlDescontos("v", "4, 12, 3, 33") & ") AS SS, SUM(" & Sindicato & ") AS Sindicato, 0.0 AS TaxaSuplementar_Tributavel, 0.0 AS TaxaSuplementar_IRS" & DoAno &
                         " UNION ALL " & Pessoa & "TRUE, SUM(" & Retroativos & "), 0, 0, 0, 0.0, 0.0" & DoAno & " HAVING SUM(" & Retroativos & ") <> 0) x ORDER BY Nome, AnosAnteriores",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano))
        End Function

        ''' <summary>
        ''' PE031, the yearly declaration of income and IRS withheld: for each chosen staff member paid in the year, keyed
        ''' "key#name#NIF#address", a table of the months paid with income, IRS, contributions and union deductions, by the IRS
        ''' tab's rule (IRSService: the income IRS fell on; contributions are SS, CGA and ADSE).
        ''' </summary>
        Public Function ImprimirMapa031(IDEscola As Integer, Ano As Integer, ListaPKPessoal As List(Of Integer)) As Dictionary(Of String, List(Of DataTable))
            Return ImprimirMapa031_Novo(IDEscola, Ano, ListaPKPessoal, False, False, False)
        End Function

        ''' <summary>
        ''' As ImprimirMapa031; with ImpressaoGlobal the year is one row of totals. All income is of category A, so the A3/A4 split
        ''' and the layout from 2014 (Desde2014) leave the figures as they are. Each row also carries the person's year totals the
        ''' statement's header shows (T...H) and the category.
        ''' </summary>
        Public Function ImprimirMapa031_Novo(IDEscola As Integer, Ano As Integer, ListaPKPessoal As List(Of Integer), Desde2014 As Boolean, DividirA3A4 As Boolean, ImpressaoGlobal As Boolean) As Dictionary(Of String, List(Of DataTable))
            Dim pks = If(ListaPKPessoal Is Nothing OrElse ListaPKPessoal.Count = 0, "0", String.Join(",", ListaPKPessoal.Select(Function(pk) CInt(pk))))
            Dim Desconto = Function(Filtro As String) "(SELECT IFNULL(SUM(x.Valor), 0) FROM VencimentosDescontos x JOIN Descontos d ON d.PK_Desconto = x.FK_Desconto WHERE x.FK_Vencimento = v.PK_Vencimento AND " & Filtro & ")"
            Dim Linhas = SQL.Q(SQL.BdItem.Pessoal, "SELECT x.*, SUM(x.Rendimento) OVER w AS TTributavelH, SUM(x.IRS) OVER w AS TIRSH, SUM(x.SS) OVER w AS TContribuicoesH, SUM(x.Sindicato) OVER w AS TSindicatosH, " &
                               "0.0 AS TAnosAnterioresH, 0.0 AS TIRSExtraH, 'A' AS Categoria, 'A' AS CategoriaH, FALSE AS TemPensoes FROM (SELECT p.PK_Pessoal, IFNULL(p.Nome, '') AS Nome, IFNULL(p.NumContribuinte, '') AS NIF, IFNULL(p.Morada, '') AS Morada, " &
                               If(ImpressaoGlobal, "'" & Ano & "'", "v.Mes") & " AS Mes, SUM(" & IRSService.SqlRendimento("v") & ") AS Rendimento, SUM(" & Desconto("d.Desconto = 'IRS'") & ") AS IRS, " &
                               "SUM(" & IRSService.SqlDescontos("v", "4, 12, 3, 33") & ") AS SS, SUM(" & Desconto("d.Desconto LIKE 'Sindicato%'") & ") AS Sindicato " &
                               "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a AND p.PK_Pessoal IN (" & pks & ") " &
                               "GROUP BY p.PK_Pessoal, p.Nome, p.NumContribuinte, p.Morada, " & If(ImpressaoGlobal, "5", "v.Mes") & ") x WINDOW w AS (PARTITION BY x.PK_Pessoal) ORDER BY x.Nome, x.Mes",
                               SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano))
            Dim Dic As New Dictionary(Of String, List(Of DataTable))
            For Each Pessoa In Linhas.Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("PK_Pessoal")))
                Dim p = Pessoa.First()
                Dic(Pessoa.Key & "#" & CStr(p("Nome")).Replace("#", " ") & "#" & CStr(p("NIF")) & "#" & CStr(p("Morada")).Replace("#", " ")) = New List(Of DataTable) From {Pessoa.CopyToDataTable()}
            Next
            Return Dic
        End Function

        ''' <summary>
        ''' PE010, the individual map of absences between two dates of the staff in the list: a row per absence (of type FKFalta,
        ''' 0 for all; with PorDescontarNoVencimento only those not yet discounted in a salary) with whole days, periods, half
        ''' days and hours; refused absences are left out; by name and date.
        ''' </summary>
        Public Function ImprimirMapa010(ListaPKPessoal As List(Of Integer), DataInicio As Date, DataFim As Date, FKFalta As Integer, PorDescontarNoVencimento As Boolean) As DataTable
            Dim pks = If(ListaPKPessoal Is Nothing OrElse ListaPKPessoal.Count = 0, "0", String.Join(",", ListaPKPessoal.Select(Function(pk) CInt(pk))))
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT CAST(IFNULL(p.Numproc, '') AS CHAR) AS Processo, p.Nome, p.Docente, DATE_FORMAT(f.Data_Falta, '%d-%m-%Y') AS Data, " &
                         "CONCAT(IFNULL(t.Letra, ''), ' - ', IFNULL(t.Descr, '')) AS Falta, IF(IFNULL(f.Tempo, 0) = 0 AND IFNULL(f.Horas, 0) = 0 AND IFNULL(f.MeioDia, 0) = 0, 1, 0) AS Dias, " &
                         "IFNULL(f.Tempo, 0) AS Tempos, IFNULL(f.MeioDia, 0) AS MeioDia, CEIL(IFNULL(f.Horas, 0)) AS Horas, p.PK_Pessoal AS FKPessoal " &
                         "FROM FaltasFuncionario f JOIN Pessoal p ON p.PK_Pessoal = f.Id_Funcionario LEFT JOIN Faltas t ON t.Pk_Falta = f.Id_Falta " &
                         "WHERE f.Id_Funcionario IN (" & pks & ") AND DATE(f.Data_Falta) BETWEEN @i AND @f AND (@t = 0 OR f.Id_Falta = @t) AND (NOT @d OR IFNULL(f.DescontouVencimento, 0) = 0) " &
                         "AND NOT (f.DataDeferido IS NOT NULL AND IFNULL(f.Deferido, 0) = 0 AND IFNULL(f.RectificarRegistoFalta, 0) = 0) ORDER BY p.Nome, f.Data_Falta",
                         SQL.Parameter("i", DataInicio.Date), SQL.Parameter("f", DataFim.Date), SQL.Parameter("t", FKFalta), SQL.Parameter("d", PorDescontarNoVencimento))
        End Function

        ''' <summary>
        ''' PE047: the staff paid one allowance (FKAbono) in the year, on the funding sources listed (all when none): a row per
        ''' month with the amount, by name. Incomplete timetables (TratarDiasHorarioIncompleto) are already in the amounts saved;
        ''' the school's NIF (NIFEscola) names the paying entity on each row.
        ''' </summary>
        Public Function PrintMapa047(IDEscola As Integer, Ano As Integer, FKAbono As Integer, ListaFF As List(Of Integer), TratarDiasHorarioIncompleto As Boolean, NIFEscola As String) As DataTable
            Dim ffs = If(ListaFF Is Nothing OrElse ListaFF.Count = 0, "", " AND v.FonteFinanciamento IN (" & String.Join(",", ListaFF.Select(Function(f) CInt(f))) & ")")
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(p.NumContribuinte, '') AS NIF, v.Mes, v.FonteFinanciamento AS FF, SUM(a.Valor) AS Valor, @nif AS NIFEntidade " &
                         "FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                         "WHERE v.FK_Escola = @e AND v.Ano = @a AND a.FK_Abono = @r" & ffs & " GROUP BY p.PK_Pessoal, p.Numproc, p.Nome, p.NumContribuinte, v.Mes, v.FonteFinanciamento ORDER BY p.Nome, v.Mes",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("r", FKAbono), SQL.Parameter("nif", NIFEscola))
        End Function

        ''' <summary>PE048: the unjustified absences between two dates (of one staff member, or of all with 0): date, person, type, periods or hours; refused ones left out; by name and date.</summary>
        Public Function ImprimirMapa048(DataInicio As Date, DataFim As Date, FKPessoal As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, CAST(IFNULL(p.Numproc, '') AS CHAR) AS Processo, p.Nome, DATE_FORMAT(f.Data_Falta, '%d-%m-%Y') AS Data, " &
                         "CONCAT(IFNULL(t.Letra, ''), ' - ', IFNULL(t.Descr, '')) AS Falta, IFNULL(f.Tempo, 0) AS Tempos, IFNULL(f.Horas, 0) AS Horas, " & DiasDaFalta("f") & " AS Dias " &
                         "FROM FaltasFuncionario f JOIN Pessoal p ON p.PK_Pessoal = f.Id_Funcionario JOIN Faltas t ON t.Pk_Falta = f.Id_Falta " &
                         "WHERE t.Descr LIKE '%Injustificad%' AND DATE(f.Data_Falta) BETWEEN @i AND @f AND (@p = 0 OR f.Id_Funcionario = @p) " &
                         "AND NOT (f.DataDeferido IS NOT NULL AND IFNULL(f.Deferido, 0) = 0 AND IFNULL(f.RectificarRegistoFalta, 0) = 0) ORDER BY p.Nome, f.Data_Falta",
                         SQL.Parameter("i", DataInicio.Date), SQL.Parameter("f", DataFim.Date), SQL.Parameter("p", FKPessoal))
        End Function

    End Class

End Namespace
