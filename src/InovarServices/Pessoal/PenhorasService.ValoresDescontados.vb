Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PenhorasService

        ''' <summary>The months of pay (PessoalPenhoraValoresDescontados) from which the garnishment was already discounted, by key; a garnishment with any cannot be deleted.</summary>
        Public Function GetVencimentosPessoalPenhoras(FKPessoalDesconto As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_PessoalPenhoraValoresDescontados FROM PessoalPenhoraValoresDescontados WHERE Fk_PessoalDesconto = @d",
                         SQL.Parameter("d", FKPessoalDesconto)).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
        End Function

    End Class

End Namespace
