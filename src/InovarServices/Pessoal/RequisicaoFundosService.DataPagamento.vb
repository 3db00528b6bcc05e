Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class RequisicaoFundosService

        ''' <summary>True when a funds request of the month has a payment date: the month's salaries are paid.</summary>
        Public Function CheckRequisicaoFundosJaTemDataPagamento(IDEscola As Integer, Ano As Integer, Mes As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM RequisicaoFundos WHERE Ano_Requisicao = @ano AND Mes_Requisicao = @mes AND Data_Pagamento IS NOT NULL",
                                SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes)).Rows(0)(0)) > 0
        End Function

    End Class

End Namespace
