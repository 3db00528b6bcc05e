Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' Salaries (Vencimentos of the Pessoal database): a person's salary for a year, month and
    ''' funding source is computed from the staff record (pay position, hours, fiscal data and the
    ''' person's deductions) or loaded when saved; each deduction is worked out by its type; a salary
    ''' is saved, deleted and logged.
    ''' </summary>
    Public Class VencimentosService

        ''' <summary>
        ''' The Tipo values of the Descontos table, as DescontoDaLinha reads them, that
        ''' RecalculaDescontos and ComDetalhe branch on. Both ADSE values take the same path. Any
        ''' other Tipo goes to CalculaDesconto_Geral.
        ''' </summary>
        Public Const TipoDescontoADSE As Integer = 3
        Public Const TipoDescontoADSE2 As Integer = 33
        Public Const TipoDescontoCGA As Integer = 4
        Public Const TipoDescontoIRS As Integer = 5
        Public Const TipoDescontoSS As Integer = 12
        Public Const TipoDescontoIRSSuplementar As Integer = 555

#Region "Salary"

        ''' <summary>
        ''' The person's salary: the saved one (by FKVencimentoJaGravado, or by school, person, year,
        ''' month and funding source) when it exists and no new weekly hours are given
        ''' (HorarioParaRecalculo &lt; 0); otherwise computed afresh, keeping the saved key so that
        ''' a save replaces it.
        ''' </summary>
        Public Function DaVencimentoFuncionario(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer,
                                                DTOBase As DTOVencimento, HorarioParaRecalculo As Double, EscolaContinente As Boolean,
                                                TipoProcessamento As String, FKVencimentoJaGravado As Integer, LogUtilizadorIP As String,
                                                EscolaMultiMoeda As Boolean, Actividade As Integer, EscolaAngola As Boolean, Outros As Object,
                                                NIFEscola As String, EscolaCaboVerde As Boolean) As DTOVencimento
            ' A key given by the caller wins. Only when none is given (0 or less) is the saved
            ' salary looked up by school, person, year, month and funding source.
            Dim pk As Integer = FKVencimentoJaGravado
            If pk <= 0 Then pk = New UtilVencimentosService().DaPKVencimento(IDEscola, FK_Pessoal, Ano, Mes, FonteFinanc)
            ' A saved salary is returned as saved only when no recalculation hours were asked for.
            ' A HorarioParaRecalculo of 0 or more always leads to a fresh computation, even when a
            ' saved salary exists.
            If pk > 0 AndAlso HorarioParaRecalculo < 0 Then
                Dim gravado = LeVencimentoGravado(pk)
                ' If the key points at no row, the code falls through to computing the salary
                ' afresh, and the header query below then finds no row either, so no stamps are
                ' loaded.
                If gravado IsNot Nothing Then Return AcrescentaRubricas(gravado, IDEscola)
            End If
            ' Actividade is passed through, so a value of 0 or less lets CalculaVencimento pick
            ' the year's default activity.
            Dim v = CalculaVencimento(FK_Pessoal, Ano, Mes, FonteFinanc, HorarioParaRecalculo, Actividade, IDEscola)
            ' Keeping the saved key makes GravaVencimento take its update path, which replaces the
            ' saved lines instead of inserting a second salary for the same month and source. The
            ' stamps are copied so the screen still shows when the salary was first processed and
            ' how often it changed.
            If pk > 0 Then
                Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Vencimentos WHERE PK_Vencimento = @pk", SQL.Parameter("pk", pk))
                If h.Rows.Count = 1 Then
                    v.Vencimentos_DadosFunc.PK_Vencimento = pk
                    CarregaCarimbos(v.Vencimentos_DadosFunc, h.Rows(0))
                End If
            End If
            Return AcrescentaRubricas(v, IDEscola)
        End Function

        ''' <summary>
        ''' The other rubrics of the table (the base pay and meal allowance aside, which the salary
        ''' computes) at 0, so that JListaAbonos offers them; the grid shows a rubric once it has a
        ''' value, and a save keeps only those. Beside them, what the overtime and generic allowance
        ''' editors read: the year's overtime coefficients (TabGerais) and the generic allowance
        ''' (entry "46", as TabVencimento asks for it).
        ''' </summary>
        Private Function AcrescentaRubricas(v As DTOVencimento, IDEscola As Integer) As DTOVencimento
            ' Teaching status decides which rubrics and which overtime coefficients apply; a
            ' person with no row counts as non-teaching.
            Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT Docente FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", v.Vencimentos_DadosFunc.FK_Pessoal))
            Dim docente = p.Rows.Count = 1 AndAlso EDocente(p.Rows(0)(0))
            Dim g = New TabelasGeraisService().DaValoresTabelaGeralVencimentos(IDEscola, v.Vencimentos_DadosFunc.Ano_Vencimento)
            ' Each coefficient is filled only while it is 0, so values a saved salary or an editor
            ' already holds are kept. Its R twin is set together with it, so a newly filled pair
            ' starts equal.
            With v.Vencimento_HorasExtra
                If .Coef1_D = 0 Then .Coef1_D = If(docente, g.CoefD_1Diurno, g.CoefND_1Diurno) : .Coef1_DR = .Coef1_D
                If .Coef2_D = 0 Then .Coef2_D = If(docente, g.CoefD_2Diurno, g.CoefND_2Diurno) : .Coef2_DR = .Coef2_D
                If .Coef1_N = 0 Then .Coef1_N = If(docente, g.CoefD_1Nocturno, g.CoefND_1Nocturno) : .Coef1_NR = .Coef1_N
                If .Coef2_N = 0 Then .Coef2_N = If(docente, g.CoefD_2Nocturno, g.CoefND_2Nocturno) : .Coef2_NR = .Coef2_N
            End With
            ' The generic allowance entry is created once, with the month's lines and the earlier
            ' years' lines of the generic type summed apart by Soma. An existing entry is left as
            ' it is.
            If Not v._VencimentoAbonosGenericos.ContainsKey("46") Then
                v._VencimentoAbonosGenericos("46") = New DTOVencAbonoGenerico With {._ValorFixo = Soma(v, VencimentoDTO.TipoAbono.Generico, False), ._ValorFixoR = Soma(v, VencimentoDTO.TipoAbono.Generico, True)}
            End If
            ' Types 1 and 2 are left out because the salary computes those lines itself. A rubric
            ' with Docente NULL applies to both kinds of staff. Ordering by key keeps the offered
            ' list in a stable order.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM TabelaRubrica WHERE TipoAbono NOT IN (1, 2) AND (Docente = @doc OR Docente IS NULL) ORDER BY Pk_TabelaRubrica",
                                           SQL.Parameter("doc", docente)).Rows
                ' A rubric already on the salary, computed or saved, is not added twice. A saved
                ' line therefore keeps its value, and only missing rubrics appear at 0.
                If v.Vencimentos_Abonos.Exists(Function(a) a.FK_Abono = CInt(r("Pk_TabelaRubrica"))) Then Continue For
                ' New lines carry no value and no key, so GravaVencimento skips them unless they
                ' are given a value.
                v.Vencimentos_Abonos.Add(New DTOVencimentoAbono With {.FK_Abono = CInt(r("Pk_TabelaRubrica")), .Tipo_Abono = Inteiro(r("TipoAbono")), .Codigo_Abono = Texto(r("CodigoInterno")),
                                         .Classificacao_Economica = Texto(r("ClassificacaoEconomica")), .Nome_Abono = Texto(r("Designacao")), .Abono_Retroactivo = Inteiro(r("Retroactivo")) <> 0})
            Next
            Return v
        End Function

        ''' <summary>Computes a salary that is not saved: base pay from the pay position and hours, and each of the person's deductions.</summary>
        Public Function CalculaVencimento(FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer, HorarioParaRecalculo As Double, Optional Actividade As Integer = -1, Optional IDEscola As Integer = 0) As DTOVencimento
            Dim v As New DTOVencimento
            Dim df = v.Vencimentos_DadosFunc
            Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome, Vinculo, Indice, Docente FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            ' An unknown person stops the computation; there is no empty salary for a missing key.
            If p.Rows.Count = 0 Then Throw New ArgumentException("Não existe o funcionário " & FK_Pessoal & ".")
            Dim docente = EDocente(p.Rows(0)("Docente"))
            df.FK_Pessoal = FK_Pessoal
            df.Nome_Pessoal = Texto(p.Rows(0)("Nome"))
            df.FK_Vinculo = Inteiro(p.Rows(0)("Vinculo"))
            ' The bond name is looked up with the school so that it follows the school's region
            ' (see DaNomeVinculo). IDEscola 0 gives the mainland name.
            df.Nome_Vinculo = DaNomeVinculo(df.FK_Vinculo, IDEscola)
            df.Indice_Vencimento = Inteiro(p.Rows(0)("Indice"))
            df.Ano_Vencimento = Ano
            df.Mes_Vencimento = Mes
            df.Fonte_Financiamento = FonteFinanc
            ' An Actividade of 0 or less means none was given, and the year's default activity
            ' from ActivService is used.
            df.Actividade_Vencimentos = If(Actividade > 0, Actividade, ActivService.GetAtiv_190(Ano))

            ' h holds, in order, the full-time hours and the hours on FF 111, FF 123 and FF 242.
            ' All four are 0 when the person has no service-time record.
            Dim h = DaHorario(FK_Pessoal, Ano)
            df.Horario_Completo = h(0) : df.Horario_FF111 = h(1) : df.Horario_FF123 = h(2) : df.Horario_FF242 = h(3)
            ' The order matters. Explicit recalculation hours win, 0 included, which gives a zero
            ' base pay. Next come the hours of the matching funding source when they are above 0,
            ' and otherwise the full-time hours. For example, a salary on FF 123 for someone with
            ' 12 of 35 hours on that source gets 12 weekly hours and 12/35 of the base pay.
            If HorarioParaRecalculo >= 0 Then
                df.Horario_Semanal = HorarioParaRecalculo
            ElseIf FonteFinanc = FFService.GetFF_123(Ano, Mes, "") AndAlso df.Horario_FF123 > 0 Then
                df.Horario_Semanal = df.Horario_FF123
            ElseIf FonteFinanc = UtilVencimentosService.GetFF242(Ano) AndAlso df.Horario_FF242 > 0 Then
                df.Horario_Semanal = df.Horario_FF242
            ElseIf FonteFinanc = FFService.GetFF_111(Ano, "") AndAlso df.Horario_FF111 > 0 Then
                df.Horario_Semanal = df.Horario_FF111
            Else
                df.Horario_Semanal = df.Horario_Completo
            End If

            ' A pay position missing from TabelaIndices gives 0 here, and so a zero base pay,
            ' which FazProcessamentoAutomatico then skips.
            df.Vencimentos_Base = DaVencimentoBaseIndice(Ano, docente, df.Indice_Vencimento)
            df.Vencimento_Horario = CalculaVencimentoHorario(df.Vencimentos_Base, df.Horario_Semanal, df.Horario_Completo)

            ' Rubric type 1 is the base-pay line. Without such a rubric the salary still carries
            ' the base pay in Vencimento_RubricaPrincipal, but no allowance line holds it, so the
            ' totals and incidences leave it out.
            Dim rub = DaRubrica(1, docente)
            If rub IsNot Nothing Then
                rub.Valor_Abono = df.Vencimento_Horario
                ' Storing the same value as the pre-reduction value gives
                ' AplicaTaxaReducaoSalarial its starting point. It also lets GravaVencimento keep
                ' the line even if a reduction brings Valor_Abono to 0.
                rub.Valor_AntesReducaoSalarial = df.Vencimento_Horario
                v.Vencimentos_Abonos.Add(rub)
            End If
            v.Vencimento_RubricaPrincipal.Vencimento_Base = df.Vencimento_Horario
            v.Vencimento_RubricaPrincipal.Valor_Processar = df.Vencimento_Horario

            ' Meal allowance, paid with the FF 111 salary: the school's value per day (TabGerais) for
            ' each working day (Monday to Friday) of a calendar month; additional months have none.
            Dim refeicao = DaRubrica(VencimentoDTO.TipoAbono.Subsidio_Refeicao, docente)
            Dim valorDia = New UtilVencimentosService().DaValorSubsidioRefeicao(IDEscola, Ano, Mes, 0, False)
            ' Mes above 12 denotes an additional month, which this check excludes. Other funding
            ' sources, and a school with no daily value (0), also get no meal allowance. Example:
            ' 22 working days at 6.00 a day give 132.00.
            If refeicao IsNot Nothing AndAlso valorDia > 0 AndAlso Mes <= 12 AndAlso FonteFinanc = FFService.GetFF_111(Ano, "") Then
                ' Public holidays and absences are not taken off here, and the value less absences
                ' starts at the full value.
                Dim dias = DiasUteis(Ano, Mes)
                With v.Vencimento_SubRefeicao
                    .Dias_Uteis = dias
                    .ValorTotal_Dias = UtilService.Arredonda(dias * valorDia, 2)
                    .ValorDias_MenosFaltas = .ValorTotal_Dias
                End With
                refeicao.Valor_Abono = v.Vencimento_SubRefeicao.ValorTotal_Dias
                v.Vencimentos_Abonos.Add(refeicao)
            End If

            ' Each PessoalDescontos row gives its own line, so a deduction the person holds twice
            ' appears twice. Ordering by deduction and then by record keeps the lines of one
            ' deduction together, and the occurrence count in RecalculaDescontos numbers them in
            ' that order.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal,
                    "SELECT pd.Pk_PessoalDescontos, pd.Data_Limite, d.PK_Desconto FROM PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto " &
                    "WHERE pd.IDFuncionario = @pk ORDER BY d.PK_Desconto, pd.Pk_PessoalDescontos", SQL.Parameter("pk", FK_Pessoal)).Rows
                ' An additional month is compared by its calendar month. A limit on any day of
                ' that month keeps the deduction, a limit before the month's first day drops it,
                ' and an empty limit never expires.
                If Not IsDBNull(r("Data_Limite")) AndAlso CDate(r("Data_Limite")) < New Date(Ano, UtilVencimentosService.GetMesNormalDoMesAdicional(Mes), 1) Then Continue For
                ' The JOIN has already matched the Descontos row, so DaDesconto finds it. Only the
                ' link to the person's record is added before the value is worked out.
                Dim d = DaDesconto(CInt(r("PK_Desconto")))
                d._FKPessoalDesconto = CInt(r("Pk_PessoalDescontos"))
                v.Vencimentos_Descontos.Add(d)
            Next
            ' The lines are created with value 0 and get their values only here, once every
            ' allowance is in place, because each deduction's incidence is read from the allowance
            ' lines.
            RecalculaDescontos(v)
            Return v
        End Function

        ''' <summary>The working days (Monday to Friday) of a calendar month.</summary>
        Public Shared Function DiasUteis(Ano As Integer, Mes As Integer) As Integer
            ' Only Saturdays and Sundays are left out; public holidays are not. A 30-day month
            ' that starts on a Monday has 22 working days. Date.DaysInMonth throws for a month
            ' outside 1 to 12, and CalculaVencimento calls this only when Mes is 12 or less.
            Return Enumerable.Range(1, Date.DaysInMonth(Ano, Mes)).Count(Function(d) New Date(Ano, Mes, d).DayOfWeek <> DayOfWeek.Saturday AndAlso New Date(Ano, Mes, d).DayOfWeek <> DayOfWeek.Sunday)
        End Function

        ''' <summary>Weekly hours worked over full-time hours, applied to the pay position's monthly pay; the full pay when full-time hours are unknown.</summary>
        Public Shared Function CalculaVencimentoHorario(VencimentoBase As Double, HorarioSemanal As Double, HorarioCompleto As Double) As Double
            ' Unknown full-time hours (0, as when no service-time record exists) mean the full
            ' monthly pay, whatever the weekly hours.
            If HorarioCompleto <= 0 Then Return UtilService.Arredonda(VencimentoBase, 2)
            ' Example: 1500 a month at 18 of 35 hours gives 1500 × 18 / 35 = 771.428…, rounded to
            ' 771.43.
            Return UtilService.Arredonda(VencimentoBase * HorarioSemanal / HorarioCompleto, 2)
        End Function

        ''' <summary>The monthly pay of a pay position in a year (TabelaIndices); 0 when the table has none.</summary>
        Public Function DaVencimentoBaseIndice(Ano As Integer, Docente As Boolean, Indice As Integer) As Double
            ' The latest row of a year not after Ano applies, so a year with no row of its own
            ' takes the value of the most recent earlier year. Teaching and non-teaching values
            ' are kept apart by the Docente column.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Valor FROM TabelaIndices WHERE Ano <= @ano AND Docente = @doc AND Indice = @ind ORDER BY Ano DESC LIMIT 1",
                           SQL.Parameter("ano", Ano), SQL.Parameter("doc", Docente), SQL.Parameter("ind", Indice))
            If dt.Rows.Count = 0 Then Return 0
            Return CDbl(dt.Rows(0)(0))
        End Function

        ''' <summary>Recomputes every deduction of the salary and its totals.</summary>
        Public Sub RecalculaDescontos(v As DTOVencimento)
            ' Works in place on v. Each existing line gets new values, no line is added or
            ' removed, and the totals are refreshed at the end.
            Dim df = v.Vencimentos_DadosFunc
            Dim ano = df.Ano_Vencimento, mes = df.Mes_Vencimento
            ' ocorrencias counts, for each deduction key, how many lines of that deduction have
            ' been met so far.
            Dim ocorrencias As New Dictionary(Of Integer, Integer)
            For Each d In v.Vencimentos_Descontos
                Dim n As DTOVencimentoDesconto
                Select Case d.Tipo_Desconto
                    Case TipoDescontoADSE, TipoDescontoADSE2
                        ' ADSE, CGA, supplementary IRS and social security read the allowance
                        ' lines as they now stand, so a reduction or an editor change made before
                        ' this call is taken into account.
                        n = CalculaDesconto_ADSE(df.PK_Vencimento, ano, mes, 0, df.FK_Pessoal, v.Vencimentos_Abonos, v, d.Tipo_Desconto, False)
                    Case TipoDescontoCGA
                        n = CalculaDesconto_CGA(0, df.FK_Pessoal, ano, mes, df.PK_Vencimento, v.Vencimentos_Abonos, v, False)
                    Case TipoDescontoIRS
                        ' IRS lines are skipped in this pass and handled by the loop below, after
                        ' every other deduction has been refreshed.
                        Continue For
                    Case TipoDescontoIRSSuplementar
                        n = CalculaDesconto_IRSSuplementar(df.PK_Vencimento, 0, df.FK_Pessoal, ano, mes, v, v.Vencimentos_Descontos, "", Nothing, False, True)
                    Case TipoDescontoSS
                        n = CalculaDesconto_SS(0, df.FK_Pessoal, df.PK_Vencimento, ano, mes, v.Vencimentos_Abonos, v.Vencimento_SFN, v.Vencimento_RubricaPrincipal, v.Vencimento_Parentalidade, v.Vencimento_CessacaoFunc, v, df.Vencimento_Horario, df.Horario_Completo, df.Vencimento_Horario, False)
                    Case Else
                        ' The first line of a deduction is numbered 0, the second 1, and so on.
                        ' The number goes to CalculaDesconto_Geral as Ocorrencia.
                        ocorrencias(d.FK_Desconto) = If(ocorrencias.ContainsKey(d.FK_Desconto), ocorrencias(d.FK_Desconto) + 1, 0)
                        n = CalculaDesconto_Geral(df.PK_Vencimento, ano, mes, df.FK_Pessoal, d.FK_Desconto, d._FKPessoalDesconto, v.Vencimentos_Abonos, v, df.Vencimentos_Base, v.Vencimentos_Descontos, ocorrencias(d.FK_Desconto))
                End Select
                ' CalculaDesconto_Geral gives Nothing when the deduction no longer exists. The
                ' line then keeps its previous values and still counts in the totals.
                If n Is Nothing Then Continue For
                ' Values are copied into the existing line instead of replacing it. The line keeps
                ' its keys and observations, and the list being enumerated is not changed.
                d.Valor_Desconto = n.Valor_Desconto
                d._ValorIncidenciaDesconto = n._ValorIncidenciaDesconto
                d._ValorDescontoDaEntidade = n._ValorDescontoDaEntidade
                d.DTO_DescADSE = n.DTO_DescADSE : d.DTO_DescCGA = n.DTO_DescCGA : d.DTO_DescSS = n.DTO_DescSS : d.DTO_DescIRSSuplementar = n.DTO_DescIRSSuplementar
            Next
            ' Every IRS line gets the same computation, with no income from other funding sources
            ' (OutrosRendimentos 0) and no retroactive detail.
            For Each d In v.Vencimentos_Descontos.Where(Function(x) x.Tipo_Desconto = TipoDescontoIRS)
                Dim n = CalculaDesconto_IRS(df.PK_Vencimento, 0, df.FK_Pessoal, ano, mes, df.Vencimentos_Base, df.Vencimento_Horario, v.Vencimentos_Abonos, v.Vencimento_RubricaPrincipal, v.Vencimento_SFN, v.Vencimento_CessacaoFunc, Nothing, v.Vencimento_SubRefeicao, 0, v)
                d.Valor_Desconto = n.Valor_Desconto
                d.TaxaIRS_Vencimento = n.TaxaIRS_Vencimento
                d._ValorIncidenciaDesconto = n._ValorIncidenciaDesconto
                d.DTO_DescIRS = n.DTO_DescIRS
            Next
            ' Totals come last so they include every refreshed value.
            ActualizaTotais(v)
        End Sub

        ''' <summary>Totals of the allowances and deductions, and the net pay, each rounded to the cent.</summary>
        Public Shared Sub ActualizaTotais(v As DTOVencimento)
            Dim df = v.Vencimentos_DadosFunc
            ' Each sum covers every line, retroactive ones included. Example: allowances of
            ' 1200.00 and deductions of 300.55 give a net of 899.45.
            df.Total_Abonos = UtilService.Arredonda(v.Vencimentos_Abonos.Sum(Function(x) x.Valor_Abono), 2)
            df.Total_Descontos = UtilService.Arredonda(v.Vencimentos_Descontos.Sum(Function(x) x.Valor_Desconto), 2)
            df.Total_Receber = UtilService.Arredonda(df.Total_Abonos - df.Total_Descontos, 2)
        End Sub

#End Region

#Region "Deductions"

        ''' <summary>The pay ADSE and CGA fall on: base pay and the holiday/Christmas subsidies.</summary>
        Private Shared Function IncidenciaBase(Abonos As List(Of DTOVencimentoAbono)) As Double
            ' Lines of any other type, such as overtime or the meal allowance, do not count; an
            ' empty list gives 0.
            Return Abonos.Where(Function(a) a.Tipo_Abono = VencimentoDTO.TipoAbono.Diversos OrElse a.Tipo_Abono = VencimentoDTO.TipoAbono.ColaboradorTerceiros OrElse a.Tipo_Abono = VencimentoDTO.TipoAbono.Apoio_Exterior).Sum(Function(a) a.Valor_Abono)
        End Function

        ''' <summary>The pay social security and IRS fall on: every allowance except the meal allowance.</summary>
        Private Shared Function IncidenciaTotal(Abonos As List(Of DTOVencimentoAbono)) As Double
            ' Retroactive lines count like the month's own.
            Return Abonos.Where(Function(a) a.Tipo_Abono <> VencimentoDTO.TipoAbono.Subsidio_Refeicao).Sum(Function(a) a.Valor_Abono)
        End Function

        ''' <summary>The pay IRS and the supplementary IRS fall on: every allowance except the meal allowance, the termination compensation at the taxable total its editor gives, when one is given.</summary>
        Private Shared Function IncidenciaIRS(Abonos As List(Of DTOVencimentoAbono), Cessacao As DTOVencCessacaoFuncoes) As Double
            ' rescisao first holds the total of the compensation lines, then becomes the part of
            ' it that is not taxable. With no compensation, or no taxable total given, it is 0 and
            ' nothing is taken off. Example: pay of 3000 that includes 1000 of compensation with a
            ' taxable total of 400 gives 3000 − (1000 − 400) = 2400.
            Dim rescisao = Abonos.Where(Function(a) a.Codigo_Abono = "D460" OrElse a.Codigo_Abono = "ND660").Sum(Function(a) a.Valor_Abono)
            If rescisao <> 0 AndAlso Cessacao IsNot Nothing AndAlso Cessacao.Rescisao_TotalIRS <> 0 Then rescisao -= Cessacao.Rescisao_TotalIRS Else rescisao = 0
            Return IncidenciaTotal(Abonos) - rescisao
        End Function

        ''' <summary>
        ''' A given deduction key wins; otherwise the first Descontos row of the type is used. With
        ''' neither, the line has no key, the rate query finds nothing and every value comes out 0.
        ''' Example: an incidence of 1500 at Taxa 3.5 and TaxaEntidade 23.75 gives 52.50 withheld
        ''' and 356.25 for the entity.
        ''' </summary>
        Private Function PorTaxa(Tipo As Integer, FKDesconto As Integer, Incidencia As Double) As DTOVencimentoDesconto
            Dim d = If(FKDesconto > 0, DaDesconto(FKDesconto), DaDescontoPorTipo(Tipo))
            If d Is Nothing Then d = New DTOVencimentoDesconto With {.Tipo_Desconto = Tipo}
            Dim taxas = SQL.Q(SQL.BdItem.Pessoal, "SELECT Taxa, TaxaEntidade FROM Descontos WHERE PK_Desconto = @pk", SQL.Parameter("pk", d.FK_Desconto))
            Dim taxa = If(taxas.Rows.Count = 1, Numero(taxas.Rows(0)("Taxa")), 0)
            Dim entidade = If(taxas.Rows.Count = 1, Numero(taxas.Rows(0)("TaxaEntidade")), 0)
            d._ValorIncidenciaDesconto = UtilService.Arredonda(Incidencia, 2)
            d.Valor_Desconto = UtilService.Arredonda(Incidencia * taxa / 100, 2)
            d._ValorDescontoDaEntidade = UtilService.Arredonda(Incidencia * entidade / 100, 2)
            Return d
        End Function

        ''' <summary>The rate a deduction came to on the pay it falls on.</summary>
        Private Shared Function Taxa(d As DTOVencimentoDesconto) As Double
            ' A zero incidence gives rate 0 instead of dividing by zero. Example: 52.50 on 1500
            ' gives 0.035.
            Return If(d._ValorIncidenciaDesconto = 0, 0, UtilService.Arredonda(d.Valor_Desconto / d._ValorIncidenciaDesconto, 5))
        End Function

        ''' <summary>The month a deduction line refers to, as AAAAMM (an additional month as its calendar month).</summary>
        Public Shared Function AnoMes(Ano As Integer, Mes As Integer) As String
            ' The month is padded to two digits, so month 6 gives the year followed by 06, and
            ' such strings sort in month order.
            Return Ano & UtilVencimentosService.GetMesNormalDoMesAdicional(Mes).ToString("00")
        End Function

        ''' <summary>ADSE: its rate (Descontos.Taxa) on base pay and subsidies.</summary>
        Public Function CalculaDesconto_ADSE(PKVencimento As Integer, Ano As Integer, Mes As Integer, IDEscola As Integer, FK_Pessoal As Integer,
                                             Abonos As List(Of DTOVencimentoAbono), Venc As DTOVencimento, TipoDesconto As Integer, Facultativa As Boolean) As DTOVencimentoDesconto
            ' The rate comes from the first Descontos row of the type passed in, so each ADSE type
            ' can carry its own rate. ComDetalhe then adds the month's detail line.
            Return ComDetalhe(PorTaxa(TipoDesconto, 0, IncidenciaBase(Abonos)), Ano, Mes, "")
        End Function

        ''' <summary>CGA: its rate on base pay and subsidies.</summary>
        Public Function CalculaDesconto_CGA(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, PKVencimento As Integer,
                                            Abonos As List(Of DTOVencimentoAbono), Venc As DTOVencimento, EscolaMultiMoeda As Boolean) As DTOVencimentoDesconto
            ' CGA uses the same incidence as ADSE. With no Descontos row of its type, the
            ' deduction comes out 0.
            Return ComDetalhe(PorTaxa(TipoDescontoCGA, 0, IncidenciaBase(Abonos)), Ano, Mes, "")
        End Function

        ''' <summary>Social security: its rate on all pay but the meal allowance, with one remuneration line (code P, permanent pay) for the SS file, its rate in percent as JDescontosSS shows and applies it.</summary>
        Public Function CalculaDesconto_SS(IDEscola As Integer, FK_Pessoal As Integer, PKVencimento As Integer, Ano As Integer, Mes As Integer,
                                           Abonos As List(Of DTOVencimentoAbono), SFN As DTOVencSFN, RubricaPrincipal As DTOVencRubricaPrincipal,
                                           Parentalidade As DTOVencParentalidade, Cessacao As DTOVencCessacaoFuncoes, Venc As DTOVencimento,
                                           VencimentoHorario As Double, HorarioCompleto As Double, Vencimento As Object, Docente As Boolean) As DTOVencimentoDesconto
            ' Social security falls on a wider base than ADSE and CGA: every allowance but the
            ' meal allowance. The person's name is copied into the detail line, and it is blank
            ' when no salary is given.
            Return ComDetalhe(PorTaxa(TipoDescontoSS, 0, IncidenciaTotal(Abonos)), Ano, Mes, If(Venc IsNot Nothing, Venc.Vencimentos_DadosFunc.Nome_Pessoal, ""))
        End Function

        ''' <summary>
        ''' The detail a deduction's editor shows, from its value and the pay it falls on: the
        ''' month's line of ADSE, CGA and social security (code P, permanent pay, its rate in
        ''' percent), and the supplementary IRS's value.
        ''' </summary>
        Private Shared Function ComDetalhe(d As DTOVencimentoDesconto, Ano As Integer, Mes As Integer, Nome As String) As DTOVencimentoDesconto
            ' Only the detail matching the deduction's type is replaced; IRS and general
            ' deductions pass through unchanged. The detail is rebuilt from the line's own value
            ' and incidence, so it agrees with them.
            Select Case d.Tipo_Desconto
                Case TipoDescontoADSE, TipoDescontoADSE2
                    ' One line covers the whole month: the salary's month as AAAAMM, the
                    ' incidence, the value and the effective rate from Taxa.
                    d.DTO_DescADSE = New List(Of DTOVencimentoDescontoADSE) From {New DTOVencimentoDescontoADSE With {.AnoMes_Referencia = AnoMes(Ano, Mes), .Incidencia = d._ValorIncidenciaDesconto,
                                                                         .Valor_Desconto = d.Valor_Desconto, .Taxa = Taxa(d)}}
                Case TipoDescontoCGA
                    d.DTO_DescCGA = New List(Of DTOVencimentoDescontoCGA) From {New DTOVencimentoDescontoCGA With {.AnoMes_Referencia = AnoMes(Ano, Mes), .Incidencia = d._ValorIncidenciaDesconto,
                                                                       .Valor_Desconto = d.Valor_Desconto, .Taxa = Taxa(d)}}
                Case TipoDescontoSS
                    ' There is always exactly one line: permanent pay, positive, for 30 days. The
                    ' rate is shown in percent; for example, 165.00 on 1500 gives 0.11, and so 11.
                    d.DTO_DescSS = New List(Of DTOVencimentoDescontoSS) From {
                        New DTOVencimentoDescontoSS With {.AnoMes_Referencia = AnoMes(Ano, Mes), .Tipo_Remuneracao = "P", .Sinal_Remuneracao = "+",
                                                          .Valor_Abono = d._ValorIncidenciaDesconto, .Sinal_Dias = "+", .Numero_Dias = 30, .Valor_Desconto = d.Valor_Desconto,
                                                          .Taxa_Aplicada = UtilService.Arredonda(Taxa(d) * 100, 3), .Nome_Pessoa = Nome}}
                Case TipoDescontoIRSSuplementar
                    ' Only the value is set here, on the detail object the line already carries.
                    d.DTO_DescIRSSuplementar.Valor_Desconto = d.Valor_Desconto
            End Select
            Return d
        End Function

        ''' <summary>IRS withheld: the IRS table of the year for the person's situation, on all pay but the meal allowance (the termination compensation at the taxable total its editor gives, when one is given); none when the person is exempt.</summary>
        Public Function CalculaDesconto_IRS(PKVencimento As Integer, IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer,
                                            VencimentoBase As Double, VencimentoHorario As Double, Abonos As List(Of DTOVencimentoAbono),
                                            RubricaPrincipal As DTOVencRubricaPrincipal, SFN As DTOVencSFN, Cessacao As DTOVencCessacaoFuncoes,
                                            RetroDetalhes As List(Of DTOVencimentoDescontoIRSRetroDetail), SubRefeicao As DTOVencSubsidioRefeicao,
                                            OutrosRendimentos As Double, Venc As DTOVencimento) As DTOVencimentoDesconto
            ' The line takes the key and names of the first IRS deduction of the table, or is a
            ' bare IRS line when the table has none.
            Dim d = If(DaDescontoPorTipo(TipoDescontoIRS), New DTOVencimentoDesconto With {.Tipo_Desconto = TipoDescontoIRS})
            ' Pay from other funding sources is added to this salary's taxable pay before the
            ' table is read.
            Dim tributavel = UtilService.Arredonda(IncidenciaIRS(Abonos, Cessacao) + OutrosRendimentos, 2)
            Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT TotalDependentes, TitularesIRS, Isento_IRS FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            ' A person with no row is treated as having no dependents, no holders and no
            ' exemption.
            Dim dependentes = If(p.Rows.Count = 1, Inteiro(p.Rows(0)("TotalDependentes")), 0)
            Dim titulares = If(p.Rows.Count = 1, Inteiro(p.Rows(0)("TitularesIRS")), 0)
            Dim isento = p.Rows.Count = 1 AndAlso Not IsDBNull(p.Rows(0)("Isento_IRS")) AndAlso CBool(p.Rows(0)("Isento_IRS"))
            ' The table is picked by the number of holders and dependents, and the retention is
            ' computed on the taxable pay with the year's table.
            Dim irs = New TabelasIRSService().CalculaRetencao(Ano, TabelasIRSService.DaTabela(titulares, dependentes), tributavel, dependentes)
            ' An exemption replaces the computed retention with a detail that carries only the
            ' taxable pay and the dependents.
            If isento Then irs = New DTOVencimentoDescontoIRS With {.Tributavel = tributavel, .Dependentes = dependentes}
            ' An empty list is used when no retroactive detail is given, so the detail always
            ' holds a list.
            irs._LdtoRetroIRSDetalhes = If(RetroDetalhes, New List(Of DTOVencimentoDescontoIRSRetroDetail))
            d.DTO_DescIRS = irs
            ' The line keeps the taxable pay and the table's rate beside the value, and
            ' GravaVencimento saves them.
            d._ValorIncidenciaDesconto = tributavel
            d.TaxaIRS_Vencimento = irs.Taxa
            d.Valor_Desconto = irs.Valor_Desconto
            Return d
        End Function

        ''' <summary>Supplementary IRS: a percentage the person chose (PessoalDescontos of the IRS-supplement deduction) on the IRS base.</summary>
        Public Function CalculaDesconto_IRSSuplementar(PKVencimento As Integer, IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer,
                                                       Venc As DTOVencimento, Descontos As List(Of DTOVencimentoDesconto), LogUtilizadorIP As String,
                                                       Detalhes As List(Of DTOVencimentoDescIRSRetroSuplDetail), EscolaMultiMoeda As Boolean, Recalculo As Boolean) As DTOVencimentoDesconto
            Dim d = If(DaDescontoPorTipo(TipoDescontoIRSSuplementar), New DTOVencimentoDesconto With {.Tipo_Desconto = TipoDescontoIRSSuplementar})
            ' taxa is a percentage; for example, 5 on an IRS base of 2000 gives 100.00. Venc must
            ' be given, because its allowances and termination data are read directly.
            Dim taxa = New UtilVencimentosService().DaValorDoDescontoFuncionario(FK_Pessoal, d.FK_Desconto, Ano, Mes)
            ' The base is the same as IRS's, but without income from other sources.
            d._ValorIncidenciaDesconto = UtilService.Arredonda(IncidenciaIRS(Venc.Vencimentos_Abonos, Venc.Vencimento_CessacaoFunc), 2)
            d.Valor_Desconto = UtilService.Arredonda(d._ValorIncidenciaDesconto * taxa / 100, 2)
            d.DTO_DescIRSSuplementar = New DTOVencimentoDescIRSSuplementar With {.Valor_Desconto = d.Valor_Desconto, ._LDTOIRSRetroDetail = If(Detalhes, New List(Of DTOVencimentoDescIRSRetroSuplDetail))}
            Return d
        End Function

        ''' <summary>
        ''' Any other deduction, as the person's record gives it (PessoalDescontos): a fixed value
        ''' (V) or a percentage (P) of the base pay; the deduction's own value (Descontos.ValorDescontar)
        ''' when the record gives none. Nothing when the deduction does not exist.
        ''' </summary>
        Public Function CalculaDesconto_Geral(PKVencimento As Integer, Ano As Integer, Mes As Integer, FK_Pessoal As Integer, FK_Desconto As Integer,
                                              FKPessoalDesconto As Integer, Abonos As List(Of DTOVencimentoAbono), Venc As DTOVencimento,
                                              VencimentoBase As Double, Descontos As List(Of DTOVencimentoDesconto), Ocorrencia As Integer) As DTOVencimentoDesconto
            ' The deduction's table row decides whether a line exists at all. A missing row gives
            ' Nothing, which RecalculaDescontos treats as no change.
            Dim d = DaDesconto(FK_Desconto)
            If d Is Nothing Then Return Nothing
            Dim fixo = SQL.Q(SQL.BdItem.Pessoal, "SELECT ValorDescontar FROM Descontos WHERE PK_Desconto = @pk", SQL.Parameter("pk", FK_Desconto))
            ' The table's own ValorDescontar is the default, used as a fixed amount, and is 0 when
            ' the row has none.
            Dim valor = If(fixo.Rows.Count = 1, Numero(fixo.Rows(0)(0)), 0)
            ' With a record key, that exact PessoalDescontos row is read. Without one, the
            ' person's first record of this deduction by key is read.
            Dim pd = SQL.Q(SQL.BdItem.Pessoal, "SELECT Tipo_ValorPercentagem, Valor_Percentagem FROM PessoalDescontos WHERE " &
                           If(FKPessoalDesconto > 0, "Pk_PessoalDescontos = @pd", "IDFuncionario = @pessoa AND FK_Desconto = @desc ORDER BY Pk_PessoalDescontos LIMIT 1"),
                           SQL.Parameter("pd", FKPessoalDesconto), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("desc", FK_Desconto))
            ' Percentages are taken of the same base as ADSE and CGA, not of Vencimentos_Base.
            Dim incidencia = IncidenciaBase(Abonos)
            ' A record with no value leaves the table's default in place. P, in any letter case,
            ' makes the value a percentage; any other type makes it a fixed amount. Example: a
            ' base of 1000 with P and 2 gives 20.00, while V and 15 gives 15.00.
            If pd.Rows.Count = 1 AndAlso Not IsDBNull(pd.Rows(0)("Valor_Percentagem")) Then
                If Texto(pd.Rows(0)("Tipo_ValorPercentagem")).ToUpper() = "P" Then
                    valor = incidencia * Numero(pd.Rows(0)("Valor_Percentagem")) / 100
                Else
                    valor = Numero(pd.Rows(0)("Valor_Percentagem"))
                End If
            End If
            ' The incidence is recorded even for fixed amounts, so the line shows the base it was
            ' set against.
            d._FKPessoalDesconto = FKPessoalDesconto
            d._ValorIncidenciaDesconto = UtilService.Arredonda(incidencia, 2)
            d.Valor_Desconto = UtilService.Arredonda(valor, 2)
            Return d
        End Function

        ''' <summary>The salary-reduction rate a salary's pay (all but the meal allowance) calls for.</summary>
        Public Function DaTaxaReducaoVencimento(Ano As Integer, Mes As Integer, Abonos As List(Of DTOVencimentoAbono), RubricaPrincipal As DTOVencRubricaPrincipal,
                                                SFN As DTOVencSFN, Doenca As DTOVencDoenca, Cessacao As DTOVencCessacaoFuncoes, Arredondar As Boolean) As Double
            ' Retroactive lines count toward the total that picks the rate. Arredondar gives 5
            ' decimal places; otherwise the full precision is kept.
            Dim taxa = TaxaReducao(IncidenciaTotal(Abonos), Ano)
            Return If(Arredondar, UtilService.Arredonda(taxa, 5), taxa)
        End Function

        ''' <summary>The salary-reduction rate of the holiday and Christmas subsidies of a salary, by their own value.</summary>
        Public Function DaTaxaReducaoVencimentoSFN(Ano As Integer, Mes As Integer, Abonos As List(Of DTOVencimentoAbono), SFN As DTOVencSFN) As Double
            ' SFN must be given. The subsidies' rate is chosen by their own combined value, not by
            ' the month's pay.
            Return UtilService.Arredonda(TaxaReducao(SFN.Total_F + SFN.Total_N, Ano), 5)
        End Function

        ''' <summary>
        ''' The salary-reduction rate of a month's pay (Lei do OE 2011, art. 19.º, kept to 2014): none
        ''' below 1500 €, 3.5% up to 2000 €, 3.5% of 2000 € plus 16% of the part over 2000 € (as a rate
        ''' of the whole) up to 4165 €, 10% above; none outside 2011-2014.
        ''' </summary>
        Public Shared Function TaxaReducao(Total As Double, Ano As Integer) As Double
            ' Outside 2011 to 2014, or below 1500, there is no reduction.
            If Ano < 2011 OrElse Ano > 2014 OrElse Total < 1500 Then Return 0
            If Total <= 2000 Then Return 0.035
            ' The middle band joins the bands around it. At 3000 it gives (70 + 160) / 3000 ≈
            ' 0.07667, and at 4165 it gives 416.40 / 4165 ≈ 0.09998, just below the 10% that
            ' applies above.
            If Total <= 4165 Then Return (0.035 * 2000 + 0.16 * (Total - 2000)) / Total
            Return 0.1
        End Function

        ''' <summary>Pay from the person's other funding sources of the same month, which the IRS of this one is computed with; the saved salaries' taxable pay.</summary>
        Public Function GetValorOutrosRendimentosParaOutrasFF(IDEscola As Integer, FK_Pessoal As Integer, Docente As Boolean, FonteFinanc As Integer,
                                                              HorarioFF111 As Double, HorarioFF123 As Double, HorarioFF242 As Double, Ano As Integer, Mes As Integer,
                                                              EscolaContinente As Boolean, Actividade As Integer, VencimentoBase As Double, LogUtilizadorIP As String,
                                                              VencimentoHorario As Double, PKVencimento As Integer, EscolaMultiMoeda As Boolean, EscolaAngola As Boolean,
                                                              NIFEscola As String, EscolaCaboVerde As Boolean) As Double
            ' COALESCE makes the sum 0 when the person has no other saved salary that month, so
            ' the query always returns one row. Only saved salaries of the same school count.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(SUM(TotalAbonos), 0) FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes AND FonteFinanciamento <> @ff",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
            Return CDbl(dt.Rows(0)(0))
        End Function

        ''' <summary>Applies the salary-reduction rates to every allowance (the SFN rate to the holiday and Christmas subsidies), keeping the value before them.</summary>
        Public Sub AplicaTaxaReducaoSalarial(Ano As Integer, DescontaSS As Boolean, Venc As DTOVencimento, Taxa As Double, TaxaSFN As Double, Docente As Boolean)
            For Each a In Venc.Vencimentos_Abonos
                ' The pre-reduction value is taken from the line only while it is 0. Calling this
                ' again therefore starts from the original value, and rates do not compound.
                ' Example: 2000 at 0.035 gives 1930.00, and applying 0.05 afterwards gives
                ' 1900.00, not 1833.50.
                If a.Valor_AntesReducaoSalarial = 0 Then a.Valor_AntesReducaoSalarial = a.Valor_Abono
                ' Holiday (ColaboradorTerceiros) and Christmas (Apoio_Exterior) subsidy lines take
                ' the SFN rate. Every other line, the meal allowance included, takes the main
                ' rate.
                Dim t = If(a.Tipo_Abono = VencimentoDTO.TipoAbono.ColaboradorTerceiros OrElse a.Tipo_Abono = VencimentoDTO.TipoAbono.Apoio_Exterior, TaxaSFN, Taxa)
                a.Valor_Abono = UtilService.Arredonda(a.Valor_AntesReducaoSalarial * (1 - t), 2)
            Next
            ' Only one rate is stored: the main rate, or the SFN rate when the main one is 0.
            Venc.Vencimentos_DadosFunc.Taxa_ReducaoSalarial = If(Taxa <> 0, Taxa, TaxaSFN)
            ' The deductions are not recomputed here. Calling RecalculaDescontos afterwards brings
            ' them in line with the reduced pay and refreshes the totals again.
            ActualizaTotais(Venc)
        End Sub

        ''' <summary>The person's saved salary of a month for reading (the first funding source's); Nothing when there is none.</summary>
        Public Function DaVencimentoFuncionarioParaConsulta(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer) As DTOVencimento
            ' The first funding source in the order the list gives is used; other sources of the
            ' same month are not read.
            Dim l = New UtilVencimentosService().DaListaFFinancVencFuncionarioDoMes(IDEscola, FK_Pessoal, Ano, Mes)
            If l.Count = 0 Then Return Nothing
            ' A key that resolves to no salary makes LeVencimentoGravado return Nothing.
            Return LeVencimentoGravado(New UtilVencimentosService().DaPKVencimento(IDEscola, FK_Pessoal, Ano, Mes, l(0)))
        End Function

        ''' <summary>
        ''' Automatic processing (JVencimentoAutomatico): computes and saves the month's salary on
        ''' FF 111 of each listed person (DTOListaPessoal: PK_Pessoal, Nome) who has none yet and whose
        ''' pay position gives a pay, reporting progress; returns how many were saved.
        ''' </summary>
        Public Function FazProcessamentoAutomatico(Lista As IList, IDEscola As Integer, Ano As Integer, Mes As Integer, AnoAnterior As Integer, MesAnterior As Integer,
                                                   EscolaContinente As Boolean, Utilizador As String, LogUtilizadorIP As String, EscolaMultiMoeda As Boolean,
                                                   Progresso As Object, EscolaAngola As Boolean, EscolaCaboVerde As Boolean, NIFEscola As String) As Integer
            ' The funding source for the whole run is taken once, from the year and the school's
            ' NIF.
            Dim util As New UtilVencimentosService
            Dim ff = FFService.GetFF_111(Ano, NIFEscola)
            Dim gravados = 0, n = 0
            ' Progresso and the list items are late-bound. Progress needs SetMinMax and
            ' ReportProgress, and each item needs Nome and PK_Pessoal. Passing Nothing runs with
            ' no progress reporting.
            If Progresso IsNot Nothing Then Progresso.SetMinMax(0, Lista.Count)
            For Each p As Object In Lista
                n += 1
                If Progresso IsNot Nothing Then Progresso.ReportProgress(n, "", p.Nome & " (" & n & " de " & Lista.Count & ")")
                ' A person whose month is already processed is skipped, so a run can be repeated
                ' without creating a second salary.
                If util.CheckVencimentoJaProcessado(IDEscola, CInt(p.PK_Pessoal), Ano, Mes) Then Continue For
                ' Hours of -1 mean the hours come from the service-time record, and an activity of
                ' -1 means the year's default.
                Dim v = CalculaVencimento(CInt(p.PK_Pessoal), Ano, Mes, ff, -1, -1, IDEscola)
                ' A zero pay, as when the pay position has no value in TabelaIndices, leaves
                ' nothing to pay, so no salary is saved.
                If v.Vencimentos_DadosFunc.Vencimento_Horario <= 0 Then Continue For
                ' Each salary is saved in its own transaction. An exception for one person stops
                ' the run, and the people before it stay saved.
                GravaVencimento(v, IDEscola, Ano, Mes, ff, v.Vencimentos_DadosFunc.Actividade_Vencimentos, Utilizador, LogUtilizadorIP)
                gravados += 1
            Next
            Return gravados
        End Function

#End Region

#Region "Save, delete, log"

        ''' <summary>
        ''' Saves the salary (a new one, or over the saved one with its change count increased),
        ''' with its allowances and deductions, and logs it. Returns the salary's key.
        ''' </summary>
        Public Function GravaVencimento(Venc As DTOVencimento, IDEscola As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer, Actividade As Integer,
                                        Utilizador As String, LogUtilizadorIP As String) As Integer
            ' The header columns come from Venc, but the school, year, month, source and activity
            ' come from the arguments. The arguments also replace the DTO's own source and
            ' activity after the save.
            Dim df = Venc.Vencimentos_DadosFunc
            Dim agora = Date.Now
            ' One parameter set serves the header, the deletes and the log. @pk holds the key as
            ' it was before the save, which is 0 for a new salary.
            Dim campos = {SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", df.FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes),
                          SQL.Parameter("ff", FonteFinanc), SQL.Parameter("activ", Actividade), SQL.Parameter("vinculo", df.FK_Vinculo), SQL.Parameter("indice", df.Indice_Vencimento),
                          SQL.Parameter("base", df.Vencimentos_Base), SQL.Parameter("hs", df.Horario_Semanal), SQL.Parameter("hc", df.Horario_Completo),
                          SQL.Parameter("vh", df.Vencimento_Horario), SQL.Parameter("ta", df.Total_Abonos), SQL.Parameter("td", df.Total_Descontos),
                          SQL.Parameter("tr", df.Total_Receber), SQL.Parameter("taxa", df.Taxa_ReducaoSalarial), SQL.Parameter("obs", df.Observacoes_Vencimento),
                          SQL.Parameter("semrecalc", df._GravouSemRecalDescontos), SQL.Parameter("agora", agora), SQL.Parameter("pk", df.PK_Vencimento),
                          SQL.Parameter("rescisaoirs", Venc.Vencimento_CessacaoFunc.Rescisao_TotalIRS)}
            ' Every statement goes through one connection and one transaction, so the header,
            ' lines and log are written together or not at all. Leaving the Using without a Commit
            ' disposes the transaction, which rolls it back.
            Dim cs = SQL.GetConnectionString(SQL.BdItem.Pessoal)
            Using cn As New MySqlConnector.MySqlConnection(cs)
                cn.Open()
                Using tr = cn.BeginTransaction()
                    Dim exec = Function(texto As String, ps As IEnumerable(Of MySqlConnector.MySqlParameter)) As Object
                                   Using cmd As New MySqlConnector.MySqlCommand(texto, cn, tr)
                                       ' Each command gets clones of the shared parameters, so no
                                       ' parameter object is shared between commands.
                                       ' ExecuteScalar returns the first column of the first row,
                                       ' which for the inserts is the LAST_INSERT_ID of the second
                                       ' statement.
                                       For Each prm In ps : cmd.Parameters.Add(prm.Clone()) : Next
                                       Return cmd.ExecuteScalar()
                                   End Using
                               End Function
                    Dim log As String
                    ' The saved base pay and totals before this save (none for a new salary), which the log keeps beside the new ones.
                    Dim anterior As Object() = {Nothing, Nothing, Nothing, Nothing}
                    If df.PK_Vencimento > 0 Then
                        ' The previous values are read inside the transaction, before the update
                        ' overwrites them.
                        Using cmd As New MySqlConnector.MySqlCommand("SELECT VencimentoHorario, TotalAbonos, TotalDescontos, TotalReceber FROM Vencimentos WHERE PK_Vencimento = @pk", cn, tr)
                            cmd.Parameters.Add(SQL.Parameter("pk", df.PK_Vencimento))
                            Using rd = cmd.ExecuteReader()
                                If rd.Read() Then anterior = {rd(0), rd(1), rd(2), rd(3)}
                            End Using
                        End Using
                        ' An update does not change the school, person, year or month.
                        ' NumeroAlteracao is raised in the database from its stored value.
                        exec("UPDATE Vencimentos SET Actividade = @activ, FonteFinanciamento = @ff, FK_Vinculo = @vinculo, Indice = @indice, VencimentoBase = @base, HorarioSemanal = @hs, " &
                             "HorarioCompleto = @hc, VencimentoHorario = @vh, TotalAbonos = @ta, TotalDescontos = @td, TotalReceber = @tr, TaxaReducaoSalarial = @taxa, " &
                             "Observacoes = @obs, GravouSemRecalcularDescontos = @semrecalc, RescisaoTotalIRS = @rescisaoirs, DataAlteracao = @agora, NumeroAlteracao = NumeroAlteracao + 1 WHERE PK_Vencimento = @pk", campos)
                        ' Saved lines are deleted and every line of the DTO is inserted again.
                        ' Lines removed on screen disappear, and the new line keys differ from the
                        ' old ones.
                        exec("DELETE FROM VencimentosAbonos WHERE FK_Vencimento = @pk", campos)
                        exec("DELETE FROM VencimentosDescontos WHERE FK_Vencimento = @pk", campos)
                        log = "ALTERAÇÃO"
                    Else
                        ' The new key goes into the DTO at once, so the line inserts below and the
                        ' caller use it.
                        df.PK_Vencimento = CInt(exec("INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, Indice, VencimentoBase, HorarioSemanal, " &
                             "HorarioCompleto, VencimentoHorario, TotalAbonos, TotalDescontos, TotalReceber, TaxaReducaoSalarial, Observacoes, GravouSemRecalcularDescontos, RescisaoTotalIRS, DataCriacao) " &
                             "VALUES (@escola, @pessoa, @ano, @mes, @ff, @activ, @vinculo, @indice, @base, @hs, @hc, @vh, @ta, @td, @tr, @taxa, @obs, @semrecalc, @rescisaoirs, @agora); SELECT LAST_INSERT_ID();", campos))
                        log = "CRIAÇÃO"
                    End If
                    For Each a In Venc.Vencimentos_Abonos
                        ' A line with neither a value nor a pre-reduction value is not saved,
                        ' which drops the zero rubrics AcrescentaRubricas offered. A line reduced
                        ' to 0 that has an original value is kept.
                        If a.Valor_Abono = 0 AndAlso a.Valor_AntesReducaoSalarial = 0 Then Continue For
                        ' Keys are written back to the DTO, so after the save it matches the rows
                        ' just stored.
                        a.FK_Vencimento = df.PK_Vencimento
                        a.PK_VencimentoAbonos = CInt(exec("INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor, ValorAntesReducao) VALUES (@v, @a, @valor, @antes); SELECT LAST_INSERT_ID();",
                             {SQL.Parameter("v", df.PK_Vencimento), SQL.Parameter("a", a.FK_Abono), SQL.Parameter("valor", a.Valor_Abono), SQL.Parameter("antes", a.Valor_AntesReducaoSalarial)}))
                    Next
                    For Each d In Venc.Vencimentos_Descontos
                        ' Every deduction line is saved, zero ones included, unlike the
                        ' allowances.
                        d.FK_Vencimento = df.PK_Vencimento
                        ' The IRS line keeps the taxable pay and rate its editor or computation gave the value with.
                        If d.Tipo_Desconto = TipoDescontoIRS AndAlso d.DTO_DescIRS.Tributavel <> 0 Then d._ValorIncidenciaDesconto = d.DTO_DescIRS.Tributavel : d.TaxaIRS_Vencimento = d.DTO_DescIRS.Taxa
                        ' The Taxa column is filled from TaxaIRS_Vencimento, which
                        ' LeVencimentoGravado reads back into the same field.
                        d.PK_VencimentoDescontos = CInt(exec("INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, FK_PessoalDesconto, Valor, Incidencia, Taxa, ValorEntidade, Observacoes) " &
                             "VALUES (@v, @d, @pd, @valor, @inc, @taxa, @ent, @obs); SELECT LAST_INSERT_ID();",
                             {SQL.Parameter("v", df.PK_Vencimento), SQL.Parameter("d", d.FK_Desconto), SQL.Parameter("pd", d._FKPessoalDesconto), SQL.Parameter("valor", d.Valor_Desconto),
                              SQL.Parameter("inc", d._ValorIncidenciaDesconto), SQL.Parameter("taxa", d.TaxaIRS_Vencimento), SQL.Parameter("ent", d._ValorDescontoDaEntidade),
                              SQL.Parameter("obs", d._ObservacoesVencDesconto)}))
                    Next
                    ' The log row pairs the previous base pay and totals with the new ones. The
                    ' base pay logged is VencimentoHorario, the pay for the hours worked.
                    exec("INSERT INTO VencimentosLOG (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, TipoLog, DataLog, Utilizador, EnderecoIP, VencBaseAnterior, VencBaseActual, AbonosAnterior, AbonosActual, " &
                         "DescontosAnterior, DescontosActual, ReceberAnterior, ReceberActual, GravouSemRecalcDescontos) VALUES (@escola, @pessoa, @ano, @mes, @ff, @log, @agora, @user, @ip, @baseA, @vh, @abA, @ta, @descA, @td, @recA, @tr, @semrecalc)",
                         campos.Concat({SQL.Parameter("log", log), SQL.Parameter("user", Utilizador), SQL.Parameter("ip", LogUtilizadorIP), SQL.Parameter("baseA", anterior(0)),
                                        SQL.Parameter("abA", anterior(1)), SQL.Parameter("descA", anterior(2)), SQL.Parameter("recA", anterior(3))}))
                    ' Nothing is stored before this commit, and an exception before it leaves the
                    ' database as it was. Keys already written into the DTO stay there.
                    tr.Commit()
                End Using
            End Using
            ' Source and activity are set only after a successful commit.
            df.Fonte_Financiamento = FonteFinanc
            df.Actividade_Vencimentos = Actividade
            Return df.PK_Vencimento
        End Function

        ''' <summary>Deletes a saved salary with its allowances and deductions, and logs the deletion.</summary>
        Public Sub ApagaVencimento(PKVencimento As Integer, Utilizador As String, LogUtilizadorIP As String)
            ' The header is read first because the log needs its school, person, month and source,
            ' which are gone after the delete. An unknown key does nothing and logs nothing.
            Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento FROM Vencimentos WHERE PK_Vencimento = @pk", SQL.Parameter("pk", PKVencimento))
            If h.Rows.Count = 0 Then Exit Sub
            ' Lines go before the header in one batch, and the log is written afterwards as a
            ' separate statement.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM VencimentosAbonos WHERE FK_Vencimento = @pk; DELETE FROM VencimentosDescontos WHERE FK_Vencimento = @pk; DELETE FROM Vencimentos WHERE PK_Vencimento = @pk",
                  SQL.Parameter("pk", PKVencimento))
            Dim r = h.Rows(0)
            GravaLog(CInt(r("FK_Escola")), CInt(r("FK_Pessoal")), CInt(r("Ano")), CInt(r("Mes")), CInt(r("FonteFinanciamento")), "APAGOU VENCIMENTO", Utilizador, LogUtilizadorIP)
        End Sub

        ''' <summary>Logs an extra operation done on a saved salary.</summary>
        Public Sub GravaVencimento_OperacoesExtra(PKVencimento As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer, Operacao As String, LogUtilizadorIP As String)
            Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_Escola FROM Vencimentos WHERE PK_Vencimento = @pk", SQL.Parameter("pk", PKVencimento))
            ' A salary that is no longer saved is logged with school 0, and no user name is
            ' recorded for these operations.
            GravaLog(If(h.Rows.Count = 1, CInt(h.Rows(0)(0)), 0), FK_Pessoal, Ano, Mes, FonteFinanc, Operacao, "", LogUtilizadorIP)
        End Sub

        ''' <summary>
        ''' Used for deletions and extra operations. It leaves out the previous and new amount
        ''' columns of VencimentosLOG, which only GravaVencimento fills.
        ''' </summary>
        Private Sub GravaLog(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer, TipoLog As String, Utilizador As String, IP As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosLOG (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, TipoLog, DataLog, Utilizador, EnderecoIP) VALUES (@escola, @pessoa, @ano, @mes, @ff, @log, @agora, @user, @ip)",
                  SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc),
                  SQL.Parameter("log", TipoLog), SQL.Parameter("agora", Date.Now), SQL.Parameter("user", Utilizador), SQL.Parameter("ip", IP))
        End Sub

        ''' <summary>A saved salary as the screen shows it; Nothing when there is none.</summary>
        Public Function LeVencimentoGravado(PKVencimento As Integer) As DTOVencimento
            ' The LEFT JOIN keeps the salary readable when the person's row is gone; the name is
            ' then blank and the dependents 0.
            Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT v.*, p.Nome, p.TotalDependentes FROM Vencimentos v LEFT JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.PK_Vencimento = @pk", SQL.Parameter("pk", PKVencimento))
            If h.Rows.Count = 0 Then Return Nothing
            Dim r = h.Rows(0)
            Dim v As New DTOVencimento
            Dim df = v.Vencimentos_DadosFunc
            df.PK_Vencimento = PKVencimento
            df.FK_Pessoal = CInt(r("FK_Pessoal")) : df.Nome_Pessoal = Texto(r("Nome"))
            df.Ano_Vencimento = CInt(r("Ano")) : df.Mes_Vencimento = CInt(r("Mes"))
            df.Fonte_Financiamento = CInt(r("FonteFinanciamento")) : df.Actividade_Vencimentos = CInt(r("Actividade"))
            df.FK_Vinculo = Inteiro(r("FK_Vinculo")) : df.Indice_Vencimento = Inteiro(r("Indice"))
            df.Nome_Vinculo = DaNomeVinculo(df.FK_Vinculo, Inteiro(r("FK_Escola")))
            df.Vencimentos_Base = Numero(r("VencimentoBase")) : df.Horario_Semanal = Numero(r("HorarioSemanal"))
            df.Horario_Completo = Numero(r("HorarioCompleto")) : df.Vencimento_Horario = Numero(r("VencimentoHorario"))
            df.Total_Abonos = Numero(r("TotalAbonos")) : df.Total_Descontos = Numero(r("TotalDescontos")) : df.Total_Receber = Numero(r("TotalReceber"))
            df.Taxa_ReducaoSalarial = Numero(r("TaxaReducaoSalarial")) : df.Observacoes_Vencimento = Texto(r("Observacoes"))
            df._GravouSemRecalDescontos = CBool(r("GravouSemRecalcularDescontos"))
            ' Full-time hours come from the saved row, because the pay was computed with them. The
            ' hours for each source are read from the current service-time record.
            Dim h2 = DaHorario(df.FK_Pessoal, df.Ano_Vencimento)
            df.Horario_FF111 = h2(1) : df.Horario_FF123 = h2(2) : df.Horario_FF242 = h2(3)
            CarregaCarimbos(df, r)
            ' The rubric join is a LEFT JOIN, so a line whose rubric was removed still loads, with
            ' type 0 and blank names. Such a line then falls into none of the per-type sums below.
            For Each a As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT va.*, t.ClassificacaoEconomica, t.Designacao, t.CodigoInterno, t.TipoAbono, t.Retroactivo FROM VencimentosAbonos va " &
                                           "LEFT JOIN TabelaRubrica t ON t.Pk_TabelaRubrica = va.FK_Abono WHERE va.FK_Vencimento = @pk ORDER BY va.PK_VencimentoAbonos", SQL.Parameter("pk", PKVencimento)).Rows
                v.Vencimentos_Abonos.Add(New DTOVencimentoAbono With {.PK_VencimentoAbonos = CInt(a("PK_VencimentoAbonos")), .FK_Vencimento = PKVencimento, .FK_Abono = CInt(a("FK_Abono")),
                    .Tipo_Abono = Inteiro(a("TipoAbono")), .Codigo_Abono = Texto(a("CodigoInterno")), .Classificacao_Economica = Texto(a("ClassificacaoEconomica")),
                    .Nome_Abono = Texto(a("Designacao")), .Abono_Retroactivo = Inteiro(a("Retroactivo")) <> 0, .Valor_Abono = Numero(a("Valor")), .Valor_AntesReducaoSalarial = Numero(a("ValorAntesReducao"))})
            Next
            For Each d As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM VencimentosDescontos WHERE FK_Vencimento = @pk ORDER BY PK_VencimentoDescontos", SQL.Parameter("pk", PKVencimento)).Rows
                ' A deduction missing from the table still loads, as a bare line with its key and
                ' type 0.
                Dim n = If(DaDesconto(CInt(d("FK_Desconto"))), New DTOVencimentoDesconto With {.FK_Desconto = CInt(d("FK_Desconto"))})
                n.PK_VencimentoDescontos = CInt(d("PK_VencimentoDescontos")) : n.FK_Vencimento = PKVencimento
                n._FKPessoalDesconto = Inteiro(d("FK_PessoalDesconto")) : n.Valor_Desconto = Numero(d("Valor"))
                n._ValorIncidenciaDesconto = Numero(d("Incidencia")) : n.TaxaIRS_Vencimento = Numero(d("Taxa"))
                n._ValorDescontoDaEntidade = Numero(d("ValorEntidade")) : n._ObservacoesVencDesconto = Texto(d("Observacoes"))
                ' ComDetalhe rebuilds the ADSE, CGA and social security detail from the saved
                ' value and incidence, because that detail is not saved itself.
                v.Vencimentos_Descontos.Add(ComDetalhe(n, df.Ano_Vencimento, df.Mes_Vencimento, df.Nome_Pessoal))
                ' The IRS detail is rebuilt from the saved taxable pay, rate and value. The
                ' dependents are the person's current count, not the count the salary was computed
                ' with.
                If n.Tipo_Desconto = TipoDescontoIRS Then n.DTO_DescIRS = New DTOVencimentoDescontoIRS With {.Tributavel = n._ValorIncidenciaDesconto, .Taxa = n.TaxaIRS_Vencimento,
                    .Valor_Desconto = n.Valor_Desconto, .Dependentes = Inteiro(r("TotalDependentes"))}
            Next
            ' What the editors open on, from the saved lines: the base pay and the base to process (the base line, as the days worked and absences behind it are not saved), the meal days at
            ' the year's value per day, the bonus, supplement and overtime as fixed values.
            v.Vencimento_RubricaPrincipal.Vencimento_Base = Soma(v, 1, False)
            v.Vencimento_RubricaPrincipal.Valor_Processar = Soma(v, 1, False)
            ' The daily value for the salary's year and month turns the saved amount back into
            ' days.
            Dim valorDia = New UtilVencimentosService().DaValorSubsidioRefeicao(Inteiro(r("FK_Escola")), df.Ano_Vencimento, df.Mes_Vencimento, 0, False)
            With v.Vencimento_SubRefeicao
                .ValorTotal_Dias = Soma(v, VencimentoDTO.TipoAbono.Subsidio_Refeicao, False)
                .ValorDias_MenosFaltas = .ValorTotal_Dias
                ' The days are derived; for example, 132.00 at 6.00 a day gives 22. With no daily
                ' value they stay 0.
                .Dias_Uteis = If(valorDia > 0, Math.Round(.ValorTotal_Dias / valorDia), 0)
            End With
            ' Each tuple pairs an editor with its allowance type, and Valor_Abono mirrors the
            ' month's fixed value.
            For Each g In {(v.Vencimento_Gratificacao, 16), (v.Vencimento_Suplemento, 17), (v._VencimentoApoioExtraord, 29), (v._VencimentoAcrescRemun, 30), (v._VencAcrescRemunProfOrient, 33)}
                g.Item1.Valor_Fixo = Soma(v, g.Item2, False) : g.Item1.Valor_FixoR = Soma(v, g.Item2, True) : g.Item1.Valor_Abono = g.Item1.Valor_Fixo
            Next
            v.Vencimento_HorasExtra.Valor_Fixo = Soma(v, VencimentoDTO.TipoAbono.Horas_Extraordinarias, False)
            v.Vencimento_HorasExtra.Valor_FixoR = Soma(v, VencimentoDTO.TipoAbono.Horas_Extraordinarias, True)
            ' The holiday (type 3) and Christmas (34) subsidies of the month and of earlier years, and
            ' the termination lines by the codes the termination editor gives them (TabVencimento.AlteracoesRubricas), with the compensation's taxable total saved beside them.
            With v.Vencimento_SFN
                .Total_F = Soma(v, VencimentoDTO.TipoAbono.ColaboradorTerceiros, False) : .Total_RAntF = Soma(v, VencimentoDTO.TipoAbono.ColaboradorTerceiros, True)
                .Total_N = Soma(v, VencimentoDTO.TipoAbono.Apoio_Exterior, False) : .Total_RAntN = Soma(v, VencimentoDTO.TipoAbono.Apoio_Exterior, True)
            End With
            ' codigos sums the lines whose code is in the given set, rounded to two places. Each
            ' pair holds the teaching and the non-teaching code of the same rubric.
            Dim codigos = Function(c As String()) UtilService.Arredonda(v.Vencimentos_Abonos.Where(Function(a) c.Contains(a.Codigo_Abono)).Sum(Function(a) a.Valor_Abono), 2)
            With v.Vencimento_CessacaoFunc
                .Total_Ferias = codigos({"D230", "ND340"}) : .Valor_RetroativoFeriasR = codigos({"D240", "ND350"})
                .Total_Contrato = codigos({"D730", "ND800"}) : .Valor_RetroactivoR = codigos({"D840", "ND1000"})
                ' The taxable part of the compensation is read from the header, where
                ' GravaVencimento saves it as RescisaoTotalIRS.
                .Rescisao_Total = codigos({"D460", "ND660"}) : .Rescisao_TotalIRS = Numero(r("RescisaoTotalIRS"))
            End With
            ' The other editors of TabVencimento.Abonos on their type's lines, the month's in the value their Gravar gives
            ' the line and the earlier years' apart (types 10 and 11 share one editor; the family allowance's
            ' and sick leave's breakdowns are not saved, so their totals stand as the additional amount and the pay recovered).
            For Each s In {(v.Vencimento_PremioDesemp, {9}), (v.Vencimento_OutrosAbonos, {10, 11}), (v.Vencimento_BolsaEstudo, {13}), (v.Vencimento_PrestFamiliares, {14}),
                           (v.Vencimento_OutrasPensoes, {15}), (v._VencimentoSubDesemprego, {20}), (v._VencimentoAjudasCusto, {21}), (v._VencimentoAjudasCustoExames, {22}),
                           (v._VencimentoSubResidencia, {23}), (v._VencimentoSubTurno, {24}), (v._VencimentoSubIsencaoHor, {25}), (v._VencimentoSubRepresentacao, {26}),
                           (v._VencimentoOrgaoSocial, {27}), (v._VencimentoColaboracaoTecnica, {28}), (v._VencimentoBolsaEstagio, {32}), (v.Vencimento_RubricaPrincipal.Contrato_EmpregoInsercao, {35})}
                ' Where one editor covers several types they are summed together, e.g. 10 and 11
                ' both go into Vencimento_OutrosAbonos.
                s.Item1.Valor_Fixo = s.Item2.Sum(Function(t) Soma(v, t, False)) : s.Item1.Valor_FixoR = s.Item2.Sum(Function(t) Soma(v, t, True))
            Next
            ' The remaining editors take their type's month total and earlier-years total in the
            ' fields they show.
            v.Vencimento_AbonoFalhas.ValorTotal_Dias = Soma(v, 6, False) : v.Vencimento_AbonoFalhas.Valor_RetroactivoR = Soma(v, 6, True)
            v.Vencimento_TrabalhoNoct.ValorTotal_Horario = Soma(v, 7, False) : v.Vencimento_TrabalhoNoct.Valor_RetroactivoR = Soma(v, 7, True)
            v.Vencimento_Doenca.RecupVenc_Total = Soma(v, 4, False) : v.Vencimento_Doenca.Total_DoencaR = Soma(v, 4, True)
            v.Vencimento_SubFamiliar.Montante_Adicional = Soma(v, 12, False) : v.Vencimento_SubFamiliar.Retroactivo_AnosAnteriores = Soma(v, 12, True)
            v.Vencimento_Parentalidade.Total_ValorIliquido = Soma(v, 18, False) : v.Vencimento_Parentalidade.Retroactivo_AnosAnteriores = Soma(v, 18, True)
            v.Vencimento_Acidentes._ValorFixo = Soma(v, 19, False) : v.Vencimento_Acidentes._ValorFixoR = Soma(v, 19, True)
            v.Vencimento_RubricaPrincipal.Pessoal_Limpeza.Valor_Total = Soma(v, 36, False) : v.Vencimento_RubricaPrincipal.Pessoal_Limpeza.Retroactivo_AnosAnteriores = Soma(v, 36, True)
            Return v
        End Function

        ''' <summary>The salary's allowances of a type, of the month or of earlier years.</summary>
        Private Shared Function Soma(v As DTOVencimento, Tipo As Integer, Retroactivo As Boolean) As Double
            ' The month's lines and the retroactive lines are kept apart. Example: month lines of
            ' 100.00 and 50.50 of a type give 150.50, and a retroactive line of that type counts
            ' only when Retroactivo is True.
            Return UtilService.Arredonda(v.Vencimentos_Abonos.Where(Function(a) a.Tipo_Abono = Tipo AndAlso a.Abono_Retroactivo = Retroactivo).Sum(Function(a) a.Valor_Abono), 2)
        End Function

        ''' <summary>
        ''' DataCriacao must be set on the row, because it is converted with no NULL check. A NULL
        ''' DataAlteracao gives a blank date, and a change count of 0 shows blank.
        ''' </summary>
        Private Shared Sub CarregaCarimbos(df As DTOVencimentosDadosFunc, r As DataRow)
            df.Data_Processado = CDate(r("DataCriacao")).ToString("dd-MM-yyyy HH:mm")
            df.Data_Alteracao = If(IsDBNull(r("DataAlteracao")), "", CDate(r("DataAlteracao")).ToString("dd-MM-yyyy HH:mm"))
            df.Numero_Alteracao = If(CInt(r("NumeroAlteracao")) = 0, "", CStr(r("NumeroAlteracao")))
        End Sub

#End Region

#Region "Reads"

        ''' <summary>Full-time hours and the hours on each funding source of the person's latest service-time record up to the year.</summary>
        Friend Function DaHorario(FK_Pessoal As Integer, Ano As Integer) As Double()
            ' Records with no start date count for every year. MySQL's descending order puts NULLs
            ' last, so a dated record up to the year wins over an undated one. Among equal dates,
            ' the highest key wins.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Horario_Completo, Horario_FF111, Horario_FF123, Horario_FF242 FROM PessoalTempoServico WHERE IDFuncionario = @pk " &
                           "AND (DataInicio IS NULL OR YEAR(DataInicio) <= @ano) ORDER BY DataInicio DESC, PK_PessoalTempoServico DESC LIMIT 1", SQL.Parameter("pk", FK_Pessoal), SQL.Parameter("ano", Ano))
            ' No record gives all zeros, which CalculaVencimentoHorario turns into the full
            ' monthly pay.
            If dt.Rows.Count = 0 Then Return {0.0, 0.0, 0.0, 0.0}
            Dim r = dt.Rows(0)
            Return {Numero(r(0)), Numero(r(1)), Numero(r(2)), Numero(r(3))}
        End Function

        ''' <summary>The bond's name (Me_Acesso) as the school's region names it: a school of the Azores (DRE 6) or Madeira (7) by the islands' name, any other as the mainland.</summary>
        Friend Function DaNomeVinculo(FK_Vinculo As Integer, IDEscola As Integer) As String
            ' The island name falls back to the mainland name when it is NULL. A school that is
            ' not found counts as DRE 0, and so as mainland.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT IF(COALESCE((SELECT Fk_Dre FROM Escola WHERE PK_Escola = @e), 0) IN (6, 7), COALESCE(VinculoIlhas, VinculoContinente), VinculoContinente) FROM Me_Acesso WHERE Pk_Me_Acesso = @v",
                           SQL.Parameter("v", FK_Vinculo), SQL.Parameter("e", IDEscola))
            Return If(dt.Rows.Count = 0, "", Texto(dt.Rows(0)(0)))
        End Function

        ''' <summary>The allowance rubric of a type for teaching or non-teaching staff.</summary>
        Public Function DaRubrica(TipoAbono As Integer, Docente As Boolean) As DTOVencimentoAbono
            ' Only month rubrics, not retroactive ones, are taken. MySQL's descending order puts
            ' NULL last, so a rubric for the given kind of staff wins over one for both kinds.
            ' Ties go to the lowest key.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM TabelaRubrica WHERE TipoAbono = @tipo AND (Docente = @doc OR Docente IS NULL) AND COALESCE(Retroactivo, 0) = 0 ORDER BY Docente DESC, Pk_TabelaRubrica LIMIT 1",
                           SQL.Parameter("tipo", TipoAbono), SQL.Parameter("doc", Docente))
            If dt.Rows.Count = 0 Then Return Nothing
            Dim r = dt.Rows(0)
            Return New DTOVencimentoAbono With {.FK_Abono = CInt(r("Pk_TabelaRubrica")), .Tipo_Abono = TipoAbono, .Codigo_Abono = Texto(r("CodigoInterno")),
                                                .Classificacao_Economica = Texto(r("ClassificacaoEconomica")), .Nome_Abono = Texto(r("Designacao"))}
        End Function

        ''' <summary>A deduction line (value 0) for a deduction of the Descontos table; Nothing when there is none.</summary>
        Public Function DaDesconto(FK_Desconto As Integer) As DTOVencimentoDesconto
            ' The value and the person's record are not read here; the line gets its values from
            ' the calculations.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos WHERE PK_Desconto = @pk", SQL.Parameter("pk", FK_Desconto))
            If dt.Rows.Count = 0 Then Return Nothing
            Return DescontoDaLinha(dt.Rows(0))
        End Function

        Private Function DaDescontoPorTipo(Tipo As Integer) As DTOVencimentoDesconto
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos WHERE Tipo = @tipo ORDER BY PK_Desconto LIMIT 1", SQL.Parameter("tipo", Tipo))
            If dt.Rows.Count = 0 Then Return Nothing
            Return DescontoDaLinha(dt.Rows(0))
        End Function

        Friend Shared Function DescontoDaLinha(r As DataRow) As DTOVencimentoDesconto
            Dim tipo = Inteiro(r("Tipo"))
            ' A Tipo of 0 or NULL falls back to the TipoDesconto text when that is numeric; for
            ' example, "5" gives the IRS type. Otherwise the type stays 0, and RecalculaDescontos
            ' handles the line through CalculaDesconto_Geral.
            If tipo = 0 AndAlso IsNumeric(Texto(r("TipoDesconto"))) Then tipo = CInt(Texto(r("TipoDesconto")))
            Return New DTOVencimentoDesconto With {.FK_Desconto = CInt(r("PK_Desconto")), .Tipo_Desconto = tipo, .Abreviatura_Desconto = Texto(r("Desconto")), .Nome_Desconto = Texto(r("Descricao"))}
        End Function

        Friend Shared Function EDocente(valor As Object) As Boolean
            ' Anything not in the list below, such as an N or a blank, counts as non-teaching. A
            ' Boolean True arrives as "TRUE" after CStr and ToUpper.
            If IsDBNull(valor) OrElse valor Is Nothing Then Return False
            Dim s = CStr(valor).Trim().ToUpper()
            Return s = "S" OrElse s = "1" OrElse s = "TRUE" OrElse s = "D" OrElse s = "DOCENTE" OrElse s = "SIM"
        End Function

        ''' <summary>
        ''' These helpers turn DBNull and Nothing into "", 0 or 0.0. Any other value goes through
        ''' CStr, CInt or CDbl, which throw when it cannot be converted.
        ''' </summary>
        Friend Shared Function Texto(v As Object) As String
            Return If(IsDBNull(v) OrElse v Is Nothing, "", CStr(v))
        End Function

        Friend Shared Function Inteiro(v As Object) As Integer
            Return If(IsDBNull(v) OrElse v Is Nothing, 0, CInt(v))
        End Function

        Friend Shared Function Numero(v As Object) As Double
            Return If(IsDBNull(v) OrElse v Is Nothing, 0, CDbl(v))
        End Function

#End Region

    End Class

End Namespace
