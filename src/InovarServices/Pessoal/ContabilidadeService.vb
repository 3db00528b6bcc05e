Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The school's accounting seen from the payroll: the revenue notes of a funds request.</summary>
    Partial Public Class ContabilidadeService

        ''' <summary>The total of the revenue notes (NotasReceita) of a funds request and funding source.</summary>
        Public Function GetTotalNotasReceita(IDEscola As Integer, Ano As Integer, NumeroRequisicao As Integer, FF As Integer) As Decimal
            Return CDec(SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(SUM(Valor), 0) FROM NotasReceita WHERE FK_Escola = @e AND Ano = @a AND Numero_Requisicao = @n AND FF = @ff",
                              SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("n", NumeroRequisicao), SQL.Parameter("ff", FF)).Rows(0)(0))
        End Function

    End Class

End Namespace
