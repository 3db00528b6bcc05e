Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosService

        ''' <summary>The employer's ADSE rate as a fraction (the ADSE deduction's employer rate: 2.5 gives 0.025).</summary>
        Public Function DaTaxaADSEEntidadePatronal(EntidadePublica As Boolean, Ano As Integer, Mes As Integer) As Double
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT TaxaEntidade FROM Descontos WHERE Tipo IN (3, 33) ORDER BY Tipo, PK_Desconto LIMIT 1", SQL.EmptyParam).Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault()) / 100
        End Function

        ''' <summary>The person's employer rate of CGA (CGA) or social security as a fraction: their own when the record has one, else the deduction's.</summary>
        Public Function DaValorDescontoEntidadeFuncionario(IDFuncionario As Integer, CGA As Boolean, Angola As Boolean) As Double
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE((SELECT IF(@cga, DescontoEntidade_CGA, DescontoEntidade_SS) FROM Pessoal WHERE PK_Pessoal = @p), " &
                "(SELECT TaxaEntidade FROM Descontos WHERE Tipo = IF(@cga, 4, 12) ORDER BY PK_Desconto LIMIT 1))", SQL.Parameter("p", IDFuncionario), SQL.Parameter("cga", CGA)).Rows(0)(0)) / 100
        End Function

        ''' <summary>The CGA employer rate as a fraction (the CGA deduction's).</summary>
        Public Function GetTaxaCGAEntidadePatronal(Ano As Integer) As Double
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT TaxaEntidade FROM Descontos WHERE Tipo = 4 ORDER BY PK_Desconto LIMIT 1", SQL.EmptyParam).Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault()) / 100
        End Function

    End Class

End Namespace
