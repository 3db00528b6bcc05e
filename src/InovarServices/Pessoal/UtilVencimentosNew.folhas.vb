Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosNew

        ''' <summary>Whether the month's employer social security sheet carries a correction made from the SS file, which recalculating the sheets would undo.</summary>
        Public Function CheckMesComMesesAdicionais(Ano As Integer, Mes As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE Ano = @a AND Mes = @m AND Descricao = 'EntidadePatronal_SS' AND CorrigidaFicheiroSS <> 0",
                              SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows(0)(0)) > 0
        End Function

    End Class

End Namespace
