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
                "SELECT v.FK_Pessoal, p.Numproc, p.Nome, p.NumContribuinte, SUM(" & SqlRendimento("v") & ") AS Rendimento, SUM(" & SqlDescontos("v", "5") & ") AS IRS, " &
                "SUM(" & SqlDescontos("v", "4, 12") & ") AS Contribuicoes, SUM(" & SqlDescontos("v", "3, 33") & ") AS ADSE, SUM(" & SqlDescontos("v", "555") & ") AS IRSSupl " &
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

        ''' <summary>The income IRS fell on in a saved salary (alias v), in SQL: the IRS line's incidence, all allowances when it has none. The IRS tab and every IRS report use it.</summary>
        Friend Shared Function SqlRendimento(v As String) As String
            Return "COALESCE((SELECT SUM(vd.Incidencia) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = " & v & ".PK_Vencimento AND d.Tipo = 5), " & v & ".TotalAbonos)"
        End Function

        ''' <summary>The sum of a saved salary's (alias v) deductions of the types listed, in SQL.</summary>
        Friend Shared Function SqlDescontos(v As String, Tipos As String) As String
            Return "(SELECT COALESCE(SUM(vd.Valor), 0) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = " & v & ".PK_Vencimento AND d.Tipo IN (" & Tipos & "))"
        End Function

    End Class

End Namespace
