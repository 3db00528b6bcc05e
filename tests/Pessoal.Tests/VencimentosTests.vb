Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

''' <summary>Payroll: a month's salary computed, saved, reopened and deleted through the calls TabVencimento makes; the rules it rests on.</summary>
Public Class VencimentosTests

    ''' <summary>
    ''' These are the school, person and year keys of the tests that call Prepara. Every reset
    ''' deletes by these keys, so real rows must not share them.
    ''' </summary>
    Private Const Escola As Integer = 9501
    Private Const Pessoa As Integer = 95001
    ''' <summary>
    ''' The year is used only here, so the index, IRS and general tables that Prepara rewrites for
    ''' it belong to these tests alone.
    ''' </summary>
    Private Const Ano As Integer = 2091

    ''' <summary>
    ''' Clears every row the payroll tests leave for the person and year. The abono and desconto
    ''' lines go first, then the salaries, logs, deductions, service time and the person, and then
    ''' the year's index, IRS and school rows. It then inserts a teacher at position 167 (1800) with
    ''' 20 of 22 hours on FF 111, three brackets of IRS table 1, and deductions 1, 5 and 21. Indice
    ''' can point the person at another position, though only 167 has a value.
    ''' </summary>
    Private Shared Sub Prepara(Optional Indice As Integer = 167)
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM Vencimentos WHERE FK_Pessoal = @p; DELETE FROM VencimentosLOG WHERE FK_Pessoal = @p;" &
            "DELETE FROM PessoalDescontos WHERE IDFuncionario = @p; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p;" &
            "DELETE FROM TabelaIndices WHERE Ano = @ano; DELETE FROM TabelaDadosGeraisVencimentos WHERE Fk_Escola = @e; DELETE FROM TabelaIRS WHERE Ano = @ano; DELETE FROM Descontos WHERE PK_Desconto = 9590;" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Docente, Vinculo, Indice, TotalDependentes, TitularesIRS) VALUES (@p, 'Maria Teste', 'S', 1, @ind, 0, 2);" &
            "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (@p, '2090-09-01', 22, 20);" &
            "INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (@ano, 1, 167, 1800);" &
            "INSERT INTO TabelaIRS (Ano, Tabela, Limite, Taxa, ParcelaAbater, ParcelaDependente) VALUES (@ano, 1, 900, 0, 0, 0), (@ano, 1, 2000, 22, 200, 20), (@ano, 1, 999999, 35, 450, 20);" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, 1), (@p, 5), (@p, 21);",
            SQL.Parameter("p", Pessoa), SQL.Parameter("ano", Ano), SQL.Parameter("ind", Indice), SQL.Parameter("e", Escola))
    End Sub

    ''' <summary>
    ''' One call of DaVencimentoFuncionario with the FF 111 key from FFService. A Horario of −1
    ''' keeps the person's own weekly hours, as the 20 in the first test shows. FKGravado passes the
    ''' key of a saved salary to be recomputed.
    ''' </summary>
    Private Shared Function Calcula(Mes As Integer, Optional Horario As Double = -1.0, Optional FKGravado As Integer = 0) As DTOVencimento
        Return New VencimentosService().DaVencimentoFuncionario(Escola, Pessoa, Ano, Mes, FFService.GetFF_111(Ano, ""), Nothing, Horario, True, "PROCESSAMENTO NORMAL",
                                                                FKGravado, "127.0.0.1", False, -1, False, Nothing, "600000000", False)
    End Function

    ''' <summary>TabVencimento: the month's salary is computed, saved (GravaDados), reopened with the same figures and deleted (btnApagar).</summary>
    <Fact>
    Public Sub Vencimento_CalculaGravaReabreApaga()
        Prepara()
        Dim util As New UtilVencimentosService
        Dim v = Calcula(3)
        Dim df = v.Vencimentos_DadosFunc
        ' A computed salary that is not yet saved has key 0 and an empty processing date.
        Assert.Equal(0, df.PK_Vencimento)
        Assert.Equal("", df.Data_Processado)
        Assert.Equal(1800.0, df.Vencimentos_Base)
        Assert.Equal(20.0, df.Horario_Semanal)
        ' The base is scaled by the hours: 1800 × 20 / 22 = 1636.36.
        Assert.Equal(1636.36, df.Vencimento_Horario)
        ' Picks the single deduction of a type. Single throws if that type is missing or repeated.
        Dim valor = Function(tipo As Integer) v.Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = tipo).Valor_Desconto
        ' 57.27 is 3.5 % of 1636.36 and 180 is 11 % of it, both rounded. 160 comes from the
        ' bracket up to 2000: 1636.36 × 22 % − 200.
        Assert.Equal(57.27, valor(3))
        Assert.Equal(180.0, valor(12))
        Assert.Equal(160.0, valor(5))
        Assert.Equal(1636.36, df.Total_Abonos)
        ' 57.27 + 180 + 160 = 397.27, which leaves 1636.36 − 397.27 = 1239.09 to receive.
        Assert.Equal(397.27, df.Total_Descontos)
        Assert.Equal(1239.09, df.Total_Receber)
        ' Nothing is saved yet, so the month does not count as processed.
        Assert.False(util.CheckVencimentoJaProcessado(Escola, Pessoa, Ano, 3))

        v.Vencimentos_DadosFunc.Observacoes_Vencimento = "Março"
        ' GravaVencimento returns the new key. The check and the key lookup below find it by
        ' school, person, year, month and 111.
        Dim pk = New VencimentosService().GravaVencimento(v, Escola, Ano, 3, 111, 190, "admin", "127.0.0.1")
        Assert.True(pk > 0)
        Assert.True(util.CheckVencimentoJaProcessado(Escola, Pessoa, Ano, 3, 111))
        Assert.Equal(pk, util.DaPKVencimento(Escola, Pessoa, Ano, 3, 111))

        ' Computing the month again now reads the saved salary: its key, date, notes and figures
        ' come back. Numero_Alteracao is still empty after the first save.
        Dim lido = Calcula(3)
        Assert.Equal(pk, lido.Vencimentos_DadosFunc.PK_Vencimento)
        Assert.NotEqual("", lido.Vencimentos_DadosFunc.Data_Processado)
        Assert.Equal("", lido.Vencimentos_DadosFunc.Numero_Alteracao)
        Assert.Equal("Março", lido.Vencimentos_DadosFunc.Observacoes_Vencimento)
        Assert.Equal(1239.09, lido.Vencimentos_DadosFunc.Total_Receber)
        ' Allowance lines worth zero are left out, so only the 1636.36 line is compared.
        Assert.Equal({1636.36}, lido.Vencimentos_Abonos.Select(Function(a) a.Valor_Abono).Where(Function(x) x <> 0))
        Assert.Equal({57.27, 160.0, 180.0}, lido.Vencimentos_Descontos.Select(Function(d) d.Valor_Desconto).OrderBy(Function(x) x))

        ' Saving the reopened salary unchanged still counts as an alteration, numbered "1".
        Call New VencimentosService().GravaVencimento(lido, Escola, Ano, 3, 111, 190, "admin", "127.0.0.1")
        Assert.Equal("1", Calcula(3).Vencimentos_DadosFunc.Numero_Alteracao)

        lido.Vencimentos_DadosFunc.Observacoes_Vencimento = "Alterado"
        ' Dropping the 57.27 deduction and recomputing the totals gives 1636.36 − 340 = 1296.36.
        ' The log records this against the previous 1239.09.
        lido.Vencimentos_Descontos.RemoveAll(Function(d) d.Tipo_Desconto = 3)
        VencimentosService.ActualizaTotais(lido)
        Call New VencimentosService().GravaVencimento(lido, Escola, Ano, 3, 111, 190, "admin", "127.0.0.1")
        ' The log comes newest first, so First is this latest alteration.
        Dim alteracao = util.DaListaVencimentosLOG(0, Pessoa, Ano, 3, 0).First()
        Assert.Equal(1239.09, alteracao.Receber_Anterior)
        Assert.Equal(1296.36, alteracao.Receber_Actual)
        Assert.Equal("2", Calcula(3).Vencimentos_DadosFunc.Numero_Alteracao)

        Call New VencimentosService().ApagaVencimento(pk, "admin", "127.0.0.1")
        Assert.False(util.CheckVencimentoJaProcessado(Escola, Pessoa, Ano, 3))
        ' Deleting leaves the month unprocessed and adds a deletion entry ahead of the two
        ' alterations and the creation.
        Assert.Equal("APAGOU VENCIMENTO,ALTERAÇÃO,ALTERAÇÃO,CRIAÇÃO", String.Join(",", util.DaListaVencimentosLOG(0, Pessoa, Ano, 3, 0).Select(Function(l) l.Tipo_Log)))
    End Sub

    ''' <summary>txtHorario + Enter: new weekly hours recompute the base and every deduction, and the saved key is kept so that the save replaces it.</summary>
    <Fact>
    Public Sub Vencimento_NovoHorarioRecalcula()
        Prepara()
        ' The salary is saved first on the person's 20 hours, so the recomputation below has a key
        ' to keep.
        Dim pk = New VencimentosService().GravaVencimento(Calcula(4), Escola, Ano, 4, 111, 190, "admin", "")
        ' At 22 hours the base is the full 1800. SS at 11 % gives 198, and IRS gives 1800 × 22 % −
        ' 200 = 196.
        Dim v = Calcula(4, 22.0, pk)
        Assert.Equal(pk, v.Vencimentos_DadosFunc.PK_Vencimento)
        Assert.Equal(1800.0, v.Vencimentos_DadosFunc.Vencimento_Horario)
        Assert.Equal(198.0, v.Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 12).Valor_Desconto)
        Assert.Equal(196.0, v.Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 5).Valor_Desconto)
    End Sub

    ''' <summary>Other deductions: a fixed value or a percentage of the base from the staff record; one whose end date has passed is not in the salary.</summary>
    <Fact>
    Public Sub Desconto_Geral_ValorPercentagemEDataLimite()
        Prepara()
        ' Deduction 9590 is given to the person as a 1 % percentage ('P').
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Descontos (PK_Desconto, Desconto, Descricao, TipoDesconto, ValorDescontar, Tipo) VALUES (9590, 'SIND', 'Sindicato', '7', 5, 7);" &
              "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, Tipo_ValorPercentagem, Valor_Percentagem) VALUES (@p, 9590, 'P', 1);", SQL.Parameter("p", Pessoa))
        ' 1 % of 1636.36 = 16.36.
        Assert.Equal(16.36, Calcula(5).Vencimentos_Descontos.Single(Function(d) d.FK_Desconto = 9590).Valor_Desconto)
        ' Switched to 'V', 12.5 is taken as the value itself.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos SET Tipo_ValorPercentagem = 'V', Valor_Percentagem = 12.5 WHERE IDFuncionario = @p AND FK_Desconto = 9590", SQL.Parameter("p", Pessoa))
        Assert.Equal(12.5, Calcula(5).Vencimentos_Descontos.Single(Function(d) d.FK_Desconto = 9590).Valor_Desconto)
        ' With an end date at the close of April, April still has the deduction and May does not.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos SET Data_Limite = '2091-04-30' WHERE IDFuncionario = @p AND FK_Desconto = 9590", SQL.Parameter("p", Pessoa))
        Assert.True(Calcula(4).Vencimentos_Descontos.Exists(Function(d) d.FK_Desconto = 9590))
        Assert.False(Calcula(5).Vencimentos_Descontos.Exists(Function(d) d.FK_Desconto = 9590))
    End Sub

    ''' <summary>IRS withholding: the bracket whose limit the pay does not exceed, less the deduction and per dependent, never negative; the table by the person's situation.</summary>
    <Fact>
    Public Sub IRS_TabelaDeRetencao()
        Prepara()
        Dim irs As New TabelasIRSService
        ' 850 falls in the bracket up to 900, at 0 %.
        Assert.Equal(0.0, irs.CalculaRetencao(Ano, 1, 850, 0).Valor_Desconto)
        ' 2000 is at the 2000 limit, so 22 % applies: 440 − 200 = 240. Two dependents take 2 × 20
        ' more, leaving 200.
        Assert.Equal(240.0, irs.CalculaRetencao(Ano, 1, 2000, 0).Valor_Desconto)
        Assert.Equal(200.0, irs.CalculaRetencao(Ano, 1, 2000, 2).Valor_Desconto)
        ' 910 × 22 % − 200 − 20 is negative and comes back as 0.
        Assert.Equal(0.0, irs.CalculaRetencao(Ano, 1, 910, 1).Valor_Desconto)
        ' One cent above 2000 moves into the 35 % bracket.
        Assert.Equal(0.35, irs.CalculaRetencao(Ano, 1, 2000.01, 0).Taxa)
        ' Table 4 has no rows for the year and gives 0.
        Assert.Equal(0.0, irs.CalculaRetencao(Ano, 4, 2000, 0).Valor_Desconto)
        Assert.Equal(3, TabelasIRSService.DaTabela(1, 2))
        Assert.Equal(2, TabelasIRSService.DaTabela(2, 1))
        Assert.Equal(1, TabelasIRSService.DaTabela(0, 0))
        ' With Isento_IRS set, the IRS line stays in the salary but is worth 0.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Isento_IRS = 1 WHERE PK_Pessoal = @p", SQL.Parameter("p", Pessoa))
        Assert.Equal(0.0, Calcula(3).Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 5).Valor_Desconto)
    End Sub

    ''' <summary>Arredonda: a half rounds away from zero, on the decimal value the user sees.</summary>
    <Fact>
    Public Sub Arredonda_MeioAfastaDeZero()
        ' 1.005 as a Double lies just below 1.005, yet it rounds up to 1.01. −2.5 goes to −3, and
        ' a Decimal rounds the same way.
        Assert.Equal(1.01, UtilService.Arredonda(1.005, 2))
        Assert.Equal(-3.0, UtilService.Arredonda(-2.5, 0))
        Assert.Equal(750.3D, UtilService.Arredonda(750.295D, 2))
        ' 0.035 × 100 is not exactly 3.5 as a Double; rounded to five places it gives 3.5.
        Assert.Equal(3.5, UtilService.Arredonda(0.035 * 100, 5))
    End Sub

    ''' <summary>MenuAnoMes: the saved month becomes the school's only active one; an additional month is its calendar month, and a month before the active one is closed.</summary>
    <Fact>
    Public Sub Meses_AdicionalEBloqueado()
        ' Additional month codes map back to their calendar month, 21 to 1 and 28 to 8. A plain
        ' month stays as it is.
        Assert.Equal(1, UtilVencimentosService.GetMesNormalDoMesAdicional(21))
        Assert.Equal(8, UtilVencimentosService.GetMesNormalDoMesAdicional(28))
        Assert.Equal(12, UtilVencimentosService.GetMesNormalDoMesAdicional(12))
        ' Code 31 is named as January with "(Adicional)".
        Assert.Equal("Janeiro (Adicional)", New UtilVencimentosService().DaNomeMesVencimento(31, False, False))
        ' The school's active-month rows are cleared first, so the two saves below are the only
        ' ones.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM VencimentosMeses WHERE Fk_Escola = @e", SQL.Parameter("e", Escola))
        Dim util As New UtilVencimentosService
        ' The later save replaces the earlier as the active month. The month before it is blocked,
        ' but neither the active month nor a month of the next year is.
        util.GravaMesActivoVencimento(Escola, Ano, 3)
        util.GravaMesActivoVencimento(Escola, Ano, 4)
        Assert.Equal(Ano, util.DaAnoActivoVencimento(Escola))
        Assert.Equal(4, util.DaMesActivoVencimento(Escola))
        Assert.True(util.VerificaAnoMesBloqueado(Escola, Ano, 3))
        Assert.False(util.VerificaAnoMesBloqueado(Escola, Ano, 4))
        Assert.False(util.VerificaAnoMesBloqueado(Escola, Ano + 1, 1))
    End Sub

    ''' <summary>CGA: its rate on the base pay and subsidies, not on other allowances; the employer's part beside it.</summary>
    <Fact>
    Public Sub Desconto_CGA_SoSobreBaseESubsidios()
        Prepara()
        ' Only deduction 2 is left on the person, so Single below finds its line.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalDescontos WHERE IDFuncionario = @p; INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, 2)", SQL.Parameter("p", Pessoa))
        ' 22 hours give the full 1800 base.
        Dim v = Calcula(6, 22.0)
        v.Vencimentos_Abonos.Add(New DTOVencimentoAbono With {.Tipo_Abono = VencimentoDTO.TipoAbono.Gratificacoes, .Valor_Abono = 100})
        v.Vencimentos_Abonos.Add(New DTOVencimentoAbono With {.Tipo_Abono = VencimentoDTO.TipoAbono.ColaboradorTerceiros, .Valor_Abono = 900})
        ' RecalculaDescontos recomputes the deduction against the two allowances added by hand.
        Call New VencimentosService().RecalculaDescontos(v)
        Dim cga = v.Vencimentos_Descontos.Single()
        Assert.Equal(297.0, cga.Valor_Desconto)
        Assert.Equal(641.25, cga._ValorDescontoDaEntidade)
        ' Total_Abonos is 1800 + 100 + 900 = 2800, and the net is 2800 − 297 = 2503.
        Assert.Equal(2800.0, v.Vencimentos_DadosFunc.Total_Abonos)
        Assert.Equal(2503.0, v.Vencimentos_DadosFunc.Total_Receber)
    End Sub

    ''' <summary>JVencimentoAutomatico: the ticked staff without a salary of the month get it computed and saved; one already saved is left as it is.</summary>
    <Fact>
    Public Sub ProcessamentoAutomatico_GravaSoOsQueFaltam()
        Prepara()
        ' The person is passed as an anonymous object with PK_Pessoal and Nome, in a list of
        ' Object.
        Dim lista As New List(Of Object) From {New With {.PK_Pessoal = Pessoa, .Nome = "Maria Teste"}}
        ' The count returned is the number of salaries saved. The first run saves one; a second
        ' run for the same month saves none because the salary now exists.
        Assert.Equal(1, New VencimentosService().FazProcessamentoAutomatico(lista, Escola, Ano, 7, Ano, 6, True, "admin", "", False, Nothing, False, False, ""))
        Assert.True(New UtilVencimentosService().CheckVencimentoJaProcessado(Escola, Pessoa, Ano, 7, 111))
        Assert.Equal(0, New VencimentosService().FazProcessamentoAutomatico(lista, Escola, Ano, 7, Ano, 6, True, "admin", "", False, Nothing, False, False, ""))
    End Sub

    ''' <summary>The salary-reduction rate (2011-2014): none below 1500 EUR, 3.5% to 2000 EUR, graduated to 4165 EUR, 10% above, none after 2014.</summary>
    <Fact>
    Public Sub TaxaReducaoSalarial_Escaloes()
        ' Just below 1500 gives no reduction and 2000 gives 3.5 %. 2800 gives 7.071 % after
        ' rounding to five places, above 4165 gives 10 %, and a year after 2014 gives none.
        Assert.Equal(0.0, VencimentosService.TaxaReducao(1499.99, 2013))
        Assert.Equal(0.035, VencimentosService.TaxaReducao(2000, 2013))
        Assert.Equal(0.07071, UtilService.Arredonda(VencimentosService.TaxaReducao(2800, 2013), 5))
        Assert.Equal(0.1, VencimentosService.TaxaReducao(4165.01, 2012))
        Assert.Equal(0.0, VencimentosService.TaxaReducao(3000, 2015))
        ' AplicaTaxaAValor takes the rate off the value: 2000 × (1 − 0.035) = 1930.
        Assert.Equal(1930.0, New UtilVencimentosService().AplicaTaxaAValor(2000, 0.035))
    End Sub

    ''' <summary>MenuIRS_Anual / MenuIRS_AnualFinal: a month's IRS list has each person's taxable pay, IRS, compulsory contributions and ADSE; the year's adds the months up.</summary>
    <Fact>
    Public Sub IRS_ListasMensalEAnual()
        Prepara()
        ' A NIF is set so that the IRS line carries it.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET NumContribuinte = '123456789' WHERE PK_Pessoal = @p", SQL.Parameter("p", Pessoa))
        Dim vs As New VencimentosService
        ' March is saved on 20 hours and April on 22 hours.
        vs.GravaVencimento(Calcula(3), Escola, Ano, 3, 111, 190, "admin", "")
        vs.GravaVencimento(Calcula(4, 22.0), Escola, Ano, 4, 111, 190, "admin", "")
        ' March alone has 1636.36 paid, 160 of IRS, 180 of SS, and the 57.27 deduction as ADSE.
        Dim marco = New IRSService().DaLinhasIRS(Escola, Ano, 3).Single()
        Assert.Equal("123456789", marco.NIF_Funcionario)
        Assert.Equal(1636.36, marco.Rendimentos_Ano)
        Assert.Equal(160.0, marco.Retencao_Ano)
        Assert.Equal(180.0, marco.Contribuicao_Final)
        Assert.Equal(57.27, marco.Contribuicao_ADSE)
        ' Month 0 gives the whole year: 1636.36 + 1800 = 3436.36, 160 + 196 = 356, and 180 + 198 =
        ' 378.
        Dim doAno = New IRSService().DaLinhasIRS(Escola, Ano, 0).Single()
        Assert.Equal(3436.36, doAno.Rendimentos_Ano)
        Assert.Equal(356.0, doAno.Retencao_Ano)
        Assert.Equal(378.0, doAno.Contribuicao_Final)
    End Sub

    ''' <summary>JGuiasAutomaticas: one slip per deduction of the month's saved salaries, worth their sum (the teachers' part under its source), numbered on; a taken number is refused (JGuias).</summary>
    <Fact>
    Public Sub Guias_AutomaticasPorDesconto()
        Prepara()
        ' The school's slips are cleared, so numbering starts fresh.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GuiasDescontoVencimento WHERE Fk_Escola = @e", SQL.Parameter("e", Escola))
        Call New VencimentosService().GravaVencimento(Calcula(3), Escola, Ano, 3, 111, 190, "admin", "")
        Dim folhas As New UtilVencimentosFolhas
        ' With no slips, the number returned is 1.
        Assert.Equal(1, folhas.DaUltimoNumeroGuia(Escola, Ano, 111))
        ' Slips are created from number 7 here. They come out as 7, 8 and 9 for deductions 1, 5
        ' and 21, at 57.27, 160 and 180.
        folhas.CriaGuiasDescontoVencimentosAutomaticas(Escola, Ano, 3, New List(Of Integer) From {111}, #2091-03-23#, 7, "")
        Dim guias = folhas.DaGuiasDescontosVencimentos(Escola, Ano, 3, 111)
        ' Values are joined in the invariant culture, so the decimal mark does not depend on the
        ' machine.
        Assert.Equal("7:1:57.27,8:5:160,9:21:180", String.Join(",", guias.Select(Function(g) g.Numero_Guia & ":" & g.FK_Desconto & ":" & g.Valor_Guia.ToString(System.Globalization.CultureInfo.InvariantCulture))))
        Assert.Equal("23-03-2091", guias(0).Data_Guia)
        ' The first slip has its whole 57.27 in _FF111ValorD and nothing in _FF111ValorND.
        Assert.Equal((57.27, 0.0), (guias(0)._FF111ValorD, guias(0)._FF111ValorND))
        ' After numbers 7 to 9, the number returned is 10.
        Assert.Equal(10, folhas.DaUltimoNumeroGuia(Escola, Ano, 111))
        ' Number 8 counts as taken for a new slip (key 0), but not when the slip checked is the
        ' one that holds it.
        Assert.True(folhas.VerificaNumeroGuiaJaExiste(0, Escola, Ano, 111, 8))
        Assert.False(folhas.VerificaNumeroGuiaJaExiste(guias(1).PK_GuiaDescontoVencimento, Escola, Ano, 111, 8))
    End Sub

    ''' <summary>TabGerais: the year's general values saved are what the editors read (meal allowance per day, position 100, overtime hours; 35 hours when none are set).</summary>
    <Fact>
    Public Sub TabelaGeral_ValoresDoAno()
        ' Rows from the test year on are deleted, so a year five ahead has no hours set and gives
        ' the default 35.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM TabelaDadosGeraisVencimentos WHERE Ano >= @ano", SQL.Parameter("ano", Ano))
        Dim util As New UtilVencimentosService
        Assert.Equal(35.0, util.DaHorasHorario_HorasExtra(Ano + 5, False))
        ' The values are saved for Escola + 1 only, apart from the school Prepara uses.
        Call New TabelasGeraisService().GravaDadosGeraisVencimentos(Escola + 1, Ano, New DTOTabelaDadosGeraisVenc With {.Subsidio_Refeicao = 6.15, .Indice100_Docentes = 1234.5, ._HorarioNaoDocente = 40}, "")
        Dim md As Double
        ' Read for January of the following year, the meal allowance is still the 6.15 saved for
        ' the test year.
        Assert.Equal(6.15, util.DaValorSubsidioRefeicao(Escola + 1, Ano + 1, 1, md, False))
        ' The position-100 value is read by year with True. The overtime hours, read by year with
        ' False, give the 40 saved as _HorarioNaoDocente.
        Assert.Equal(1234.5, util.DaIndice100Vencimentos(Ano, True))
        Assert.Equal(40.0, util.DaHorasHorario_HorasExtra(Ano, False))
        Assert.Equal(6.15, New TabelasGeraisService().DaValoresTabelaGeralVencimentos(Escola + 1, Ano).Subsidio_Refeicao)
    End Sub

    ''' <summary>Meal allowance: the school's value per day for each working day of the month, on the FF 111 salary only, and outside the social security and IRS incidence.</summary>
    <Fact>
    Public Sub SubsidioRefeicao_DiasUteis()
        Prepara()
        ' Sets 6 a day for the school Prepara uses.
        Call New TabelasGeraisService().GravaDadosGeraisVencimentos(Escola, Ano, New DTOTabelaDadosGeraisVenc With {.Subsidio_Refeicao = 6}, "")
        Dim v = Calcula(3)
        Assert.Equal(VencimentosService.DiasUteis(Ano, 3), v.Vencimento_SubRefeicao.Dias_Uteis)
        ' The meal line, type 2, is 6 × the month's working days. SS stays at 180, 11 % of 1636.36
        ' without the meal.
        Assert.Equal(6.0 * VencimentosService.DiasUteis(Ano, 3), v.Vencimentos_Abonos.Single(Function(a) a.Tipo_Abono = 2).Valor_Abono)
        Assert.Equal(180.0, v.Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 12).Valor_Desconto)
        ' The same month on source 242 has no meal line.
        Assert.Empty(New VencimentosService().DaVencimentoFuncionario(Escola, Pessoa, Ano, 3, 242, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False).Vencimentos_Abonos.Where(Function(a) a.Tipo_Abono = 2))
        ' DiasUteis for this month of another year gives 22.
        Assert.Equal(22, VencimentosService.DiasUteis(2026, 4))
    End Sub

    ''' <summary>TabVencimento through its own buttons: computed on opening, saved by Gravar, deleted by Apagar after the Sim.</summary>
    <Fact>
    Public Sub TabVencimento_CalculaGravaEApagaPelosBotoes()
        ' The global variables and UserHelper values load only after a context from
        ' Programa.CriaContexto has a session user.
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        Dim escola = UserHelper.IDDaEscola
        Const P As Integer = 95101
        ' Resets person 95101 at position 9167, worth 2000, with 22 of 22 hours and deduction 21
        ' only.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM Vencimentos WHERE FK_Pessoal = @p; DELETE FROM PessoalDescontos WHERE IDFuncionario = @p; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p;" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Vinculo, Indice, TotalDependentes, TitularesIRS) VALUES (@p, 'Rui Teste', 9101, 'S', 1, 9167, 0, 2);" &
            "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (@p, '2025-09-01', 22, 22);" &
            "DELETE FROM TabelaIndices WHERE Indice = 9167; INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (2026, 1, 9167, 2000);" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, 21);", SQL.Parameter("p", P))
        Dim util As New UtilVencimentosService
        ' The active month is saved and set in UserHelper, so the tab opens on the active month.
        util.GravaMesActivoVencimento(escola, 2026, 3)
        UserHelper.VencimentosAnoActivo = 2026 : UserHelper.VencimentosMesActivo = 3
        Dim tv As New TabVencimento With {.FK_Pessoal = P, .PessoalDocente = True, .HorarioRegBioFF111 = 22}
        tv.PreencheComboAnos()
        tv.PopulateForm(2026, 3)
        Dim txt = Function(n As String) tv.Controls.Find(n, True).Single().Text
        ' 2000 less 11 % gives 1780.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(1780), txt("txtTotalReceber"))
        Assert.Equal("(Vencimento Não Processado)", txt("lbGravacao"))
        ' The button is cast to the System.Windows.Forms type so that PerformClick can be called.
        CType(tv.Controls.Find("btnGravar", True).Single(), System.Windows.Forms.Button).PerformClick()
        Assert.True(util.CheckVencimentoJaProcessado(escola, P, 2026, 3))
        Assert.StartsWith("(Criado em ", txt("lbGravacao"))
        CType(tv.Controls.Find("btnApagar", True).Single(), System.Windows.Forms.Button).PerformClick()
        ' Apagar asks first, and the last yes/no box open is that question. Its "Sim" button is
        ' looked for among the box's controls and their children.
        Dim msg = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last()
        msg.Controls.OfType(Of System.Windows.Forms.Control)().SelectMany(Function(c) c.Controls.OfType(Of System.Windows.Forms.Button)().Concat({TryCast(c, System.Windows.Forms.Button)})).First(Function(b) b IsNot Nothing AndAlso b.Text.Contains("Sim")).PerformClick()
        Assert.False(util.CheckVencimentoJaProcessado(escola, P, 2026, 3))
    End Sub

    ''' <summary>Signs in as the other screen tests do and makes a person on position 9167 (2000 EUR), 22 hours, with SS 12; March 2026 active.</summary>
    Friend Shared Function Entra(P As Integer) As Integer
        ' The same sign-in as the screen test above.
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        ' Numproc is taken from the key: key − 86000.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM Vencimentos WHERE FK_Pessoal = @p; DELETE FROM PessoalDescontos WHERE IDFuncionario = @p; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p;" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Vinculo, Indice, TotalDependentes, TitularesIRS) VALUES (@p, 'Ana Editor', @p - 86000, 'S', 1, 9167, 0, 2);" &
            "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (@p, '2025-09-01', 22, 22);" &
            "DELETE FROM TabelaIndices WHERE Indice = 9167; INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (2026, 1, 9167, 2000);" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, 21);", SQL.Parameter("p", P))
        Dim escola = UserHelper.IDDaEscola
        ' Sets the session's civil year and the school's active payroll month.
        UserHelper.AnoCivilAtivoNaSessao = 2026
        Call New UtilVencimentosService().GravaMesActivoVencimento(escola, 2026, 3)
        UserHelper.VencimentosAnoActivo = 2026 : UserHelper.VencimentosMesActivo = 3
        ' Returns the signed-in user's school, which the callers pass on to the services.
        Return escola
    End Function

    ''' <summary>MenuVencimentos shown in a window, as Inicial shows it, on the tab named.</summary>
    Friend Shared Function AbreMenu(Separador As String) As MenuVencimentos
        ' The menu is put in a shown form before PopulateForm. The named tab is then found among
        ' the tab control's own pages only.
        Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1200, 700)}
        Dim mv As New MenuVencimentos
        janela.Controls.Add(mv)
        janela.Show()
        mv.PopulateForm()
        Dim tc = CType(mv.Controls.Find("TabVencimentos", True).Single(), System.Windows.Forms.TabControl)
        tc.SelectedTab = CType(tc.Controls.Find(Separador, False).Single(), System.Windows.Forms.TabPage)
        Return mv
    End Function

    ''' <summary>
    ''' Makes the row's first cell current and calls the grid's non-public OnCellDoubleClick by
    ''' reflection, as a double-click on that cell would. Whatever the grid's handler opens then
    ''' appears.
    ''' </summary>
    Friend Shared Sub DuploClique(g As System.Windows.Forms.DataGridView, linha As System.Windows.Forms.DataGridViewRow)
        g.CurrentCell = linha.Cells(0)
        GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New System.Windows.Forms.DataGridViewCellEventArgs(0, linha.Index)})
    End Sub

    ''' <summary>MenuVencimentos → Ano/Mês: the year and month chosen and saved become the school's active ones, and the menu tells the main window (AlterouAnoMesAtivo).</summary>
    <Fact>
    Public Sub MenuAnoMes_GravaMesActivoEAvisa()
        Dim escola = Entra(95201)
        Dim mv = AbreMenu("tabAnoMes")
        Dim avisos = 0
        ' Counts each AlterouAnoMesAtivo raised; one save must raise it once.
        AddHandler mv.AlterouAnoMesAtivo, Sub() avisos += 1
        Dim am = mv.Controls.Find("MenuAnoMes1", True).Single()
        ' The first combo is the year and the second the month; both open on the active March.
        Dim combos = am.Controls.OfType(Of System.Windows.Forms.ComboBox)().ToList()
        Assert.Equal(2026, CInt(combos(0).SelectedValue))
        Assert.Equal(3, CInt(combos(1).SelectedValue))
        combos(0).SelectedValue = 2027 : combos(1).SelectedValue = 2
        ' The menu's single button saves.
        am.Controls.OfType(Of System.Windows.Forms.Button)().Single().PerformClick()
        Dim util As New UtilVencimentosService
        Assert.Equal(1, avisos)
        Assert.Equal(2027, util.DaAnoActivoVencimento(escola))
        Assert.Equal(2, util.DaMesActivoVencimento(escola))
        Assert.Equal(2, UserHelper.VencimentosMesActivo)
        ' Saving February of the next year blocks March of this one.
        Assert.True(util.VerificaAnoMesBloqueado(escola, 2026, 3))
        ' Puts the active month back to March.
        util.GravaMesActivoVencimento(escola, 2026, 3)
        mv.FindForm().Close()
    End Sub

    ''' <summary>MenuVencimentos → Validador: the month's saved salary is listed on the transfers tab, and a double-click opens it (JVencimento) with its saved figures.</summary>
    <Fact>
    Public Sub Validador_AbreVencimentoGravado()
        Const P As Integer = 95202
        Dim escola = Entra(P)
        ' The salary is computed and saved directly through the service, so the menu has a saved
        ' salary to list.
        Dim v = New VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False)
        Call New VencimentosService().GravaVencimento(v, escola, 2026, 3, 111, 190, "admin", "")
        Dim mv = AbreMenu("TabValidacao")
        Dim g = CType(mv.Controls.Find("DGFuncionarios", True).First(), System.Windows.Forms.DataGridView)
        ' The row is found by the DTO in its Tag, not by its position.
        DuploClique(g, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc).PK_Pessoal = P))
        ' The double-click opens JVencimento, which is the last form open.
        Dim jv = System.Windows.Forms.Application.OpenForms.OfType(Of JVencimento)().Last()
        Assert.Contains("Ana Editor", jv.Text)
        ' The window shows the same net that was saved, formatted as the screens format it.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(v.Vencimentos_DadosFunc.Total_Receber), jv.Controls.Find("txtTotalReceber", True).Single().Text)
        Assert.StartsWith("(Criado em ", jv.Controls.Find("lbGravacao", True).Single().Text)
        jv.Close()
        mv.FindForm().Close()
    End Sub

    ''' <summary>TabVencimento: a deduction without an editor of its own opens JDescontoSimples on a double-click; the value changed there sets the deduction and the salary's total.</summary>
    <Fact>
    Public Sub Editor_DescontoSimplesAlteraTotais()
        Const P As Integer = 95203
        Entra(P)
        ' Deduction 9591 is a fixed 10 ('V').
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Descontos WHERE PK_Desconto = 9591; INSERT INTO Descontos (PK_Desconto, Desconto, Descricao, TipoDesconto, ValorDescontar, Tipo) VALUES (9591, 'SIND', 'Sindicato', '7', 5, 7);" &
              "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, Tipo_ValorPercentagem, Valor_Percentagem) VALUES (@p, 9591, 'V', 10);", SQL.Parameter("p", P))
        Dim tv As New TabVencimento With {.FK_Pessoal = P, .PessoalDocente = True, .HorarioRegBioFF111 = 22}
        tv.PreencheComboAnos()
        tv.PopulateForm(2026, 3)
        Dim txt = Function() tv.Controls.Find("txtTotalReceber", True).Single().Text
        ' 2000 − 220 − 10 = 1770.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(1770), txt())
        Dim g = CType(tv.Controls.Find("DGDescontos", True).Single(), System.Windows.Forms.DataGridView)
        Dim linha = g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOVencimentoDesconto).FK_Desconto = 9591)
        DuploClique(g, linha)
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JDescontoSimples)().Last()
        ' JDescontoSimples has one value box and one button.
        j.Controls.OfType(Of TextBoxComVirgula)().Single().Text = "25"
        j.Controls.OfType(Of System.Windows.Forms.Button)().Single().PerformClick()
        Assert.Equal(25.0, CType(linha.Tag, DTOVencimentoDesconto).Valor_Desconto)
        ' 2000 − 220 − 25 = 1755.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(1755), txt())
    End Sub

    ''' <summary>TabVencimento: the SS deduction opens JDescontosSS on the month's line at the deduction's rate in percent; a remuneration changed there (Enter, Actualizar, Gravar) gives the deduction and the salary's total.</summary>
    <Fact>
    Public Sub Editor_DescontoSSPelaRemuneracao()
        Const P As Integer = 95204
        Entra(P)
        Dim tv As New TabVencimento With {.FK_Pessoal = P, .PessoalDocente = True, .HorarioRegBioFF111 = 22}
        tv.PreencheComboAnos()
        tv.PopulateForm(2026, 3)
        Dim g = CType(tv.Controls.Find("DGDescontos", True).Single(), System.Windows.Forms.DataGridView)
        ' Row 0 is the SS line, the only deduction.
        DuploClique(g, g.Rows(0))
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JDescontosSS)().Last()
        Dim c = Function(n As String) j.Controls.Find(n, True).Single()
        Dim linhas = CType(c("DGSS"), System.Windows.Forms.DataGridView)
        ' The editor's first line shows the rate as "11 %".
        Assert.Equal("11 %", linhas.Rows(0).Cells(0).Value)
        DuploClique(linhas, linhas.Rows(0))
        c("txtRemuneracao").Text = "1000"
        ' The box works out the deduction on Enter, so Enter is sent through the non-public
        ' OnKeyDown: 1000 × 11 % = 110.
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c("txtRemuneracao"), {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        Assert.Equal("110", c("txtDesconto").Text)
        ' Actualizar applies the edit to the line and Gravar hands the lines back to the salary.
        ' Both are raised through OnClick.
        For Each b In {"cmdActualizar", "CmdGravar"}
            GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c(b), {EventArgs.Empty})
        Next
        Assert.Equal(110.0, CType(g.Rows(0).Tag, DTOVencimentoDesconto).Valor_Desconto)
        ' 2000 − 110 = 1890.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(1890), tv.Controls.Find("txtTotalReceber", True).Single().Text)
    End Sub

    ''' <summary>JDescontosSS: a deleted line stays out when a new line is then applied and saved, and a new line's fractional rate (23.75 %) applies in full to the pay.</summary>
    <Fact>
    Public Sub Editor_DescontoSSApagaLinhaENovaComTaxaDecimal()
        ' One SS line of 1000 at 11 %, worth 110.
        Dim j = AbreEditorSS(New DTOVencimentoDescontoSS(0, 0, "202603", "1", "", "", 30, "+", "P", 1000, "+", 11, 110))
        Dim gravado As List(Of DTOVencimentoDescontoSS) = Nothing
        ' AlterouDados hands back the saved lines, and gravado keeps them.
        AddHandler j.AlterouDados, Sub(l, v) gravado = l
        Dim c = Function(n As String) Campo(j, n)
        Dim linhas = CType(c("DGSS"), System.Windows.Forms.DataGridView)
        ClicaApagar(linhas)
        Dim sim = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last()
        ' btSim_Click is called by reflection with no sender, as a click on Sim would.
        sim.GetType().GetMethod("btSim_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(sim, {Nothing, EventArgs.Empty})
        Clica(c("btNovo"))
        CType(c("cmbNatureza"), System.Windows.Forms.ComboBox).SelectedValue = "P"
        ' The rate is written with the current culture's decimal mark.
        c("txtTaxa").Text = (23.75).ToString()
        c("txtRemuneracao").Text = "1000"
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c("txtRemuneracao"), {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        ' 1000 × 23.75 % = 237.5, with the rate's fraction kept.
        Assert.Equal(237.5, CDbl(c("txtDesconto").Text))
        For Each b In {"cmdActualizar", "CmdGravar"}
            Clica(c(b))
        Next
        ' Only the new line comes back; the deleted one does not.
        Assert.Equal(237.5, Assert.Single(gravado).Valor_Desconto)
    End Sub

    ''' <summary>JDescontosSS read-only (BloqueiaDados, a locked month): a click on a line's delete column asks nothing and the line stays.</summary>
    <Fact>
    Public Sub Editor_DescontoSSBloqueadoNaoApagaLinha()
        Dim j = AbreEditorSS(New DTOVencimentoDescontoSS(0, 0, "202603", "1", "", "", 30, "+", "P", 1000, "+", 11, 110))
        ' BloqueiaDados is called after PopulateForm.
        j.BloqueiaDados()
        Dim linhas = CType(Campo(j, "DGSS"), System.Windows.Forms.DataGridView)
        ' The number of yes/no boxes before the click, to show that none is added.
        Dim perguntas = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Count()
        ClicaApagar(linhas)
        Assert.Equal(perguntas, System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Count())
        Assert.Equal(1, linhas.Rows.Count)
    End Sub

    ''' <summary>JDescontosSS: a line opened by double-click and edited is applied to that line, even when another line was clicked before Actualizar.</summary>
    <Fact>
    Public Sub Editor_DescontoSSActualizaALinhaAberta()
        ' Two lines, of 1000 and 200; Using disposes the editor at the end.
        Using j = AbreEditorSS(New DTOVencimentoDescontoSS(0, 0, "202603", "1", "", "", 30, "+", "P", 1000, "+", 11, 110), New DTOVencimentoDescontoSS(0, 0, "202603", "1", "", "", 0, "+", "R", 200, "+", 11, 22))
            Dim linhas = CType(Campo(j, "DGSS"), System.Windows.Forms.DataGridView)
            ' Row 0 is opened and edited, and then row 1 is made current before Actualizar.
            DuploClique(linhas, linhas.Rows(0))
            Campo(j, "txtRemuneracao").Text = "1500"
            linhas.CurrentCell = linhas.Rows(1).Cells(0)
            Clica(Campo(j, "cmdActualizar"))
            ' The opened row 0 gets 1500, and row 1 keeps 200.
            Assert.Equal(1500.0, CType(linhas.Rows(0).Tag, DTOVencimentoDescontoSS).Valor_Abono)
            Assert.Equal(200.0, CType(linhas.Rows(1).Tag, DTOVencimentoDescontoSS).Valor_Abono)
        End Using
    End Sub

    ''' <summary>TabVencimento: the IRS deduction opens its editor (JDescontosIRS_New from 2015); a rate typed there gives taxable pay x rate, and the salary's total follows.</summary>
    <Fact>
    Public Sub Editor_DescontoIRSPelaTaxa()
        Const P As Integer = 95205
        Entra(P)
        ' Adds IRS deduction 5 beside SS.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, 5)", SQL.Parameter("p", P))
        Dim tv As New TabVencimento With {.FK_Pessoal = P, .PessoalDocente = True, .HorarioRegBioFF111 = 22}
        tv.PreencheComboAnos()
        tv.PopulateForm(2026, 3)
        Dim g = CType(tv.Controls.Find("DGDescontos", True).Single(), System.Windows.Forms.DataGridView)
        Dim linha = g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOVencimentoDesconto).Tipo_Desconto = 5)
        DuploClique(g, linha)
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JDescontosIRS_New)().Last()
        Dim caixas = j.Controls.OfType(Of TextBoxComVirgula)().ToList()
        ' The first box shows the taxable pay, 2000; the third box takes the rate.
        Assert.Equal("2000", caixas(0).Text)
        caixas(2).Text = "10"
        j.Controls.OfType(Of System.Windows.Forms.Button)().Single().PerformClick()
        ' 2000 × 10 % = 200, and 2000 − 220 − 200 = 1580.
        Assert.Equal(200.0, CType(linha.Tag, DTOVencimentoDesconto).Valor_Desconto)
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(1580), tv.Controls.Find("txtTotalReceber", True).Single().Text)
    End Sub

    ''' <summary>TabVencimento: a bonus added from the rubrics offered (JListaAbonos) opens JGratificacoesSuplementos by its type; the value given there enters the salary's total, and the save keeps it.</summary>
    <Fact>
    Public Sub Editor_GratificacaoAcrescentadaEAlterada()
        Const P As Integer = 95206
        Dim escola = Entra(P)
        Dim tv As New TabVencimento With {.FK_Pessoal = P, .PessoalDocente = True, .HorarioRegBioFF111 = 22}
        tv.PreencheComboAnos()
        tv.PopulateForm(2026, 3)
        ' Raises a protected On* method by name, with EventArgs.Empty.
        Dim clica = Sub(c As System.Windows.Forms.Control, Evento As String) GetType(System.Windows.Forms.Control).GetMethod(Evento, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        clica(tv.Controls.Find("btNovoAbono", True).Single(), "OnClick")
        Dim lista = System.Windows.Forms.Application.OpenForms.OfType(Of JListaAbonos)().Last()
        Dim rubricas = CType(lista.Controls.Find("LboxAbonos", True).Single(), System.Windows.Forms.ListBox)
        ' The selection is cleared before rubric 7 is chosen by its ID in the list's data rows, so
        ' the double-click adds that rubric only.
        rubricas.ClearSelected()
        rubricas.SelectedIndex = rubricas.Items.Cast(Of DataRowView)().ToList().FindIndex(Function(r) CInt(r("ID")) = 7)
        clica(rubricas, "OnDoubleClick")
        Dim g = CType(tv.Controls.Find("DGAbonos", True).Single(), System.Windows.Forms.DataGridView)
        ' Rubric 7 gives the line D110.
        DuploClique(g, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOVencimentoAbono).Codigo_Abono = "D110"))
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JGratificacoesSuplementos)().Last()
        j.Controls.OfType(Of TextBoxComVirgula)().First().Text = "100"
        j.Controls.OfType(Of System.Windows.Forms.Button)().Single().PerformClick()
        ' 2100 less 231 (11 % of 2100) gives 1869.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(1869), tv.Controls.Find("txtTotalReceber", True).Single().Text)
        CType(tv.Controls.Find("btnGravar", True).Single(), System.Windows.Forms.Button).PerformClick()
        ' Reading the month back after Gravar gives the saved figures.
        Dim lido = New VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False)
        Assert.Equal(100.0, lido.Vencimentos_Abonos.Single(Function(a) a.Codigo_Abono = "D110").Valor_Abono)
        Assert.Equal(1869.0, lido.Vencimentos_DadosFunc.Total_Receber)
    End Sub

    ''' <summary>TabVencimento of the person, opened on March 2026 as TabAbonos opens it.</summary>
    Private Shared Function AbreVencimento(P As Integer) As TabVencimento
        ' The same setup as the other TabVencimento tests: a teacher, 22 FF 111 hours, March.
        Dim tv As New TabVencimento With {.FK_Pessoal = P, .PessoalDocente = True, .HorarioRegBioFF111 = 22}
        tv.PreencheComboAnos()
        tv.PopulateForm(2026, 3)
        Return tv
    End Function

    ''' <summary>
    ''' Raises a protected handler method by name, OnClick by default, through reflection with
    ''' EventArgs.Empty.
    ''' </summary>
    Private Shared Sub Clica(c As System.Windows.Forms.Control, Optional Evento As String = "OnClick")
        GetType(System.Windows.Forms.Control).GetMethod(Evento, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>"+" of the allowances: the rubric of that key picked in JListaAbonos; then its line is double-clicked and its editor returned.</summary>
    Private Shared Function AcrescentaEAbre(Of T As System.Windows.Forms.Form)(tv As TabVencimento, Rubrica As Integer) As T
        ' The "+" opens JListaAbonos, and the last one open is used.
        Clica(tv.Controls.Find("btNovoAbono", True).Single())
        Dim lista = System.Windows.Forms.Application.OpenForms.OfType(Of JListaAbonos)().Last()
        Dim rubricas = CType(lista.Controls.Find("LboxAbonos", True).Single(), System.Windows.Forms.ListBox)
        rubricas.ClearSelected()
        ' FindIndex gives −1 when the ID is not in the list, which leaves nothing selected.
        rubricas.SelectedIndex = rubricas.Items.Cast(Of DataRowView)().ToList().FindIndex(Function(r) CInt(r("ID")) = Rubrica)
        Clica(rubricas, "OnDoubleClick")
        Return AbreLinha(Of T)(tv, Rubrica)
    End Function

    ''' <summary>
    ''' Double-clicks the first row whose FK_Abono is the key. It returns the last open form of type
    ''' T, taken as the editor just opened.
    ''' </summary>
    Private Shared Function AbreLinha(Of T As System.Windows.Forms.Form)(tv As TabVencimento, Rubrica As Integer) As T
        Dim g = CType(tv.Controls.Find("DGAbonos", True).Single(), System.Windows.Forms.DataGridView)
        DuploClique(g, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().First(Function(r) CType(r.Tag, DTOVencimentoAbono).FK_Abono = Rubrica))
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Searches the whole control tree. Single throws when the name is missing or found twice.
    ''' </summary>
    Private Shared Function Campo(c As System.Windows.Forms.Control, Nome As String) As System.Windows.Forms.Control
        Return c.Controls.Find(Nome, True).Single()
    End Function

    ''' <summary>JDescontosSS of a March 2026 salary, shown and filled with these SS lines.</summary>
    Private Shared Function AbreEditorSS(ParamArray Linhas As DTOVencimentoDescontoSS()) As JDescontosSS
        ' The year, month and lines are set before Show and PopulateForm.
        Dim j As New JDescontosSS With {.AnoVenc = 2026, .MesVenc = 3, .DTODescSS = Linhas.ToList()}
        j.Show()
        j.PopulateForm()
        Return j
    End Function

    ''' <summary>A click on the first line's delete column (8) of JDescontosSS's grid.</summary>
    Private Shared Sub ClicaApagar(linhas As System.Windows.Forms.DataGridView)
        ' Column 8 of row 0 is made current before OnCellClick is raised for that same cell.
        linhas.CurrentCell = linhas.Rows(0).Cells(8)
        GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(linhas, {New System.Windows.Forms.DataGridViewCellEventArgs(8, 0)})
    End Sub

    ''' <summary>TabVencimento's Vínculo box names the person's bond (Me_Acesso 1, mainland school) on the computed salary and, after Gravar, on the saved one reopened.</summary>
    <Fact>
    Public Sub TabVencimento_VinculoMostraONomeDoVinculo()
        Const P As Integer = 95237
        Entra(P)
        Dim tv = AbreVencimento(P)
        ' The bond text is the same on the computed salary and on the saved one reopened.
        Assert.Equal("Quadro de Agrupamento / Escola", Campo(tv, "txtVinculo").Text)
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        Assert.Equal("Quadro de Agrupamento / Escola", Campo(AbreVencimento(P), "txtVinculo").Text)
    End Sub

    ''' <summary>A saved salary reopened: the base, meal, bonus and IRS editors open on its figures, and a Gravar without changes keeps them.</summary>
    <Fact>
    Public Sub Editores_AbremNoVencimentoGravado()
        Const P As Integer = 95207
        Dim escola = Entra(P)
        ' Adds IRS deduction 5.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, 5)", SQL.Parameter("p", P))
        Dim v = New VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False)
        ' D110 is set to 150 and a meal line of 120 is added, so the pay is 2000 + 150 + 120 =
        ' 2270.
        v.Vencimentos_Abonos.Single(Function(a) a.Codigo_Abono = "D110").Valor_Abono = 150
        v.Vencimentos_Abonos.Add(New DTOVencimentoAbono With {.FK_Abono = 5, .Tipo_Abono = VencimentoDTO.TipoAbono.Subsidio_Refeicao, .Valor_Abono = 120})
        Call New VencimentosService().RecalculaDescontos(v)
        Dim irs = v.Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 5)
        ' The IRS line is given 10 % of 2150, which is 2270 without the meal, so 215.
        irs.DTO_DescIRS = New DTOVencimentoDescontoIRS With {.Tributavel = 2150, .Taxa = 0.1, .Valor_Desconto = 215}
        irs.Valor_Desconto = 215
        VencimentosService.ActualizaTotais(v)
        Call New VencimentosService().GravaVencimento(v, escola, 2026, 3, 111, 190, "admin", "")
        Dim tv = AbreVencimento(P)
        Dim total = Function() tv.Controls.Find("txtTotalReceber", True).Single().Text
        ' SS comes to 11 % of 2150 = 236.5, so the net is 2270 − 215 − 236.5 = 1818.5.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(2270 - 215 - 236.5), total())
        Dim jb = AbreLinha(Of JVencimentoBase)(tv, 1)
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(2000), Campo(jb, "txtValorProcessar").Text)
        Clica(Campo(jb, "CmdGravar"))
        Dim jr = AbreLinha(Of JSubsidioRefeicao)(tv, 5)
        Assert.Equal("120", Campo(jr, "txtValorTotalDias").Text)
        Clica(Campo(jr, "CmdGravar"))
        Dim jg = AbreLinha(Of JGratificacoesSuplementos)(tv, 7)
        Assert.Equal("150", jg.Controls.OfType(Of TextBoxComVirgula)().First().Text)
        Clica(jg.Controls.OfType(Of System.Windows.Forms.Button)().Single())
        Dim g = CType(tv.Controls.Find("DGDescontos", True).Single(), System.Windows.Forms.DataGridView)
        DuploClique(g, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOVencimentoDesconto).Tipo_Desconto = 5))
        Dim ji = System.Windows.Forms.Application.OpenForms.OfType(Of JDescontosIRS_New)().Last()
        ' The IRS editor's boxes show taxable 2150, then 0, then the saved 0.1 as rate 10, then
        ' 215.
        Assert.Equal({"2150", "0", "10", "215"}, ji.Controls.OfType(Of TextBoxComVirgula)().Select(Function(c) c.Text))
        Clica(ji.Controls.OfType(Of System.Windows.Forms.Button)().Single())
        ' Each editor's Gravar without changes leaves the total as it was.
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(2270 - 215 - 236.5), total())
    End Sub

    ''' <summary>A rubric the holiday/Christmas subsidy editor creates: the Christmas subsidy typed there enters the salary's total with its value (D950, shipped in db/).</summary>
    <Fact>
    Public Sub Editor_SubsidioNatalCriaLinhaComValor()
        ' 2000 + 900 = 2900, less 11 % (319).
        EditorDaRubrica(Of JSubsidioFerias_Natal_Apos2022)(95208, 11, "txtTotal_N2013", 900, "D950", 2900 - 319)
    End Sub

    ''' <summary>The termination editor (JIndemnizacaoPorCessacaoFuncoes) on the shipped rubrics: a termination payment typed there gives its line (D460) and enters the total.</summary>
    <Fact>
    Public Sub Editor_CessacaoPelasRubricasDaBase()
        ' 2000 + 500 = 2500, less 11 % (275).
        EditorDaRubrica(Of JIndemnizacaoPorCessacaoFuncoes)(95209, 19, "txtRescisaoTotal", 500, "D460", 2500 - 275)
    End Sub

    ''' <summary>The termination editor's taxable total ("Total Tributável") of a compensation of 1000: the IRS line and the supplementary IRS (2 %) fall on the base and 400 of it, and the saved salary's editor opens on 400 again.</summary>
    <Fact>
    Public Sub Editor_CessacaoTotalTributavelParaIRS()
        Const P As Integer = 95234
        Entra(P)
        ' 9592 is a type-555 deduction at 2 % for the person, beside IRS deduction 5.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Descontos WHERE PK_Desconto = 9592; INSERT INTO Descontos (PK_Desconto, Desconto, Descricao, TipoDesconto, ValorDescontar, Tipo) VALUES (9592, 'IRSS', 'IRS Suplementar', '555', 0, 555);" &
              "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, Tipo_ValorPercentagem, Valor_Percentagem) VALUES (@p, 5, NULL, NULL), (@p, 9592, 'P', 2)", SQL.Parameter("p", P))
        Dim tv = AbreVencimento(P)
        Dim j = AcrescentaEAbre(Of JIndemnizacaoPorCessacaoFuncoes)(tv, 19)
        Campo(j, "txtRescisaoTotal").Text = "1000"
        ' A termination total of 1000, of which 400 is taxable.
        Campo(j, "txtRescisaoTotalIRS").Text = "400"
        Clica(Campo(j, "CmdGravar"))
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        ' The person's two saved deduction lines in key order: IRS (5), then 9592.
        Dim linhas = SQL.Q(SQL.BdItem.Pessoal, "SELECT d.FK_Desconto, d.Incidencia, d.Valor FROM VencimentosDescontos d JOIN Vencimentos v ON v.PK_Vencimento = d.FK_Vencimento WHERE v.FK_Pessoal = @p AND d.FK_Desconto IN (5, 9592) ORDER BY d.FK_Desconto", SQL.Parameter("p", P))
        ' Both incidences are 2000 + 400 = 2400, and 2 % of 2400 is 48.
        Assert.Equal({2400.0, 2400.0, 48.0}, {CDbl(linhas.Rows(0)("Incidencia")), CDbl(linhas.Rows(1)("Incidencia")), CDbl(linhas.Rows(1)("Valor"))})
        ' Reopened, the termination line is found by key 23, and its taxable box shows 400 again.
        Assert.Equal("400", Campo(AbreLinha(Of JIndemnizacaoPorCessacaoFuncoes)(AbreVencimento(P), 23), "txtRescisaoTotalIRS").Text)
    End Sub

    ''' <summary>The rubric added with "+" opened in its editor: the value typed in the box named and saved gives the line of that code and the salary's net pay (SS 11 %).</summary>
    Private Shared Sub EditorDaRubrica(Of T As System.Windows.Forms.Form)(P As Integer, Rubrica As Integer, Caixa As String, Valor As Double, Codigo As String, Receber As Double)
        ' Every rubric test signs in, opens March, adds the rubric and types the value.
        Entra(P)
        Dim tv = AbreVencimento(P)
        Dim j = AcrescentaEAbre(Of T)(tv, Rubrica)
        Campo(j, Caixa).Text = CStr(Valor)
        Clica(Campo(j, "CmdGravar"))
        Dim g = CType(tv.Controls.Find("DGAbonos", True).Single(), System.Windows.Forms.DataGridView)
        ' The line of the given code must hold the value typed, and the net is checked against the
        ' figure passed in.
        Assert.Equal(Valor, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOVencimentoAbono)).Single(Function(a) a.Codigo_Abono = Codigo).Valor_Abono)
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(Receber), tv.Controls.Find("txtTotalReceber", True).Single().Text)
    End Sub

    ''' <summary>The night-work rubric db/ ships, added with "+", opens JTrabalhoNoct; its value enters the total.</summary>
    <Fact>
    Public Sub Editor_TrabalhoNoturnoDaRubricaDaBaseDeDados()
        ' 2040 less 11 % (224.4).
        EditorDaRubrica(Of JTrabalhoNoct)(95232, 32, "txtTotalHorario", 40, "D320", 2040 - 224.4)
    End Sub

    ''' <summary>
    ''' The IRS line computed on opening withholds by the 2026 table 1 that db/ ships (2000 x 22 % - 230.60). Recomputed deductions keep
    ''' their incidence and employer share with the value (base 1000 in JVencimentoBase), and the IRS line saved has the rate and taxable pay of its editor.
    ''' </summary>
    <Fact>
    Public Sub Descontos_GravamIncidenciaEntidadeETaxa()
        Const P As Integer = 95210
        Entra(P)
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, 5)", SQL.Parameter("p", P))
        Dim tv = AbreVencimento(P)
        Dim g = CType(tv.Controls.Find("DGDescontos", True).Single(), System.Windows.Forms.DataGridView)
        ' On opening, IRS is 2000 × 22 % − 230.60 = 209.40.
        Assert.Equal(209.4, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOVencimentoDesconto)).Single(Function(d) d.Tipo_Desconto = 5).Valor_Desconto)
        Dim jb = AbreLinha(Of JVencimentoBase)(tv, 1)
        ' Sets the base to 1000 in its editor.
        Campo(jb, "txtValorProcessar").Text = "1000"
        Clica(Campo(jb, "CmdGravar"))
        DuploClique(g, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOVencimentoDesconto).Tipo_Desconto = 5))
        Dim ji = System.Windows.Forms.Application.OpenForms.OfType(Of JDescontosIRS_New)().Last()
        ' Types rate 18 into the IRS editor's third box.
        ji.Controls.OfType(Of TextBoxComVirgula)().ToList()(2).Text = "18"
        Clica(ji.Controls.OfType(Of System.Windows.Forms.Button)().Single())
        CType(tv.Controls.Find("btnGravar", True).Single(), System.Windows.Forms.Button).PerformClick()
        Dim linhas = SQL.Q(SQL.BdItem.Pessoal, "SELECT d.FK_Desconto, d.Valor, d.Incidencia, d.ValorEntidade, d.Taxa FROM VencimentosDescontos d JOIN Vencimentos v ON v.PK_Vencimento = d.FK_Vencimento WHERE v.FK_Pessoal = @p ORDER BY d.FK_Desconto", SQL.Parameter("p", P))
        ' Each row's numbers are joined in the invariant culture. IRS is 180, 18 % of 1000, on
        ' 1000 with rate 0.18. SS is 110 on 1000, with 237.5 (23.75 %) as the employer's share.
        Assert.Equal("5:180:1000:0:0.18,21:110:1000:237.5:0", String.Join(",", linhas.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(":", r.ItemArray.Select(Function(x) CDbl(x).ToString(System.Globalization.CultureInfo.InvariantCulture))))))
    End Sub

    ''' <summary>Overtime (JHorasExtraordinarias) on the year's coefficients of Tabelas Gerais: 4 first hours by day at 1.25 the hourly pay enter the total.</summary>
    <Fact>
    Public Sub Editor_HorasExtraPeloCoeficiente()
        Const P As Integer = 95211
        Dim escola = Entra(P)
        ' Inserts or updates the year's coefficient for the first daytime hour to 1.25.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO TabelaDadosGeraisVencimentos (Fk_Escola, Ano, CoefD_1Diurno) VALUES (@e, 2026, 1.25) ON DUPLICATE KEY UPDATE CoefD_1Diurno = 1.25", SQL.Parameter("e", escola))
        Dim tv = AbreVencimento(P)
        Dim j = AcrescentaEAbre(Of JHorasExtraordinarias)(tv, 29)
        ' The comma is turned into a period before comparing, so either decimal mark passes.
        Assert.Equal("1.25", Campo(j, "txtCoeficiente1Hora_Diurno").Text.Replace(",", "."))
        Campo(j, "txtNumHoras_1Hora_Diurno").Text = "4"
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Campo(j, "txtNumHoras_1Hora_Diurno"), {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        Clica(Campo(j, "CmdGravar"))
        ' Hourly pay is 2000 × 12 / (52 × 22) = 20.98 rounded; × 1.25 × 4 gives 104.9. The net is
        ' then 2104.9 − 231.54 = 1873.36.
        Dim horas = Math.Round(2000 * 12 / (52 * 22.0), 2) * 1.25 * 4
        Assert.Equal(Utils.FormatarTexto2CasaDecimais(2000 + horas - Math.Round((2000 + horas) * 0.11, 2)), tv.Controls.Find("txtTotalReceber", True).Single().Text)
    End Sub

    ''' <summary>The generic allowance added with "+" opens JAbonosGenericos on a double-click; its value enters the total.</summary>
    <Fact>
    Public Sub Editor_AbonoGenericoAbre()
        ' 2050 less 11 % (225.5).
        EditorDaRubrica(Of JAbonosGenericos)(95212, 30, "txtValor", 50, "D900", 2050 - 225.5)
    End Sub

    ''' <summary>The CGA deduction added by hand ("+", JListaDescontos) and given in JDescontosCGA: the salary saved keeps the incidence typed there, which the CGA line's pay comes from.</summary>
    <Fact>
    Public Sub Editor_CGAAcrescentadoGravaIncidencia()
        Const P As Integer = 95213
        Entra(P)
        Dim tv = AbreVencimento(P)
        ' The "+" of the deductions opens JListaDescontos, where deduction 2 is picked by ID and
        ' added by double-click.
        Clica(Campo(tv, "btNovoDesconto"))
        Dim lista = CType(Campo(System.Windows.Forms.Application.OpenForms.OfType(Of JListaDescontos)().Last(), "LboxDescontos"), System.Windows.Forms.ListBox)
        lista.ClearSelected()
        lista.SelectedIndex = lista.Items.Cast(Of DataRowView)().ToList().FindIndex(Function(r) CInt(r("ID")) = 2)
        Clica(lista, "OnDoubleClick")
        Dim g = CType(Campo(tv, "DGDescontos"), System.Windows.Forms.DataGridView)
        DuploClique(g, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOVencimentoDesconto).FK_Desconto = 2))
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JDescontosCGA)().Last()
        Dim caixas = j.Controls.OfType(Of TextBoxComVirgula)().ToList()
        ' The three boxes take incidence 2000, rate 11 and value 220.
        caixas(0).Text = "2000" : caixas(1).Text = "11" : caixas(2).Text = "220"
        Clica(j.Controls.OfType(Of System.Windows.Forms.Button)().Single())
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        Dim cga = SQL.Q(SQL.BdItem.Pessoal, "SELECT d.Valor, d.Incidencia FROM VencimentosDescontos d JOIN Vencimentos v ON v.PK_Vencimento = d.FK_Vencimento WHERE v.FK_Pessoal = @p AND d.FK_Desconto = 2", SQL.Parameter("p", P)).Rows(0)
        ' The saved value and incidence come back as typed.
        Assert.Equal({220.0, 2000.0}, {CDbl(cga("Valor")), CDbl(cga("Incidencia"))})
    End Sub

    ''' <summary>A saved salary's holiday and Christmas subsidies (D930, D950) and termination pay (D230): their editors open on the saved values, and their Gravar, then the salary's, keeps them.</summary>
    <Fact>
    Public Sub Editores_SubsidiosECessacaoAbremNoVencimentoGravado()
        Const P As Integer = 95214
        Dim escola = Entra(P)
        Dim v = New VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False)
        ' Each saved line is set in code. Single throws if the month has no line of that code.
        For Each a In {("D930", 918.5), ("D950", 905.92), ("D230", 584.5)}
            v.Vencimentos_Abonos.Single(Function(x) x.Codigo_Abono = a.Item1).Valor_Abono = a.Item2
        Next
        ' Recomputed and saved before the tab opens on it.
        Call New VencimentosService().RecalculaDescontos(v)
        Call New VencimentosService().GravaVencimento(v, escola, 2026, 3, 111, 190, "admin", "")
        Dim tv = AbreVencimento(P)
        ' The net before any editor is opened, for comparing afterwards.
        Dim total = tv.Controls.Find("txtTotalReceber", True).Single().Text
        Dim js = AbreLinha(Of JSubsidioFerias_Natal_Apos2022)(tv, 13)
        Assert.Equal({Utils.FormatarTexto2CasaDecimais(918.5), Utils.FormatarTexto2CasaDecimais(905.92)}, {Campo(js, "txtTotal_F").Text, Campo(js, "txtTotal_N2013").Text})
        Clica(Campo(js, "CmdGravar"))
        Dim jc = AbreLinha(Of JIndemnizacaoPorCessacaoFuncoes)(tv, 19)
        ' The termination editor shows the D230 value as CStr writes it in the current culture.
        Assert.Equal(CStr(584.5), Campo(jc, "txtTotalFerias").Text)
        Clica(Campo(jc, "CmdGravar"))
        Assert.Equal(total, tv.Controls.Find("txtTotalReceber", True).Single().Text)
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        ' TipoAbono 3, 8 and 34 pick out these three lines, ordered by code.
        Dim linhas = SQL.Q(SQL.BdItem.Pessoal, "SELECT t.CodigoInterno, a.Valor FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento JOIN TabelaRubrica t ON t.Pk_TabelaRubrica = a.FK_Abono " &
                               "WHERE v.FK_Pessoal = @p AND t.TipoAbono IN (3, 8, 34) ORDER BY t.CodigoInterno", SQL.Parameter("p", P))
        Assert.Equal("D230:584.5,D930:918.5,D950:905.92", String.Join(",", linhas.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & ":" & CDbl(r(1)).ToString(System.Globalization.CultureInfo.InvariantCulture))))
    End Sub

    ''' <summary>The supplementary IRS (type 555, 2 % of the person's record) recomputed after a Christmas subsidy is given: its line is saved with the salary's new taxable pay as incidence.</summary>
    <Fact>
    Public Sub Desconto_IRSSuplementarGravaIncidenciaRecalculada()
        Const P As Integer = 95215
        Entra(P)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Descontos WHERE PK_Desconto = 9592; INSERT INTO Descontos (PK_Desconto, Desconto, Descricao, TipoDesconto, ValorDescontar, Tipo) VALUES (9592, 'IRSS', 'IRS Suplementar', '555', 0, 555);" &
              "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, Tipo_ValorPercentagem, Valor_Percentagem) VALUES (@p, 9592, 'P', 2);", SQL.Parameter("p", P))
        Dim tv = AbreVencimento(P)
        ' Rubric 11 opens the holiday/Christmas editor, which is given 900 as Christmas subsidy.
        Dim j = AcrescentaEAbre(Of JSubsidioFerias_Natal_Apos2022)(tv, 11)
        Campo(j, "txtTotal_N2013").Text = "900"
        Clica(Campo(j, "CmdGravar"))
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        Dim linha = SQL.Q(SQL.BdItem.Pessoal, "SELECT d.Valor, d.Incidencia FROM VencimentosDescontos d JOIN Vencimentos v ON v.PK_Vencimento = d.FK_Vencimento WHERE v.FK_Pessoal = @p AND d.FK_Desconto = 9592", SQL.Parameter("p", P)).Rows(0)
        ' 2 % of 2000 + 900 is 58, on an incidence of 2900.
        Assert.Equal({58.0, 2900.0}, {CDbl(linha("Valor")), CDbl(linha("Incidencia"))})
    End Sub

    ''' <summary>
    ''' A saved salary of a non-teaching person with a line of each rubric db/ ships for the other allowance editors (sick leave ND260, key 10, and keys
    ''' 31-56; D350 shares D340's editor and stays out): each editor opens on its line's value, and its Gravar, then the salary's, keeps them all.
    ''' </summary>
    <Fact>
    Public Sub Editores_AbonosAbremNoVencimentoGravado()
        Const P As Integer = 95233
        Dim escola = Entra(P)
        ' Makes the person non-teaching and gives position 9167 a non-teaching value of 2000 as
        ' well.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Docente = 'N' WHERE PK_Pessoal = @p; INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (2026, 0, 9167, 2000)", SQL.Parameter("p", P))
        Dim v = New VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False)
        ' Key 10 plus 31 to 56 without 35, 26 keys in all.
        Dim rubricas = {10}.Concat(Enumerable.Range(31, 26).Where(Function(k) k <> 35)).ToList()
        For Each a In v.Vencimentos_Abonos.Where(Function(x) rubricas.Contains(x.FK_Abono))
            ' Each line's value is its own key, so any value read back names the line it came
            ' from.
            a.Valor_Abono = a.FK_Abono
        Next
        Call New VencimentosService().RecalculaDescontos(v)
        Call New VencimentosService().GravaVencimento(v, escola, 2026, 3, 111, 190, "admin", "")
        Dim tv = AbreVencimento(P)
        Dim total = tv.Controls.Find("txtTotalReceber", True).Single().Text
        For Each k In rubricas
            Dim j = AbreLinha(Of System.Windows.Forms.Form)(tv, k)
            ' Picks each editor's value box by key. It takes the second TextBoxComVirgula for 10
            ' and the first for 51, 52 and 54. It takes a named box for 31, 32, 36, 40 and 56, and
            ' "txtValor" for every other key.
            Dim caixa = If(k = 10, j.Controls.OfType(Of TextBoxComVirgula)().ElementAt(1), If({51, 52, 54}.Contains(k), j.Controls.OfType(Of TextBoxComVirgula)().First(), Campo(j, If(k = 31, "txtValorTotalDias", If(k = 32, "txtTotalHorario", If(k = 36, "txtMontanteAdicional", If(k = 40, "txtTotalValorLiquido", If(k = 56, "txtTotal", "txtValor"))))))))
            ' The key is on both sides, so a failure names the editor.
            Assert.Equal(k & ":" & k, k & ":" & Utils.CDoublePontosParaVirgula(caixa.Text))
            ' Saves through CmdGravar when the editor has it, and otherwise through its only
            ' button.
            Clica(If(j.Controls.Find("CmdGravar", True).FirstOrDefault(), j.Controls.OfType(Of System.Windows.Forms.Button)().Single()))
        Next
        ' Opening and saving every editor unchanged leaves the net as it was.
        Assert.Equal(total, tv.Controls.Find("txtTotalReceber", True).Single().Text)
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        Dim linhas = SQL.Q(SQL.BdItem.Pessoal, "SELECT a.FK_Abono, a.Valor FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento WHERE v.FK_Pessoal = @p AND (a.FK_Abono > 30 OR a.FK_Abono = 10) ORDER BY a.FK_Abono", SQL.Parameter("p", P))
        ' The saved lines, in key order, must still hold each key at its own value.
        Assert.Equal(String.Join(",", rubricas.Select(Function(k) k & ":" & k)), String.Join(",", linhas.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & ":" & CDbl(r(1)))))
    End Sub

    ''' <summary>Vencimentos » Abonos: the list's search finds a person by NIF and by ID document (it found no one).</summary>
    <Fact>
    Public Sub ListaAbonos_ProcuraPorNIFEDocumento()
        Const P As Integer = 95234
        ' Creates a second person, so the list has someone else to start each search from.
        Entra(95299) ' another staff member, current before each search
        Entra(P)
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET NumContribuinte = '295234001', NumeroIdentificacao = '95234777' WHERE PK_Pessoal = @p", SQL.Parameter("p", P))
        Dim mv = AbreMenu("tabAbonos")
        Dim lpa = Campo(mv, "ListaPessoalAbonos1")
        Dim lista = CType(Campo(lpa, "DGListaPessoal"), System.Windows.Forms.DataGridView)
        For Each procura In {"295234001", "95234777"}
            ' Before each search the current row is moved to someone other than P, so a row found
            ' afterwards must be P's own.
            lista.CurrentCell = lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().First(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal <> P).Cells(1)
            Campo(lpa, "TxtNumeroProcesso").Text = procura
            Clica(Campo(lpa, "btnPesquisa"))
            Assert.Equal(procura & ":" & P, procura & ":" & CType(lista.CurrentRow.Tag, DTOListaPessoal).PK_Pessoal)
        Next
        mv.FindForm().Close()
    End Sub

    ''' <summary>Vencimentos » Abonos with NP ticked lists only the unprocessed: for a user who lists only their own staff
    ''' (process management without salaries, not its responsible) NP fetches everyone's (it filtered their own list), and D
    ''' keeps the filter (it refilled with every row).</summary>
    <Fact>
    Public Sub ListaAbonos_NPSoNaoProcessados()
        Const P As Integer = 95263 ' processed
        Const Q As Integer = 95264 ' not processed
        Entra(Q)
        Dim escola = Entra(P)
        ' P has a saved March salary; Q has none.
        Call New VencimentosService().GravaVencimento(New VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False), escola, 2026, 3, 111, 190, "admin", "")
        Dim mv = AbreMenu("tabAbonos")
        Dim lpa = CType(Campo(mv, "ListaPessoalAbonos1"), ListaPessoalAbonos)
        Dim pessoas = Function() CType(Campo(lpa, "DGListaPessoal"), System.Windows.Forms.DataGridView).Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal).ToList()
        Try
            ' Signs in as a plain user of process management without salaries, with no
            ' responsible, whose own staff key is P.
            UserHelper.TipoUtilizadorProgramaAdministrador = False : UserHelper.TipoUtilizadorProgramaInovar = False
            UserHelper.EscolaUsaGestaoProcessos = True : UserHelper.EscolaUsaGestaoProcessosVenc = False
            UserHelper.EscolaGestProcVencFKResponsavel = 0 : UserHelper.TipoIDUtilizadorProgramaPKPessoal = P
            lpa.FillDGListaPessoal()
            ' Before NP is ticked, Q is not listed.
            Assert.DoesNotContain(Q, pessoas())
            ' Ticking NP brings Q in and leaves P out.
            CType(Campo(lpa, "chkNaoProcessados"), System.Windows.Forms.CheckBox).Checked = True
            Assert.Contains(Q, pessoas())
            Assert.DoesNotContain(P, pessoas())
            ' A click on D keeps the NP filter.
            Clica(Campo(lpa, "chkPD"))
            Assert.Contains(Q, pessoas())
            Assert.DoesNotContain(P, pessoas())
        Finally
            ' The menu is closed and P's salaries are deleted even if an assertion fails.
            mv.FindForm().Close()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Pessoal = @p", SQL.Parameter("p", P))
        End Try
    End Sub

    ''' <summary>Vencimentos » Abonos: a person who left on 30-06-2026 is listed under Inactivo only, and Processamento automático does not offer them.</summary>
    <Fact>
    Public Sub ListaAbonos_InactivoSeparaQuemSaiu()
        Const P As Integer = 95235
        Entra(P)
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Data_CessacaoFuncao = '2026-06-30' WHERE PK_Pessoal = @p", SQL.Parameter("p", P))
        Dim mv = AbreMenu("tabAbonos")
        Dim lpa = Campo(mv, "ListaPessoalAbonos1")
        Dim pessoas = Function(c As System.Windows.Forms.Control, g As String) CType(Campo(c, g), System.Windows.Forms.DataGridView).Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal).ToList()
        ' A person with a leaving date is not in the default list.
        Assert.DoesNotContain(P, pessoas(lpa, "DGListaPessoal"))
        Clica(Campo(lpa, "btnVencAutomaticos"))
        Dim auto = System.Windows.Forms.Application.OpenForms.OfType(Of JVencimentoAutomatico)().Last()
        ' The automatic-processing list is not empty, yet it leaves the person out.
        Assert.NotEmpty(pessoas(auto, "DGListaProfessores"))
        Assert.DoesNotContain(P, pessoas(auto, "DGListaProfessores"))
        auto.Close()
        ' Ticking Inactivo lists them.
        Clica(Campo(lpa, "chkInativo"))
        Assert.Contains(P, pessoas(lpa, "DGListaPessoal"))
        mv.FindForm().Close()
    End Sub

    ''' <summary>PE032 (salary record) from the report bar: its chooser with Inativos ticked lists who left on 30-06-2026 and has a saved salary in the year (it listed no one).</summary>
    <Fact>
    Public Sub PE32_InativosListaQuemSaiu()
        Const P As Integer = 95238
        Dim escola = Entra(P)
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Data_CessacaoFuncao = '2026-06-30' WHERE PK_Pessoal = @p", SQL.Parameter("p", P))
        Call New VencimentosService().GravaVencimento(New VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False), escola, 2026, 3, 111, 190, "admin", "")
        ' The report's button opens EscolherFuncionariosAno.
        Clica(Campo(New PE32, "cmdReport"))
        Dim escolha = System.Windows.Forms.Application.OpenForms.OfType(Of EscolherFuncionariosAno)().Last()
        Clica(Campo(escolha, "chkInativos"))
        ' With Inativos ticked, the person who left and has a saved salary in the year is listed.
        Assert.Contains(P, CType(Campo(escolha, "DGListaProfessores"), System.Windows.Forms.DataGridView).Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal))
        escolha.Close()
    End Sub

    ''' <summary>A salary saved with 15 days worked in the base editor (base 1000 of 2000): reopened, the parental-leave editor's ✓ with no change keeps the base line at 1000 (it put back the whole month).</summary>
    <Fact>
    Public Sub Editor_ParentalidadeMantemBaseDoVencimentoGravado()
        Const P As Integer = 95239
        Entra(P)
        Dim tv = AbreVencimento(P)
        Dim jb = AbreLinha(Of JVencimentoBase)(tv, 1)
        ' 15 days with Enter in the base editor bring the base to 1000, which is then saved.
        Campo(jb, "txtNumDiasTrabalho").Text = "15"
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Campo(jb, "txtNumDiasTrabalho"), {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        Clica(Campo(jb, "CmdGravar"))
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        ' The tab is reopened on the saved salary, and rubric 40 is added and its editor saved
        ' without changes.
        tv = AbreVencimento(P)
        Clica(Campo(AcrescentaEAbre(Of JParentalidade)(tv, 40), "CmdGravar"))
        Dim g = CType(Campo(tv, "DGAbonos"), System.Windows.Forms.DataGridView)
        ' The base line stays at 1000.
        Assert.Equal(1000.0, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOVencimentoAbono)).Single(Function(a) a.FK_Abono = 1).Valor_Abono)
    End Sub

    ''' <summary>The cash-handling editor (JAbonoFalhas): 15 days at the year's 4 EUR a day give 60, whatever Tabelas Gerais' IRS-exempt percentage (it capped them at it).</summary>
    <Fact>
    Public Sub Editor_AbonoFalhasDiasVezesValorDoDia()
        Const P As Integer = 95236
        Dim escola = Entra(P)
        ' Sets 4 a day and an exempt value of 5 for the school's year.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO TabelaDadosGeraisVencimentos (Fk_Escola, Ano, Valor_AbonoFalhas, AbonoFalhas_ValorIsencaoIRS) VALUES (@e, 2026, 4, 5) " &
              "ON DUPLICATE KEY UPDATE Valor_AbonoFalhas = 4, AbonoFalhas_ValorIsencaoIRS = 5", SQL.Parameter("e", escola))
        Dim j = AcrescentaEAbre(Of JAbonoFalhas)(AbreVencimento(P), 31)
        Campo(j, "txtDiasAbono").Text = "15"
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Campo(j, "txtDiasAbono"), {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        ' 15 × 4 = 60.
        Assert.Equal("60", Campo(j, "txtValorTotalDias").Text)
        j.Close()
    End Sub

    ''' <summary>
    ''' A new Assistente Operacional with a permanent bond (CTI), made in Pessoal » Novo: the Profissional tab's pay-position grid
    ''' lists the category's positions on the non-teaching levels (it was empty, and the record stayed at level 0); position 3 is
    ''' dated and saved; reopened, its Índice cell offers the category's positions (JEscaloes listed none) and position 4 is taken;
    ''' saved, Vencimentos » Abonos gives the salary level 4's base (TabelaIndices: 975).
    ''' </summary>
    <Fact>
    Public Sub NaoDocenteCTI_PosicaoDaGrelhaDaABaseDoVencimento()
        Dim id = 0
        ' Works like DuploClique, but on the given column of the row.
        Dim DuploCliqueNa = Sub(g As System.Windows.Forms.DataGridView, Coluna As Integer, Linha As System.Windows.Forms.DataGridViewRow)
                                g.CurrentCell = Linha.Cells(Coluna)
                                GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New System.Windows.Forms.DataGridViewCellEventArgs(Coluna, Linha.Index)})
                            End Sub
        Try
            Dim menu = PessoalTelasTests.AbreMenuPessoal()
            ' PessoalSeleccionadoChanged gives the new person's key, which id keeps for the
            ' cleanup in Finally.
            AddHandler menu.PessoalSeleccionadoChanged, Sub(i) id = i
            PessoalTelasTests.Menu_Botao(menu, "Novo").PerformClick()
            ' A random suffix gives a name no other run has used, so Procura finds this person
            ' only.
            Dim nome = "Teste Posicao " & Guid.NewGuid().ToString("N").Substring(0, 8)
            PessoalTelasTests.PreencheIdentificacao(menu, nome)
            PessoalTelasTests.PreencheSituacao(menu)
            Dim profissional = PessoalTelasTests.Separador(menu, "Profissional")
            ' Bond 5 and category 20 fill the pay-position grid.
            CType(Campo(profissional, "cmbVinculo"), System.Windows.Forms.ComboBox).SelectedValue = 5
            CType(Campo(profissional, "CmbCategoriaProfissional"), System.Windows.Forms.ComboBox).SelectedValue = 20
            Dim posicoes = CType(Campo(profissional, "DGTabelaRemuneratoria"), System.Windows.Forms.DataGridView)
            ' The row of position 3. Its date column, 5, is double-clicked to enter a date.
            Dim linha = posicoes.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "3")
            DuploCliqueNa(posicoes, 5, linha)
            Dim data = System.Windows.Forms.Application.OpenForms.OfType(Of JInsereData)().Last()
            Campo(data, "txtData").Text = "01-09-2025"
            CType(Campo(data, "cmdOK"), System.Windows.Forms.Button).PerformClick()
            ' Dating the row fills in its position and value, 3 and 940.
            Assert.Equal("3|940", linha.Cells(3).Value & "|" & linha.Cells(4).Value)
            PessoalTelasTests.Gravar(menu)
            ' Gravar must leave no OK message open.
            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))

            PessoalTelasTests.Procura(menu, nome)
            posicoes = CType(Campo(PessoalTelasTests.Separador(menu, "Profissional"), "DGTabelaRemuneratoria"), System.Windows.Forms.DataGridView)
            ' Reopened, the dated row is the one whose date cell is not the blank mask.
            linha = posicoes.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CStr(r.Cells(5).Value) <> "__-__-____")
            Assert.Equal("3|01-09-2025", linha.Cells(1).Value & "|" & linha.Cells(5).Value)
            ' Column 3 opens JEscaloes, which lists positions 1 to 8.
            DuploCliqueNa(posicoes, 3, linha)
            Dim escaloes = System.Windows.Forms.Application.OpenForms.OfType(Of JEscaloes)().Last()
            Dim tabela = escaloes.Controls.OfType(Of System.Windows.Forms.DataGridView)().Single()
            Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8"}, tabela.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
            ' Row 3 is position 4; Gravar sets it with its 975 and keeps the same date.
            tabela.CurrentCell = tabela.Rows(3).Cells(0)
            escaloes.Controls.OfType(Of System.Windows.Forms.Button)().Single(Function(b) b.Text = "Gravar").PerformClick()
            Assert.Equal("4|975|01-09-2025", linha.Cells(3).Value & "|" & linha.Cells(4).Value & "|" & linha.Cells(5).Value)
            PessoalTelasTests.Gravar(menu)
            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))

            ' The working hours come from the Registo Biográfico, which Vencimentos asks for.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (@p, '2025-09-01', 35, 35)", SQL.Parameter("p", id))
            Call New UtilVencimentosService().GravaMesActivoVencimento(UserHelper.IDDaEscola, 2026, 3)
            UserHelper.VencimentosAnoActivo = 2026 : UserHelper.VencimentosMesActivo = 3
            Dim mv = AbreMenu("tabAbonos")
            Dim lista = CType(Campo(Campo(mv, "ListaPessoalAbonos1"), "DGListaPessoal"), System.Windows.Forms.DataGridView)
            Dim pessoa = lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOListaPessoal).PK_Pessoal = id)
            ' A click on the person's row loads TabVencimento1, which shows position 4 and a base
            ' of 975.
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lista, {New System.Windows.Forms.DataGridViewCellEventArgs(1, pessoa.Index)})
            Dim tv = Campo(mv, "TabVencimento1")
            Assert.Equal("4|" & Utils.FormatarTexto2CasaDecimais(975), Campo(tv, "txtIndice").Text & "|" & Campo(tv, "txtVencimentoBase").Text)
            mv.FindForm().Close()
        Finally
            ' Removes the new person's positions and service time, and then the person, even after
            ' a failure.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalEscaloes WHERE IDFuncionario = @p; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p", SQL.Parameter("p", id))
            PessoalTelasTests.Apaga(id)
        End Try
    End Sub

    ''' <summary>JDetalheHExtraRetro: an hour box cleared (zero hours) before Gravar gives back the month with those hours and their back pay both at 0.</summary>
    <Fact>
    Public Sub DetalheHExtraRetro_HorasApagadasFicamAZero()
        Dim j As New JDetalheHExtraRetro
        Dim devolvido As DTOHExtraRetroativoMes = Nothing
        AddHandler j.DadosAlterados, Sub(d) devolvido = d
        ' The month opens with 4 hours in _Horas1DL.
        j.PopulateForm(New DTOHExtraRetroativoMes With {._Horas1DL = 4}, 10, 8, 1.25, 1.5, 1.5, 1.75, 1.25, 1.5, 1.5, 1.75, False)
        ' The box for those hours is emptied.
        Campo(j, "txtH1LD").Text = ""
        Clica(Campo(j, "btnGravar"))
        ' Both the hours and the daytime back pay come back as 0.
        Assert.Equal((0.0, 0.0), (devolvido._Horas1DL, devolvido._RetroativoDiurnas))
    End Sub

    ''' <summary>The termination editor refuses a taxable total ("Total Tributável") of 400 with no termination total; closed then, the salary saved keeps no taxable termination total.</summary>
    <Fact>
    Public Sub Editor_CessacaoRecusadaNaoFicaNoVencimento()
        Const P As Integer = 95247
        Entra(P)
        Dim tv = AbreVencimento(P)
        Dim j = AcrescentaEAbre(Of JIndemnizacaoPorCessacaoFuncoes)(tv, 19)
        ' A termination total of 0 with 400 taxable, which Gravar refuses.
        Campo(j, "txtRescisaoTotal").Text = "0"
        Campo(j, "txtRescisaoTotalIRS").Text = "400"
        Clica(Campo(j, "CmdGravar"))
        j.Close()
        ' Closes the OK boxes left open by the refusal.
        For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList()
            m.Close()
        Next
        CType(Campo(tv, "btnGravar"), System.Windows.Forms.Button).PerformClick()
        ' The saved salary holds 0, or NULL, as RescisaoTotalIRS.
        Assert.Equal(0.0, CDbl(SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(RescisaoTotalIRS, 0) FROM Vencimentos WHERE FK_Pessoal = @p", SQL.Parameter("p", P)).Rows(0)(0)))
    End Sub

    ''' <summary>JTrabalhoNoct: 2.5 night hours (22-hour week, base 2000) give the allowance of 2.5 hours, not of hours rounded to a whole number, and the line keeps it.</summary>
    <Fact>
    Public Sub Editor_TrabalhoNoturnoHorasComFracao()
        Const P As Integer = 95247
        Entra(P)
        Dim tv = AbreVencimento(P)
        Dim j = AcrescentaEAbre(Of JTrabalhoNoct)(tv, 32)
        ' 2.5 is written with the current culture's decimal mark.
        Campo(j, "txtHoras").Text = CStr(2.5)
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Campo(j, "txtHoras"), {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        ' 2000 × 12 / (52 × 22) × 25 % × 2.5, rounded only at the end: 20.979… × 0.25 × 2.5 =
        ' 13.11.
        Dim valor = Math.Round(2000 * 12 / (52 * 22.0) * 0.25 * 2.5, 2)
        Clica(Campo(j, "CmdGravar"))
        Dim g = CType(tv.Controls.Find("DGAbonos", True).Single(), System.Windows.Forms.DataGridView)
        Assert.Equal(valor, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOVencimentoAbono)).Single(Function(a) a.Codigo_Abono = "D320").Valor_Abono)
    End Sub

    ''' <summary>JRetroactivosVencimentosBase on a 2022 month (IRS by the person's rate): Gravar keeps as IRS difference the month's new IRS less the IRS already withheld.</summary>
    <Fact>
    Public Sub Retroactivo_DiferencaIRSAntesDeJunho2023()
        Const P As Integer = 95248
        Entra(P)
        ' Retroactive month 3 has a salary of 2000 plus a fixed 500, with 100 of IRS already
        ' withheld.
        Dim retro As New DTOVencBaseRetroactivo With {.Mes_Retroactivo = 3, .Vencimento_Mes = 2000, .IRS_Descontado = 100, .Sinal_Positivo = True, .Valor_Fixo = 500}
        Dim j As New JRetroactivosVencimentosBase With {.DTOVencRetro = retro, .PKPessoal = P, .AnoVenc = 2022, .PDocente = True}
        j.PopulateForm(Nothing, 3, 3, False, True, New DTOVencimento)
        Clica(Campo(j, "CmdGravar"))
        ' The new IRS is 2500 × the person's rate for that year, rounded to whole units. The
        ' difference is that amount less 100.
        Dim irs = InovarServices.GLOBAL_.UtilService.Arredonda(2500 * New UtilVencimentosService().DaTaxaIRSFuncionario(P, False, 2022, 2500), 0)
        Assert.Equal(irs - 100, retro.IRS_Diferenca)
    End Sub

    ''' <summary>JDiferencaIRS and JDiferencaIRSSupl: a month's IRS edited to 130, then Recalcular answered Não; confirming keeps 130 and reports the change.</summary>
    <Fact>
    Public Sub DiferencaIRS_EdicaoFicaAoRecusarRecalcular()
        Dim mudou = 0
        ' The month's IRS goes from 100 to 120 before the edit.
        Dim det As New DTOVencimentoDescontoIRSRetroDetail With {._NomeMes = "Março", ._ValorIRSInicial = 100, ._ValorIRSFinal = 120}
        Dim j As New JDiferencaIRS
        AddHandler j.MudouValoresIRS, Sub() mudou += 1
        j.PopulateForm(New List(Of DTOVencimentoDescontoIRSRetroDetail) From {det}, New DTOVencimentoDescontoIRS, 0, True, 111, False)
        EditaRecusaRecalcularEGrava(j)
        Dim supl As New DTOVencimentoDescIRSRetroSuplDetail With {._NomeMes = "Março", ._ValorIRSInicial = 100, ._ValorIRSFinal = 120}
        Dim js As New JDiferencaIRSSupl
        AddHandler js.MudouValoresIRS, Sub() mudou += 1
        js.PopulateForm(New List(Of DTOVencimentoDescIRSRetroSuplDetail) From {supl}, New DTOVencimentoDescIRSSuplementar, 0, True, 111, False)
        EditaRecusaRecalcularEGrava(js)
        ' Each editor raised MudouValoresIRS once, and both months keep 130.
        Assert.Equal((2, 130.0, 130.0), (mudou, det._ValorIRSFinal, supl._ValorIRSFinal))
    End Sub

    Private Shared Sub EditaRecusaRecalcularEGrava(j As System.Windows.Forms.Form)
        Dim g = CType(Campo(j, "DGIRS"), System.Windows.Forms.DataGridView)
        ' The value is put in the cell, and the form's DGIRS_CellEndEdit handler is called by
        ' reflection, as the end of an edit would call it.
        g.Rows(0).Cells("dgtIRSDescontar").Value = "130"
        j.GetType().GetMethod("DGIRS_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(j, {g, New Gizmox.WebGUI.Forms.DataGridViewCellEventArgs(g.Columns("dgtIRSDescontar").Index, 0)})
        ' Recalcular asks first. The last yes/no box's "Não" is found among its controls' children
        ' and clicked, and then Gravar is clicked.
        Clica(Campo(j, "btRecalcular"))
        Dim q = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last()
        Clica(q.Controls.Cast(Of System.Windows.Forms.Control)().SelectMany(Function(c) c.Controls.OfType(Of System.Windows.Forms.Button)()).Single(Function(b) b.Text = "Não"))
        Clica(Campo(j, "CmdGravar"))
    End Sub

End Class
