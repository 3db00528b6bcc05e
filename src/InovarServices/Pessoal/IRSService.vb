Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>The IRS lists of the payroll: what each person earned and had withheld in a month or a year, from the saved salaries.</summary>
    Public Class IRSService

        ''' <summary>
        ''' One line per person with saved salaries in the month (Mes 0: the whole year): income (the
        ''' pay IRS fell on; all allowances when it has no IRS line), IRS withheld, compulsory
        ''' contributions (social security and CGA), ADSE and supplementary IRS, by process number.
        ''' </summary>
        Public Function DaLinhasIRS(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTOLinhaFicheiroIRS)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT v.FK_Pessoal, p.Numproc, p.Nome, p.NumContribuinte, " &
                "SUM(COALESCE((SELECT SUM(vd.Incidencia) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = v.PK_Vencimento AND d.Tipo = 5), v.TotalAbonos)) AS Rendimento, " &
                "SUM((SELECT COALESCE(SUM(vd.Valor), 0) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = v.PK_Vencimento AND d.Tipo = 5)) AS IRS, " &
                "SUM((SELECT COALESCE(SUM(vd.Valor), 0) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = v.PK_Vencimento AND d.Tipo IN (4, 12))) AS Contribuicoes, " &
                "SUM((SELECT COALESCE(SUM(vd.Valor), 0) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = v.PK_Vencimento AND d.Tipo IN (3, 33))) AS ADSE, " &
                "SUM((SELECT COALESCE(SUM(vd.Valor), 0) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = v.PK_Vencimento AND d.Tipo = 555)) AS IRSSupl " &
                "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @escola AND v.Ano = @ano AND (@mes = 0 OR v.Mes = @mes) " &
                "GROUP BY v.FK_Pessoal, p.Numproc, p.Nome, p.NumContribuinte ORDER BY p.Numproc",
                SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
            Return dt.Rows.Cast(Of DataRow)().Select(Function(r) New DTOLinhaFicheiroIRS With {
                .FK_Pessoal = CInt(r("FK_Pessoal")), .Numero_Processo = VencimentosService.Inteiro(r("Numproc")), .Nome_Funcionario = VencimentosService.Texto(r("Nome")),
                .NIF_Funcionario = VencimentosService.Texto(r("NumContribuinte")), .Tipo_Rendimento = "A", .Mes = Mes,
                .Rendimentos_Ano = UtilService.Arredonda(VencimentosService.Numero(r("Rendimento")), 2), .Retencao_Ano = UtilService.Arredonda(VencimentosService.Numero(r("IRS")), 2),
                .Contribuicao_Final = UtilService.Arredonda(VencimentosService.Numero(r("Contribuicoes")), 2), .Contribuicao_ADSE = UtilService.Arredonda(VencimentosService.Numero(r("ADSE")), 2),
                .Desconto_IRSSuplementar = UtilService.Arredonda(VencimentosService.Numero(r("IRSSupl")), 2)}).ToList()
        End Function

    End Class

End Namespace
