Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>The IRS withholding tables (TabelaIRS of the Pessoal database) and the withholding they give.</summary>
    Public Class TabelasIRSService

        ''' <summary>The table of a person's situation: 3 married with one earner, 2 single with dependents, 1 otherwise.</summary>
        Public Shared Function DaTabela(TitularesIRS As Integer, Dependentes As Integer) As Integer
            If TitularesIRS = 1 Then Return 3
            If Dependentes > 0 Then Return 2
            Return 1
        End Function

        ''' <summary>
        ''' The withholding on a month's taxable pay: the first bracket of the year's table whose limit
        ''' the pay does not exceed gives pay x rate - deduction - dependents x deduction per
        ''' dependent, never below zero, rounded to the cent. No bracket (or no table) gives none.
        ''' </summary>
        Public Function CalculaRetencao(Ano As Integer, Tabela As Integer, Tributavel As Double, Dependentes As Integer) As DTOVencimentoDescontoIRS
            Dim irs As New DTOVencimentoDescontoIRS With {.Tributavel = Tributavel, .Dependentes = Dependentes}
            Dim anoTabela = SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Ano) FROM TabelaIRS WHERE Ano <= @ano AND Tabela = @tabela", SQL.Parameter("ano", Ano), SQL.Parameter("tabela", Tabela))
            If IsDBNull(anoTabela.Rows(0)(0)) Then Return irs
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Taxa, ParcelaAbater, ParcelaDependente FROM TabelaIRS WHERE Ano = @ano AND Tabela = @tabela AND Limite >= @valor ORDER BY Limite LIMIT 1",
                           SQL.Parameter("ano", anoTabela.Rows(0)(0)), SQL.Parameter("tabela", Tabela), SQL.Parameter("valor", Tributavel))
            If dt.Rows.Count = 0 Then Return irs
            irs.Taxa = CDbl(dt.Rows(0)("Taxa")) / 100
            irs.Parcela_Abater = CDbl(dt.Rows(0)("ParcelaAbater"))
            Dim valor = Tributavel * irs.Taxa - irs.Parcela_Abater - Dependentes * CDbl(dt.Rows(0)("ParcelaDependente"))
            irs.Valor_Desconto = If(valor > 0, UtilService.Arredonda(valor, 2), 0)
            Return irs
        End Function

        ''' <summary>
        ''' A salary split over funding sources: when the person's salaries of the same month on other
        ''' sources are saved, the rate comes from the table on the whole month's taxable pay and
        ''' this salary withholds that rate of its own taxable pay.
        ''' </summary>
        Public Sub CheckIRSVencPartidosJaGravados(Desconto As DTOVencimentoDesconto, Ano As Integer, Mes As Integer, Venc As DTOVencimento)
            Dim df = Venc.Vencimentos_DadosFunc
            Dim outros = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(SUM(vd.Incidencia), 0) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                               "JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE v.FK_Pessoal = @pessoa AND v.Ano = @ano AND v.Mes = @mes AND v.FonteFinanciamento <> @ff AND d.Tipo = 5",
                               SQL.Parameter("pessoa", df.FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", df.Fonte_Financiamento))
            Dim outroTributavel = CDbl(outros.Rows(0)(0))
            If outroTributavel = 0 OrElse Desconto.DTO_DescIRS Is Nothing Then Exit Sub
            Dim proprio = Desconto.DTO_DescIRS.Tributavel
            Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT TotalDependentes, TitularesIRS FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", df.FK_Pessoal))
            Dim dependentes = If(p.Rows.Count = 1, VencimentosService.Inteiro(p.Rows(0)(0)), 0)
            Dim todo = CalculaRetencao(Ano, DaTabela(If(p.Rows.Count = 1, VencimentosService.Inteiro(p.Rows(0)(1)), 0), dependentes), proprio + outroTributavel, dependentes)
            Desconto.Valor_Desconto = UtilService.Arredonda(todo.Valor_Desconto * proprio / (proprio + outroTributavel), 2)
            Desconto.TaxaIRS_Vencimento = todo.Taxa
            Desconto.DTO_DescIRS.Valor_Desconto = Desconto.Valor_Desconto
        End Sub

        ''' <summary>The withholding of a month's taxable pay in the person's table (by the IRS data of the staff record); none when exempt.</summary>
        Public Shared Function RetencaoDaPessoa(FK_Pessoal As Integer, Ano As Integer, Tributavel As Double) As DTOVencimentoDescontoIRS
            Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT TotalDependentes, TitularesIRS, Isento_IRS FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Dim dependentes = If(p.Rows.Count = 1, VencimentosService.Inteiro(p.Rows(0)("TotalDependentes")), 0)
            If p.Rows.Count = 1 AndAlso VencimentosService.Inteiro(p.Rows(0)("Isento_IRS")) <> 0 Then Return New DTOVencimentoDescontoIRS With {.Tributavel = Tributavel, .Dependentes = dependentes}
            Return New TabelasIRSService().CalculaRetencao(Ano, DaTabela(If(p.Rows.Count = 1, VencimentosService.Inteiro(p.Rows(0)("TitularesIRS")), 0), dependentes), Tributavel, dependentes)
        End Function

        ''' <summary>
        ''' The IRS of a month's pay with its retroactive added (JRetroactivosVencimentosBase): the
        ''' rate of the person's table for the month's pay with the retroactive, and that rate of the
        ''' retroactive; True when a table gave the rate.
        ''' </summary>
        Public Function GetValorIRSParaRetroativoVencimento(FK_Pessoal As Integer, Ano As Integer, ValorMes As Double, MesVencimento As Integer, MesRetroativo As Integer,
                                                            TipoTaxa As Object, Tributavel As Object, Retroativo As Double) As Tuple(Of Double, Double, Boolean)
            Dim r = RetencaoDaPessoa(FK_Pessoal, Ano, ValorMes)
            Return Tuple.Create(r.Taxa, UtilService.Arredonda(Retroativo * r.Taxa, 2), r.Taxa <> 0)
        End Function

    End Class

End Namespace
