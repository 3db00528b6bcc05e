Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosService

        Private Shared ReadOnly NomesMeses As String() = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}

        ''' <summary>The funding source 242 (own revenue).</summary>
        Public Shared Function GetFF242(Ano As Integer) As String
            Return 242
        End Function

        ''' <summary>The calendar month of a payroll month: months 1-12 are themselves; an additional month (21, 31, 41 for January ... ) is its last digit's month.</summary>
        Public Shared Function GetMesNormalDoMesAdicional(Mes As Integer) As Integer
            If Mes <= 12 Then Return Mes
            Return (Mes - 1) Mod 10 + 1
        End Function

        ''' <summary>True from June 2014, when the IRS withholding editor of the new model applies.</summary>
        Public Shared Function checkIRSAposJunho2014(Ano As Integer, Mes As Integer) As Boolean
            Return Ano > 2014 OrElse (Ano = 2014 AndAlso GetMesNormalDoMesAdicional(Mes) >= 6)
        End Function

        ''' <summary>The month's name ("Março"); an additional month is "Março (Adicional)". Abreviado gives the first three letters, Maiusculas upper case.</summary>
        Public Function DaNomeMesVencimento(Mes As Integer, Abreviado As Boolean, Maiusculas As Boolean) As String
            Dim normal = GetMesNormalDoMesAdicional(Mes)
            If normal < 1 OrElse normal > 12 Then Return ""
            Dim nome = NomesMeses(normal - 1)
            If Abreviado Then nome = nome.Substring(0, 3)
            If Mes > 12 Then nome &= " (Adicional)"
            Return If(Maiusculas, nome.ToUpper(), nome)
        End Function

        ''' <summary>The years the school has payroll months in, latest first.</summary>
        Public Function DaListaAnosParaFazerVencimento(IDEscola As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Ano FROM VencimentosMeses WHERE Fk_Escola = @escola ORDER BY Ano DESC", SQL.Parameter("escola", IDEscola)) _
                .Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Ano"))).ToList()
        End Function

        ''' <summary>
        ''' The payroll months of a year with their names: the school's months of the year up to the
        ''' active one, and any month the person has a saved salary in.
        ''' </summary>
        Public Function DaListaMesesParaFazerVencimento(IDEscola As Integer, Ano As Integer, Optional MesActivo As Integer = 0, Optional FK_Pessoal As Integer = 0) As Dictionary(Of Integer, String)
            Dim anoActivo = DaAnoActivoVencimento(IDEscola)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Mes FROM VencimentosMeses WHERE Fk_Escola = @escola AND Ano = @ano UNION " &
                           "SELECT Mes FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano AND FK_Pessoal = @pessoa ORDER BY Mes",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("pessoa", FK_Pessoal))
            Dim lista As New Dictionary(Of Integer, String)
            For Each r As DataRow In dt.Rows
                Dim mes = CInt(r("Mes"))
                If MesActivo > 0 AndAlso Ano = anoActivo AndAlso GetMesNormalDoMesAdicional(mes) > GetMesNormalDoMesAdicional(MesActivo) Then Continue For
                If Not lista.ContainsKey(mes) Then lista.Add(mes, DaNomeMesVencimento(mes, False, False))
            Next
            Return lista
        End Function

        ''' <summary>A month before the school's active payroll month is closed: its salaries can be seen but not changed.</summary>
        Public Function VerificaAnoMesBloqueado(IDEscola As Integer, Ano As Integer, Mes As Integer) As Boolean
            Dim anoActivo = DaAnoActivoVencimento(IDEscola), mesActivo = DaMesActivoVencimento(IDEscola)
            If anoActivo = 0 Then Return False
            Return Ano < anoActivo OrElse (Ano = anoActivo AndAlso GetMesNormalDoMesAdicional(Mes) < GetMesNormalDoMesAdicional(mesActivo))
        End Function

        ''' <summary>The key of the person's saved salary of a month and funding source; 0 when there is none.</summary>
        Public Function DaPKVencimento(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes AND FonteFinanciamento = @ff",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>True when the person has a saved salary of the month (of the funding source, when one is given).</summary>
        Public Function CheckVencimentoJaProcessado(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, Optional FonteFinanc As Integer = 0) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes AND (@ff = 0 OR FonteFinanciamento = @ff)",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
            Return CInt(dt.Rows(0)(0)) > 0
        End Function

        ''' <summary>The funding source of the person's saved salary of the month (the first when there are several); FF 111 when none is saved.</summary>
        Public Function DaFonteFinancGravadaVencimento(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer) As Integer
            Dim l = DaListaFFinancVencFuncionarioDoMes(IDEscola, FK_Pessoal, Ano, Mes)
            Return If(l.Count = 0, GLOBAL_.FFService.GetFF_111(Ano, ""), l(0))
        End Function

        ''' <summary>The funding sources of the person's saved salaries of the month.</summary>
        Public Function DaListaFFinancVencFuncionarioDoMes(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT FonteFinanciamento FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes ORDER BY PK_Vencimento",
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes)) _
                .Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>The value or percentage the person's record gives for a deduction still in force in the month, else the deduction's own rate (Descontos.Taxa, as the salary takes it); 0 when the record has no such deduction.</summary>
        Public Function DaValorDoDescontoFuncionario(FK_Pessoal As Integer, FK_Desconto As Integer, Ano As Integer, Mes As Integer) As Double
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(NULLIF(pd.Valor_Percentagem, 0), d.Taxa) FROM PessoalDescontos pd LEFT JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto WHERE pd.IDFuncionario = @pessoa AND pd.FK_Desconto = @desc AND (pd.Data_Limite IS NULL OR pd.Data_Limite >= @inicio) ORDER BY pd.Pk_PessoalDescontos LIMIT 1",
                           SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("desc", FK_Desconto), SQL.Parameter("inicio", New Date(Ano, GetMesNormalDoMesAdicional(Mes), 1)))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Numero(dt.Rows(0)(0)))
        End Function

        ''' <summary>The key of the ADM deduction (Descontos.Desconto ADM, as PE101 relates it); 0 when the table has none.</summary>
        Public Function DaIDDescontoADM() As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Desconto FROM Descontos WHERE Desconto = @d ORDER BY PK_Desconto LIMIT 1", SQL.Parameter("d", "ADM"))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>Gives the person's deduction (FK_Desconto) its beneficiary number; none when the person has no such deduction.</summary>
        Public Sub ActualizaNumeroDescontoFuncionario(FK_Pessoal As Integer, FK_Desconto As Integer, Numero As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos SET NumBeneficiario = @n WHERE IDFuncionario = @p AND FK_Desconto = @d", SQL.Parameter("n", Numero), SQL.Parameter("p", FK_Pessoal), SQL.Parameter("d", FK_Desconto))
        End Sub

        ''' <summary>Every deduction of the Descontos table as a deduction line of value 0.</summary>
        Public Function DaListaTodosDescontos(EscolaMultiMoeda As Boolean) As List(Of DTOVencimentoDesconto)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos ORDER BY PK_Desconto", SQL.EmptyParam).Rows.Cast(Of DataRow)().Select(Function(r) VencimentosService.DescontoDaLinha(r)).ToList()
        End Function

        ''' <summary>The change history of the person's salary of a month and funding source, latest first.</summary>
        Public Function DaListaVencimentosLOG(FKVencimento As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer) As List(Of DTOVencimentoLog)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM VencimentosLOG WHERE FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes AND (@ff = 0 OR FonteFinanciamento = @ff) ORDER BY DataLog DESC, PK_VencimentosLOG DESC",
                         SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc)).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTOVencimentoLog With {.Tipo_Log = CStr(r("TipoLog")), .Data_Log = CDate(r("DataLog")).ToString("dd-MM-yyyy HH:mm:ss"),
                                                              .Nome_Utilizador = VencimentosService.Texto(r("Utilizador")), .Endereco_IP = VencimentosService.Texto(r("EnderecoIP")),
                                                              .Venc_BaseAnterior = VencimentosService.Numero(r("VencBaseAnterior")), .Venc_BaseActual = VencimentosService.Numero(r("VencBaseActual")),
                                                              .Abonos_Anterior = VencimentosService.Numero(r("AbonosAnterior")), .Abonos_Actual = VencimentosService.Numero(r("AbonosActual")),
                                                              .Descontos_Anterior = VencimentosService.Numero(r("DescontosAnterior")), .Descontos_Actual = VencimentosService.Numero(r("DescontosActual")),
                                                              .Receber_Anterior = VencimentosService.Numero(r("ReceberAnterior")), .Receber_Actual = VencimentosService.Numero(r("ReceberActual")),
                                                              ._GravouSemRecalcDescontos = VencimentosService.Inteiro(r("GravouSemRecalcDescontos")) <> 0}).ToList()
        End Function

        ''' <summary>The key of the allowance rubric with an internal code (TabelaRubrica.CodigoInterno); 0 when there is none.</summary>
        Public Function DaIDRubricaPeloCodigoInterno(CodigoInterno As String) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE CodigoInterno = @codigo LIMIT 1", SQL.Parameter("codigo", CodigoInterno))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The key of a saved salary's allowance line of a rubric; 0 when there is none.</summary>
        Public Function DaPKVencimentoAbono(FK_Abono As Integer, FK_Vencimento As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_VencimentoAbonos FROM VencimentosAbonos WHERE FK_Abono = @abono AND FK_Vencimento = @venc LIMIT 1",
                           SQL.Parameter("abono", FK_Abono), SQL.Parameter("venc", FK_Vencimento))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>True from June 2023, when retroactive IRS follows the tables of that date.</summary>
        Public Shared Function checkIRSAposJunho2023(Ano As Integer, Mes As Integer) As Boolean
            Return Ano > 2023 OrElse (Ano = 2023 AndAlso GetMesNormalDoMesAdicional(Mes) >= 6)
        End Function

        ''' <summary>A value less the salary-reduction rate (0.035 takes 3.5%), to the cent.</summary>
        Public Function AplicaTaxaAValor(Valor As Double, Taxa As Double) As Double
            Return GLOBAL_.UtilService.Arredonda(Valor * (1 - Taxa), 2)
        End Function

        ''' <summary>The salary-reduction rate of a month's pay (see VencimentosService.TaxaReducao).</summary>
        Public Function CalculaValorPercentagemReducaoSalarial(Valor As Double, Ano As Integer, Mes As Integer) As Double
            Return VencimentosService.TaxaReducao(Valor, Ano)
        End Function

        ''' <summary>A holiday or Christmas subsidy's base with the salary-reduction rate of its value applied.</summary>
        Public Function CalculaValorSFN_ComDesconto(Valor As Double, OutrosRendimentos As Double, Ano As Integer, Mes As Integer, Taxa As Object) As Double
            Dim t = If(Taxa Is Nothing, VencimentosService.TaxaReducao(Valor + OutrosRendimentos, Ano), CDbl(Taxa))
            Return AplicaTaxaAValor(Valor, t)
        End Function

        ''' <summary>
        ''' The pay an absence takes from the base pay: a day is the monthly pay over DiasMes, and a
        ''' lesson/hour is the hourly pay (monthly pay x 12 / (52 x full-time weekly hours)).
        ''' </summary>
        Public Function CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(TipoFalta As Integer, DiasMes As Integer, VencimentoHorario As Double, Dias As Double, Tempos As Double,
                                                                             HorarioCompleto As Double, Docente As Boolean, Ano As Integer, Mes As Integer) As Double
            Dim valor = VencimentoHorario / If(DiasMes > 0, DiasMes, 30) * Dias
            If HorarioCompleto > 0 Then valor += VencimentoHorario * 12 / (52 * HorarioCompleto) * Tempos
            Return GLOBAL_.UtilService.Arredonda(valor, 2)
        End Function

        ''' <summary>The parental-leave subsidy of a run of days: the day's pay times the days, and the part the rate pays.</summary>
        Public Function CalculaValorLinhaFaltasParentalidade(PK As Integer, FKVencimentoParentalidade As Integer, TipoSubsidio As Integer, NumeroDias As Double,
                                                             ValorVencimento As Double, TaxaSubsidio As Double, VencimentoBase As Double) As DTOParentalidadeDias
            Dim bruto = GLOBAL_.UtilService.Arredonda(VencimentoBase / 30 * NumeroDias, 2)
            Return New DTOParentalidadeDias(PK, FKVencimentoParentalidade, TipoSubsidio, NumeroDias, bruto, ValorVencimento, TaxaSubsidio, GLOBAL_.UtilService.Arredonda(bruto * TaxaSubsidio, 2))
        End Function

        ''' <summary>Full-time weekly hours for overtime (TabGerais); 35, the public service's normal weekly period, when none is set.</summary>
        Public Function DaHorasHorario_HorasExtra(Ano As Integer, Docente As Boolean) As Double
            Dim v = ValorAnoQualquerEscola(Ano, If(Docente, "Horario_Docente", "HorarioNaoDocente"))
            Return If(v > 0, v, 35)
        End Function

        Private Shared Function ValorAnoQualquerEscola(Ano As Integer, Coluna As String) As Double
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Coluna & " FROM TabelaDadosGeraisVencimentos WHERE Ano <= @ano AND " & Coluna & " IS NOT NULL ORDER BY Ano DESC LIMIT 1", SQL.Parameter("ano", Ano))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Numero(dt.Rows(0)(0)))
        End Function

        ''' <summary>The pay of pay position 100 of a year (TabGerais; else the pay position table), which pay positions and overtime are reckoned from.</summary>
        Public Function DaIndice100Vencimentos(Ano As Integer, Docente As Boolean) As Double
            Dim v = ValorAnoQualquerEscola(Ano, If(Docente, "Indice100_Docentes", "Indice100_NDocentes"))
            Return If(v > 0, v, New VencimentosService().DaVencimentoBaseIndice(Ano, Docente, 100))
        End Function

        Public Function DaIndice100HorasExtras(Ano As Integer, Docente As Boolean) As Double
            Dim v = ValorAnoQualquerEscola(Ano, "Indice100_HorasExtras")
            Return If(v > 0, v, DaIndice100Vencimentos(Ano, Docente))
        End Function

        ''' <summary>The retroactive (earlier years) rubric of an allowance: by its code when given, else the first retroactive rubric of the type.</summary>
        Public Function DaIDRubricaRetroactivoAnosAnteriores(TipoAbono As Integer, CodigoRubrica As String, Docente As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE (CodigoInterno = @codigo OR (@codigo = '' AND TipoAbono = @tipo AND Retroactivo = 1 AND (Docente = @doc OR Docente IS NULL))) ORDER BY Pk_TabelaRubrica LIMIT 1",
                           SQL.Parameter("codigo", If(CodigoRubrica, "")), SQL.Parameter("tipo", TipoAbono), SQL.Parameter("doc", Docente))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The years the person has saved salaries in, latest first.</summary>
        Public Function DaListaAnosParaConsultarVencimento(IDEscola As Integer, FK_Pessoal As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Ano FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa ORDER BY Ano DESC",
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>The months of a year the person has saved salaries in, with their names.</summary>
        Public Function DaListaMesesParaConsultarVencimento(IDEscola As Integer, Ano As Integer, FK_Pessoal As Integer) As Dictionary(Of Integer, String)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Mes FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano ORDER BY Mes",
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano)).Rows.Cast(Of DataRow)() _
                .ToDictionary(Function(r) CInt(r(0)), Function(r) DaNomeMesVencimento(CInt(r(0)), False, False))
        End Function

        ''' <summary>The staff with a saved salary of the month.</summary>
        Public Function DaListaFuncionariosComVencimentoProcessado(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT FK_Pessoal FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano AND Mes = @mes",
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>The staff with a saved salary in the year, as staff-list lines by process number, active or not as the salary list has them.</summary>
        Public Function DaListaFuncionariosComVencimentoProcessado(IDEscola As Integer, Ano As Integer) As List(Of DALDTOs.DTOListaPessoal)
            Dim ativos = New PessoalService().DaListaPessoal_Vencimentos(True, 0, Nothing, Ano, 0).Select(Function(l) l.PK_Pessoal).ToList()
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT p.PK_Pessoal, p.Numproc, p.Nome, p.Docente FROM Pessoal p JOIN Vencimentos v ON v.FK_Pessoal = p.PK_Pessoal " &
                         "WHERE v.FK_Escola = @escola AND v.Ano = @ano ORDER BY p.Numproc, p.Nome", SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano)).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DALDTOs.DTOListaPessoal With {.PK_Pessoal = CInt(r(0)), .NumProcesso = VencimentosService.Inteiro(r(1)), .Nome = VencimentosService.Texto(r(2)),
                                                                       .Docente = If(VencimentosService.EDocente(r(3)), "S", "N"), ._FuncionarioAtivo = ativos.Contains(CInt(r(0)))}).ToList()
        End Function

        ''' <summary>The staff whose service at the school starts after the month (their first service-time record begins later).</summary>
        Public Function GetListaFuncionariosComEntradaEscolaMaiorVencimento(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of Integer)
            Dim fimMes = New Date(Ano, GetMesNormalDoMesAdicional(Mes), 1).AddMonths(1)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT IDFuncionario FROM PessoalTempoServico WHERE IDFuncionario IS NOT NULL GROUP BY IDFuncionario HAVING MIN(DataInicio) >= @fim",
                         SQL.Parameter("fim", fimMes)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>The months of a parental leave, from its first month up to the salary's, each with no value yet.</summary>
        Public Function DaListaMesesValores_Parentalidade(FK_Pessoal As Integer, PKVencimentoParentalidade As Integer, MesVencimento As Integer, MesInicio As Integer, Ano As Integer) As List(Of DTOParentalidadeMeses)
            Dim lista As New List(Of DTOParentalidadeMeses)
            For m = Math.Max(1, MesInicio) To GetMesNormalDoMesAdicional(MesVencimento)
                lista.Add(New DTOParentalidadeMeses(0, PKVencimentoParentalidade, m, DaNomeMesVencimento(m, False, False), 0, 0))
            Next
            Return lista
        End Function

        ''' <summary>The rate (percent) of a deduction of the Descontos table.</summary>
        Public Function DaTaxaDescontoDoDesconto(FK_Desconto As Integer) As Double
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Taxa FROM Descontos WHERE PK_Desconto = @pk", SQL.Parameter("pk", FK_Desconto))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Numero(dt.Rows(0)(0)))
        End Function

        ''' <summary>The IRS rate of the person's table for a month's taxable pay.</summary>
        Public Function DaTaxaIRSFuncionario(FK_Pessoal As Integer, Pensionista As Boolean, Ano As Integer, Valor As Double) As Double
            Return TabelasIRSService.RetencaoDaPessoa(FK_Pessoal, Ano, Valor).Taxa
        End Function

        Private Function ValorAno(IDEscola As Integer, Ano As Integer, Coluna As String) As Double
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Coluna & " FROM TabelaDadosGeraisVencimentos WHERE Fk_Escola = @escola AND Ano <= @ano ORDER BY Ano DESC LIMIT 1",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Numero(dt.Rows(0)(0)))
        End Function

        ''' <summary>The school's cash-handling allowance per day in the year.</summary>
        Public Function DaValorDiaAbonoFalhas(IDEscola As Integer, Ano As Integer) As Double
            Return ValorAno(IDEscola, Ano, "Valor_AbonoFalhas")
        End Function

        ''' <summary>
        ''' The most a month's cash-handling allowance may come to in the year, in euros: the year holds no such amount (Tabelas Gerais'
        ''' "Abono Falhas (Isento Tributação)" is a percentage), so none caps the days times the day value.
        ''' </summary>
        Public Function GetMaxValorParaAbonoFalhas(Ano As Integer) As Double
            Return Double.MaxValue
        End Function

        ''' <summary>The school's meal allowance per day in the year; a multi-currency school gets the same day value for its other currency.</summary>
        Public Function DaValorSubsidioRefeicao(IDEscola As Integer, Ano As Integer, Mes As Integer, ByRef ValorDiaMultiMoeda As Double, EscolaMultiMoeda As Boolean) As Double
            Dim v = ValorAno(IDEscola, Ano, "Subsidio_Refeicao")
            ValorDiaMultiMoeda = If(EscolaMultiMoeda, v, 0)
            Return v
        End Function

        ''' <summary>The days of compensation a contract's length gives: DiasUmAno days for each full year, in proportion for the rest.</summary>
        Public Function GetValorDiasCessacaoFuncoes(NumDiasContrato As Integer, DiasUmAno As Double) As Double
            Return GLOBAL_.UtilService.Arredonda(NumDiasContrato / 365.0 * DiasUmAno, 2)
        End Function

        ''' <summary>The termination compensation: the month's pay over 30 for each day of compensation.</summary>
        Public Function GetValorTotalFormulaCessacaoFuncoes(TotalDiasContrato As Double, NumDias As Integer, RemuneracaoMes As Double, Ano As Integer, DiasUmAno As Integer) As Double
            Return GLOBAL_.UtilService.Arredonda(RemuneracaoMes / 30 * TotalDiasContrato, 2)
        End Function

        ''' <summary>Makes a year and month the school's active payroll month (the others stop being active).</summary>
        Public Sub GravaMesActivoVencimento(IDEscola As Integer, Ano As Integer, Mes As Integer)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosMeses SET Activo = 0 WHERE Fk_Escola = @escola;" &
                  "INSERT INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (@escola, @ano, @mes, 1) ON DUPLICATE KEY UPDATE Activo = 1",
                  SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
        End Sub

    End Class

End Namespace
