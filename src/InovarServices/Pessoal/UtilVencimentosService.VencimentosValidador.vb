Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosService

        ''' <summary>The month's saved salaries, one per worker and funding source, with their totals, for the payroll validator (MenuValidacao).</summary>
        Public Function DaVencimentosValidador(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTOValidadorDadosFunc)
            ' Each Vencimentos row of the school and month gives one element. The inner join drops
            ' salaries whose person is missing from Pessoal, and an empty month gives an empty
            ' list. Ordering by name and then funding source keeps a worker's lines together. The
            ' funding source goes into Outras_Observacoes. Only a Docente value of exactly "S"
            ' marks teaching staff. The two keys use CInt directly, while the other columns go
            ' through the VencimentosService converters.
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT v.PK_Vencimento, v.FK_Pessoal, p.Numproc, p.Nome, p.Docente, v.TotalAbonos, v.TotalDescontos, v.TotalReceber, v.FonteFinanciamento " &
                "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m ORDER BY p.Nome, v.FonteFinanciamento",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows.Cast(Of DataRow).Select(Function(r) New DTOValidadorDadosFunc With {
                    .PK_Vencimento = CInt(r(0)), .PK_Pessoal = CInt(r(1)), .Numero_Processo = VencimentosService.Inteiro(r(2)), .Nome_Funcionario = VencimentosService.Texto(r(3)),
                    .Pessoal_Docente = VencimentosService.Texto(r(4)) = "S", .Valor_Abonos = VencimentosService.Numero(r(5)), .Valor_Descontos = VencimentosService.Numero(r(6)),
                    .Valor_Receber = VencimentosService.Numero(r(7)), .Outras_Observacoes = VencimentosService.Texto(r(8))}).ToList()
        End Function

    End Class

End Namespace
