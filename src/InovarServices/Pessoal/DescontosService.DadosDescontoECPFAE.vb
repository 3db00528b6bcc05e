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
                .NumCF = VencimentosService.Texto(r("NumCF")), .NumConta = VencimentosService.Texto(r("NumConta")), .Desconta_ValorPerc = VencimentosService.Texto(r("DescontaValorPerc"))}
        End Function

        ''' <summary>The CPFAE file (Cofre de Previdência): a line per staff member with a CPFAE deduction (type 7) in the month's salaries, with the amount discounted.</summary>
        Public Function GeraFicheiroCPFAE(Ano As Integer, Mes As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc AS NumProcesso, p.Nome, IFNULL(MAX(pd.NumBeneficiario), '') AS NumBeneficiario, SUM(vd.Valor) AS Valor " &
                         "FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                         "LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto WHERE v.Ano = @a AND v.Mes = @m AND d.Tipo = @t GROUP BY p.PK_Pessoal, p.Numproc, p.Nome ORDER BY p.Nome",
                         SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("t", CInt(TiposDescontosVencimentos.CPFAE)))
        End Function

    End Class

End Namespace
