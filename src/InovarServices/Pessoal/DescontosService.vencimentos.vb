Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class DescontosService

        ''' <summary>Every deduction of the Descontos table.</summary>
        Public Function DaListaDescontos() As List(Of DTODescontos)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos ORDER BY PK_Desconto", SQL.EmptyParam).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTODescontos With {.PK_Desconto = CInt(r("PK_Desconto")), .Abreviatura = VencimentosService.Texto(r("Desconto")), .Desconto = VencimentosService.Texto(r("Descricao")),
                                                           .TipoDesconto = VencimentosService.DescontoDaLinha(r).Tipo_Desconto, .Valor_Descontar = VencimentosService.Numero(r("ValorDescontar"))}).ToList()
        End Function

    End Class

End Namespace
