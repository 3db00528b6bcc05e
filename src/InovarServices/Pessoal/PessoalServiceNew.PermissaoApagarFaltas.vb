Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>Whether the user may delete absences already deducted from a salary (PermissoesExtraUtilizador).</summary>
        Public Function CheckUtilizadorComPermissaoApagarFaltasComVenc(PKPessoal As Integer, PKUtilizador As Integer) As Boolean
            ' A row counts when it belongs to the user, or to the staff record when PKPessoal is
            ' not 0. With 0 the record side is left out, so rows with no staff record are not
            ' matched.
            Dim t = SQL.Q(SQL.BdItem.Pessoal, "SELECT PodeApagarVencimentos FROM PermissoesExtraUtilizador WHERE Fk_Utilizador = @u OR (@p <> 0 AND Fk_Pessoal = @p)",
                          SQL.Parameter("@u", PKUtilizador), SQL.Parameter("@p", PKPessoal))
            ' One matching row with the flag set is enough to grant the right. No matching rows
            ' gives False.
            Return t.Rows.Cast(Of DataRow).Any(Function(r) FaltasService.Bool(r, "PodeApagarVencimentos"))
        End Function

    End Class

End Namespace
