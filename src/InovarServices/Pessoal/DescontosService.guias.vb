Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class DescontosService

        ''' <summary>A deduction with the entity it is paid to (address, postal code, tax number, account); an empty one when the key is unknown.</summary>
        Public Function DaDadosDesconto(FK_Desconto As Integer) As DTODescontos
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos WHERE PK_Desconto = @d", SQL.Parameter("d", FK_Desconto))
            If dt.Rows.Count = 0 Then Return New DTODescontos With {.PK_Desconto = FK_Desconto}
            Dim r = dt.Rows(0)
            Return New DTODescontos With {.PK_Desconto = FK_Desconto, .Abreviatura = VencimentosService.Texto(r("Desconto")), .Desconto = VencimentosService.Texto(r("Descricao")),
                .TipoDesconto = VencimentosService.DescontoDaLinha(r).Tipo_Desconto, .Valor_Descontar = VencimentosService.Numero(r("ValorDescontar")), .Morada = VencimentosService.Texto(r("Morada")),
                .Morada2 = VencimentosService.Texto(r("Morada2")), .Codigo_Postal = VencimentosService.Texto(r("Codigo_Postal")), .Email = VencimentosService.Texto(r("Email")),
                .NumCF = VencimentosService.Texto(r("NumCF")), .NumConta = VencimentosService.Texto(r("NumConta"))}
        End Function

    End Class

End Namespace
