Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosService

        ''' <summary>The employer's ADSE rate as a fraction (the ADSE deduction's employer rate: 2.5 gives 0.025).</summary>
        Public Function DaTaxaADSEEntidadePatronal(EntidadePublica As Boolean, Ano As Integer, Mes As Integer) As Double
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT TaxaEntidade FROM Descontos WHERE Tipo IN (3, 33) ORDER BY Tipo, PK_Desconto LIMIT 1", SQL.EmptyParam).Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault()) / 100
        End Function

    End Class

End Namespace
