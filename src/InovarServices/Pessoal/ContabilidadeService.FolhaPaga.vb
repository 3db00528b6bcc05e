Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ContabilidadeService

        ''' <summary>Whether a payroll sheet (FolhasVencimentos) has been paid: it has a payment date.</summary>
        Public Function CheckFolhaVencimentosEstaPaga(PK_Folha As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE PK_FolhaVencimentos = @f AND DataPagamento IS NOT NULL", SQL.Parameter("f", PK_Folha)).Rows(0)(0)) > 0
        End Function

    End Class

End Namespace
