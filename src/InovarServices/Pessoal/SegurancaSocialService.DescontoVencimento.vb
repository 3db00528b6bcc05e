Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class SegurancaSocialService

        ''' <summary>A salary's social security deduction: the sum of its remuneration lines' deductions, a line with sign "-" taken off.</summary>
        Public Function GetValorTotalDescontoVencimentoFuncionario(Linhas As List(Of DTOVencimentoDescontoSS)) As Double
            Return GLOBAL_.UtilService.Arredonda(Linhas.Sum(Function(l) If(l.Sinal_Remuneracao = "-", -l.Valor_Desconto, l.Valor_Desconto)), 2)
        End Function

    End Class

End Namespace
