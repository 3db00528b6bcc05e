Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>
        ''' PE074, the Mod. RF3 funds request of a month and funding source: a line per economic classification of the
        ''' allowances paid (classification, designation, internal code), its amounts under activities 190, 191, 192, 197,
        ''' 198, 199, 957 and 519 (C1-C8) and their total.
        ''' </summary>
        Public Function PrintMapa074(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, NIFEscola As String) As DataTable
            Dim Coluna = Function(Activ As Integer, Nome As String) "SUM(IF(v.Actividade = " & Activ & ", a.Valor, 0)) AS " & Nome
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(r.ClassificacaoEconomica, '') AS ClassificacaoEconomica, IFNULL(r.Designacao, '') AS Designacao, IFNULL(r.CodigoInterno, '') AS CodigoInterno, " &
                         Coluna(GLOBAL_.ActivService.GetAtiv_190(Ano), "C1") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_191(Ano, NIFEscola), "C2") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_192(Ano, NIFEscola), "C3") & ", " &
                         Coluna(GLOBAL_.ActivService.GetAtiv_197(Ano), "C4") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_198(Ano), "C5") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_199(Ano), "C6") & ", " &
                         Coluna(GLOBAL_.ActivService.GetAtiv_957(), "C7") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_519(Ano), "C8") & ", SUM(a.Valor) AS Total " &
                         "FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento LEFT JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono " &
                         "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff " &
                         "GROUP BY r.ClassificacaoEconomica, r.Designacao, r.CodigoInterno ORDER BY r.ClassificacaoEconomica, r.Designacao",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF))
        End Function

        ''' <summary>
        ''' PE033/PE034, the month's bank relation: a table per bank (staff member, bank, IBAN, net pay and the part of it from
        ''' FF 111, 123 and 242), then the summary: per bank, the staff paid and the amount. FF 0 takes every funding source.
        ''' </summary>
        Public Function ImprimirMapa033(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As List(Of DataTable)
            Return RelacaoBancos(IDEscola, Ano, Mes, "IFNULL(p.IBAN, '')", If(FF = 0, "", " AND v.FonteFinanciamento = " & FF), 1, Ano)
        End Function

        ''' <summary>PE033 of a multi-currency school: "EURO" the staff paid in euros, else those with an account in the other currency, at the month's exchange rate (whole units).</summary>
        Public Function ImprimirMapa033MultiMoeda(IDEscola As Integer, Ano As Integer, Mes As Integer, Moeda As String) As List(Of DataTable)
            If Moeda = "EURO" Then Return RelacaoBancos(IDEscola, Ano, Mes, "IFNULL(p.IBAN, '')", " AND IFNULL(p._IBANMultiMoeda, '') = ''", 1, Ano)
            Return RelacaoBancos(IDEscola, Ano, Mes, "p._IBANMultiMoeda", " AND IFNULL(p._IBANMultiMoeda, '') <> ''", New VencimentoMultiMoedaService().GetTaxaCambioMultiMoeda(IDEscola, Ano, Mes), Ano)
        End Function

        Private Shared Function RelacaoBancos(IDEscola As Integer, Ano As Integer, Mes As Integer, Conta As String, Filtro As String, Taxa As Double, AnoFF As Integer) As List(Of DataTable)
            Dim Parte = Function(Fonte As String) "ROUND(SUM(IF(v.FonteFinanciamento = " & Fonte & ", v.TotalReceber, 0)) * @t, 2)"
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Nome AS NomeFuncionario, IFNULL(b.NomeBanco, '') AS NomeBanco, " & Conta & " AS IBAN, ROUND(SUM(v.TotalReceber) * @t, 2) AS Importancia, " &
                           Parte(GLOBAL_.FFService.GetFF_111(AnoFF, "")) & " AS FF111, " & Parte(GLOBAL_.FFService.GetFF_123(AnoFF, Mes, "")) & " AS FF123, " & Parte(GLOBAL_.FFService.GetFF_243(AnoFF, "")) & " AS FF242 " &
                           "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN Bancos b ON b.CodigoBanco = SUBSTRING(REPLACE(" & Conta & ", ' ', ''), 5, 4) " &
                           "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m" & Filtro & " GROUP BY p.PK_Pessoal, p.Nome, b.NomeBanco, " & Conta & " ORDER BY NomeBanco, p.Nome",
                           SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("t", Taxa))
            If Taxa <> 1 Then dt.Rows.Cast(Of DataRow).ToList.ForEach(Sub(r) r("Importancia") = Math.Round(CDbl(r("Importancia"))))
            Dim Lista = dt.AsEnumerable.GroupBy(Function(r) CStr(r("NomeBanco"))).Select(Function(g) g.CopyToDataTable).ToList
            Dim Resumo As New DataTable
            Resumo.Columns.Add("NomeBanco", GetType(String)) : Resumo.Columns.Add("NumFuncionarios", GetType(Integer)) : Resumo.Columns.Add("Importancia", GetType(Double))
            For Each t In Lista
                Resumo.Rows.Add(t.Rows(0)("NomeBanco"), t.Rows.Count, t.AsEnumerable.Sum(Function(r) CDbl(r("Importancia"))))
            Next
            Lista.Add(Resumo)
            Return Lista
        End Function

    End Class

End Namespace
