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

    End Class

End Namespace
