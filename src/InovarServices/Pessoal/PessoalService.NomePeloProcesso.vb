Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The name of the staff member with the process number; "" when there is none.</summary>
        Public Function GetNomePessoalPeloProcesso(NumProcesso As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome FROM Pessoal WHERE Numproc = @p", SQL.Parameter("p", NumProcesso))
            Return If(dt.Rows.Count = 0, "", VencimentosService.Texto(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace
