Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The IRT withholding table of the Portuguese schools in Angola: table 100 of TabelaIRS, as VencimentosAngolaService reckons it.</summary>
    Public Class IRTService

        ''' <summary>
        ''' The brackets of the year's table (the latest year up to it), in the Angolan form: from the
        ''' previous limit to this one, a fixed amount plus the rate on the excess over the previous
        ''' limit. That is the same as pay x rate - deduction, the way the withholding is reckoned.
        ''' </summary>
        Public Function GetTabelaIRT(Ano As Integer) As List(Of DTOTabelaIRT)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Limite, Taxa, ParcelaAbater FROM TabelaIRS WHERE Tabela = 100 AND Ano = (SELECT MAX(Ano) FROM TabelaIRS WHERE Tabela = 100 AND Ano <= @a) ORDER BY Limite",
                           SQL.Parameter("a", Ano))
            Dim l As New List(Of DTOTabelaIRT)
            Dim anterior As Double = 0
            For Each r As DataRow In dt.Rows
                Dim taxa = CDbl(r("Taxa"))
                l.Add(New DTOTabelaIRT With {._Escalao = l.Count + 1, ._LimiteDe = If(l.Count = 0, 0, anterior + 0.01), ._LimiteAte = CDbl(r("Limite")),
                                             ._TipoParcela = "Parcela Fixa", ._ValorParcela = Math.Max(0, GLOBAL_.UtilService.Arredonda(anterior * taxa / 100 - CDbl(r("ParcelaAbater")), 2)),
                                             ._Taxa = taxa, ._TipoExcesso = "Excesso de", ._ValorExcesso = anterior})
                anterior = CDbl(r("Limite"))
            Next
            Return l
        End Function

    End Class

End Namespace
