Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class IRSService

        ''' <summary>True when the IRS withholding tables of that civil year are not loaded yet (no TabelaIRS rows for it).</summary>
        Public Function VerificaPrecisaActualizarTabelasIRS(AnoCivil As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM TabelaIRS WHERE Ano = @ano LIMIT 1", SQL.Parameter("ano", AnoCivil)).Rows.Count = 0
        End Function

    End Class

End Namespace
