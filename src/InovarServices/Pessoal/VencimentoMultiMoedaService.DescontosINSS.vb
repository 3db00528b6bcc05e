Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class VencimentoMultiMoedaService

        ''' <summary>The month's INSS deductions (type 80) of the saved salaries, a line per worker: process, name, INSS number, base, worker's and employer's parts.</summary>
        Public Function GetDescontos_INSS(IDEscola As Integer, Ano As Integer, Mes As Integer) As DataTable
            ' One row per worker, because several salaries of the month are summed together. Only
            ' deductions of type 80 are counted. MAX picks one INSS number when the deduction
            ' lines point to several records. The LEFT JOIN gives '' when there is no linked
            ' PessoalDescontos record. Incidence and employer part count NULL as 0.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc AS Processo, p.Nome, IFNULL(MAX(pd.NumBeneficiario), '') AS NumeroINSS, SUM(IFNULL(vd.Incidencia, 0)) AS Incidencia, " &
                         "SUM(vd.Valor) AS DescontoFuncionario, SUM(IFNULL(vd.ValorEntidade, 0)) AS DescontoEntidade FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                         "JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto " &
                         "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND d.Tipo = 80 GROUP BY p.PK_Pessoal, p.Numproc, p.Nome ORDER BY p.Nome",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
        End Function

    End Class

End Namespace
