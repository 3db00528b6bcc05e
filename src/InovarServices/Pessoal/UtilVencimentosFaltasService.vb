Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>How absence records meet the payroll.</summary>
    Public Class UtilVencimentosFaltasService

        ''' <summary>True when the record was already deducted from a salary.</summary>
        Public Function VerificaFaltaAssociadaVencimento(idFaltaFuncionario As Integer) As Boolean
            Dim t = SQL.Q(SQL.BdItem.Pessoal, "SELECT DescontouVencimento FROM FaltasFuncionario WHERE PK_FaltaFuncionario = @f", SQL.Parameter("@f", idFaltaFuncionario))
            Return t.Rows.Count > 0 AndAlso FaltasService.Bool(t.Rows(0), "DescontouVencimento")
        End Function

    End Class

End Namespace
