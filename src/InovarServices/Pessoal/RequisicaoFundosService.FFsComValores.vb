Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class RequisicaoFundosService

        ''' <summary>The funding sources (FF) the month's funds requests ask money for: (month of the salaries, FF), once each.</summary>
        Public Function GetFFsDaRequisicaoFundosComValores(Ano As Integer, Mes As Integer) As List(Of Tuple(Of Integer, Integer))
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Mes_Requisicao, FF_Requisicao FROM RequisicaoFundos WHERE Ano_Requisicao = @a AND Mes_Requisicao = @m AND Valor_Requisicao > 0 ORDER BY FF_Requisicao",
                         SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows.Cast(Of DataRow).Select(Function(r) Tuple.Create(CInt(r(0)), CInt(r(1)))).ToList
        End Function

    End Class

End Namespace
