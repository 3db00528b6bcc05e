Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class VencimentosServiceNew

        ''' <summary>
        ''' The month's saved salaries line by line: process, name, funding source, Abono or Desconto, code, designation and value;
        ''' a multi-currency school also gets the value at the month's exchange rate.
        ''' </summary>
        Public Function GetRelacaoAbonosDescontosVencimento(IDEscola As Integer, Ano As Integer, Mes As Integer, MultiMoeda As Boolean) As DataTable
            ' Each allowance and each deduction becomes its own row, so a staff member with
            ' several of each appears several times. The LEFT JOINs keep a line whose rubric or
            ' deduction record is missing, giving it an empty code and designation. The ORDER BY
            ' sorts the whole union, so within a name and funding source 'Abono' rows come before
            ' 'Desconto' rows.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc AS Processo, p.Nome, v.FonteFinanciamento AS FF, 'Abono' AS Tipo, IFNULL(tr.ClassificacaoEconomica, '') AS Codigo, IFNULL(tr.Designacao, '') AS Designacao, va.Valor " &
                           "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal JOIN VencimentosAbonos va ON va.FK_Vencimento = v.PK_Vencimento LEFT JOIN TabelaRubrica tr ON tr.Pk_TabelaRubrica = va.FK_Abono " &
                           "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m UNION ALL " &
                           "SELECT p.Numproc, p.Nome, v.FonteFinanciamento, 'Desconto', IFNULL(d.Desconto, ''), IFNULL(d.Descricao, ''), vd.Valor " &
                           "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento LEFT JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto " &
                           "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m ORDER BY Nome, FF, Tipo, Codigo", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            If MultiMoeda Then
                ' A single rate for the school and month is applied to every row.
                Dim Taxa = New VencimentoMultiMoedaService().GetTaxaCambioMultiMoeda(IDEscola, Ano, Mes)
                dt.Columns.Add("ValorMultiMoeda", GetType(Double))
                ' The value is read through VencimentosService.Numero, multiplied by the rate and
                ' rounded to two decimals; for example, Valor 100 and rate 1.23456 give 123.456,
                ' stored as 123.46.
                dt.AsEnumerable.ToList.ForEach(Sub(r) r("ValorMultiMoeda") = Math.Round(VencimentosService.Numero(r("Valor")) * Taxa, 2))
            End If
            Return dt
        End Function

        ''' <summary>
        ''' Each staff member's salary of the month beside the previous month's (December of the year before for January): base, gross
        ''' (pay for the schedule), allowances, deductions and net of both, and whether each pair differs (TemDiferencas*).
        ''' </summary>
        Public Function GetMapaAbonosDescontosComMesAnterior(IDEscola As Integer, Ano As Integer, Mes As Integer) As DataTable
            ' The previous month is worked out from the month this call returns, while the current
            ' month's query below still uses Mes as given.
            Dim MesNormal = UtilVencimentosService.GetMesNormalDoMesAdicional(Mes)
            ' A normal month of 1 rolls back to month 12 of Ano - 1; a normal month of 5 gives
            ' month 4 of the same year.
            Dim AnoAnt = If(MesNormal = 1, Ano - 1, Ano), MesAnt = If(MesNormal = 1, 12, MesNormal - 1)
            ' Builds a derived table that sums every salary row per staff member for one month.
            ' Bruto takes VencimentoHorario row by row and falls back to VencimentoBase when it is
            ' null. A and M are spliced in as parameter names, not values.
            Dim Mes_ = Function(Alias_ As String, A As String, M As String) "(SELECT FK_Pessoal, SUM(VencimentoBase) AS Base, SUM(IFNULL(VencimentoHorario, VencimentoBase)) AS Bruto, SUM(TotalAbonos) AS Abonos, " &
                "SUM(TotalDescontos) AS Descontos, SUM(TotalReceber) AS Liquido FROM Vencimentos WHERE FK_Escola = @e AND Ano = " & A & " AND Mes = " & M & " GROUP BY FK_Pessoal) " & Alias_
            ' The current month (a) drives the rows, so staff paid only in the previous month are
            ' absent. Staff with no previous month get zeros through the LEFT JOIN and IFNULL. Any
            ' Docente value other than 'S', including null, becomes 'N'.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT CAST(p.Numproc AS CHAR) AS Processo, p.Nome, IF(p.Docente = 'S', 'S', 'N') AS Docente, IFNULL(a.Base, 0) AS VencimentoBase, " &
                           "IFNULL(b.Bruto, 0) AS VencimentoBrutoMesAnterior, IFNULL(a.Bruto, 0) AS VencimentoBrutoMesAtual, IFNULL(b.Abonos, 0) AS TotalAbonosMesAnterior, IFNULL(a.Abonos, 0) AS TotalAbonosMesAtual, " &
                           "IFNULL(b.Descontos, 0) AS DescontosMesAnterior, IFNULL(a.Descontos, 0) AS DescontosMesAtual, IFNULL(b.Liquido, 0) AS VencimentoLiquidoMesAnterior, IFNULL(a.Liquido, 0) AS VencimentoLiquidoMesAtual " &
                           "FROM " & Mes_("a", "@a", "@m") & " LEFT JOIN " & Mes_("b", "@aa", "@ma") & " ON b.FK_Pessoal = a.FK_Pessoal JOIN Pessoal p ON p.PK_Pessoal = a.FK_Pessoal ORDER BY p.Nome",
                           SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("aa", AnoAnt), SQL.Parameter("ma", MesAnt))
            ' Each prefix must match the query's aliases once "MesAnterior" or "MesAtual" is
            ' appended, so renaming an alias breaks the lookup below.
            For Each Par In {Tuple.Create("TemDiferencasVencBruto", "VencimentoBruto"), Tuple.Create("TemDiferencasTAbonos", "TotalAbonos"), Tuple.Create("TemDiferencasDesc", "Descontos"), Tuple.Create("TemDiferencasReceber", "VencimentoLiquido")}
                dt.Columns.Add(Par.Item1, GetType(Boolean))
                ' The comparison is exact with no tolerance; a net of 900 last month and 950 now
                ' sets TemDiferencasReceber to True.
                dt.AsEnumerable.ToList.ForEach(Sub(r) r(Par.Item1) = VencimentosService.Numero(r(Par.Item2 & "MesAnterior")) <> VencimentosService.Numero(r(Par.Item2 & "MesAtual")))
            Next
            Return dt
        End Function

    End Class

End Namespace
