Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class RubricasVencimentosService

        ''' <summary>The allowance rubrics the salary-reduction rate applies to (TabelaRubrica.AplicaTaxaReducao), by key.</summary>
        Public Function GetListaRubricasAplicarTaxaReducao(IDEscola As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE AplicaTaxaReducao = 1 ORDER BY Pk_TabelaRubrica", SQL.EmptyParam) _
                .Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

    End Class

End Namespace
