Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's payroll sheets (FolhasVencimentos of the Pessoal database).</summary>
    Partial Public Class UtilVencimentosFolhas

        ''' <summary>True when a payroll sheet of the month and funding source has a payment date: its salaries can no longer change.</summary>
        Public Function CheckFolhasVencimentosJaTemPagamento(IDEscola As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE Fk_Escola = @escola AND Ano = @ano AND Mes = @mes AND FonteFinanciamento = @ff AND DataPagamento IS NOT NULL",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
            Return CInt(dt.Rows(0)(0)) > 0
        End Function

        ''' <summary>Whether each funding source has at most one payroll sheet in the month: a sheet then holds every employment link.</summary>
        Public Function VerificaFolhaVencimentosUnicaAnoMes(IDEscola As Integer, Ano As Integer, Mes As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT FonteFinanciamento FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m GROUP BY FonteFinanciamento HAVING COUNT(*) > 1",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows.Count = 0
        End Function

        ''' <summary>
        ''' Each staff member's amount of a deduction in the month's salaries of a funding source (of
        ''' the link, unless the sheet is the only one or the link is 0), for JRelDescontos: the
        ''' process number in FK_Vencimento, the name in Nome_Desconto, the previous month's amount
        ''' in TaxaIRS_Retroactivo and the difference in TaxaIRS_Vencimento.
        ''' </summary>
        Public Function DaValoresDescontosFolhaVencimentosComFuncionarios(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, FK_Vinculo As Integer, FolhaUnica As Boolean,
                                                                          FK_Desconto As Integer) As List(Of DALDTOs.DTOVencimentoDesconto)
            Dim anterior = If(Mes = 1, {Ano - 1, 12}, {Ano, Mes - 1})
            Dim valor = "(SELECT SUM(vd.Valor) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento WHERE v.FK_Pessoal = p.PK_Pessoal AND v.FK_Escola = @e " &
                        "AND v.FonteFinanciamento = @ff AND vd.FK_Desconto = @d AND (@unica OR @vinc = 0 OR v.FK_Vinculo = @vinc) AND v.Ano = {0} AND v.Mes = {1})"
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM (SELECT p.Numproc, p.Nome, " & String.Format(valor, "@a", "@m") & " AS Valor, " & String.Format(valor, "@aa", "@ma") & " AS Anterior FROM Pessoal p) x " &
                         "WHERE Valor IS NOT NULL ORDER BY Nome", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("aa", anterior(0)),
                         SQL.Parameter("ma", anterior(1)), SQL.Parameter("ff", FF), SQL.Parameter("d", FK_Desconto), SQL.Parameter("unica", FolhaUnica), SQL.Parameter("vinc", FK_Vinculo)).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DALDTOs.DTOVencimentoDesconto With {.FK_Vencimento = VencimentosService.Inteiro(r("Numproc")), .FK_Desconto = FK_Desconto, .Nome_Desconto = VencimentosService.Texto(r("Nome")),
                    .Valor_Desconto = VencimentosService.Numero(r("Valor")), .TaxaIRS_Retroactivo = VencimentosService.Numero(r("Anterior")),
                    .TaxaIRS_Vencimento = GLOBAL_.UtilService.Arredonda(VencimentosService.Numero(r("Valor")) - VencimentosService.Numero(r("Anterior")), 2)}).ToList()
        End Function

    End Class

End Namespace
