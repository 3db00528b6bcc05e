Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>General tables of the program and the users' activity.</summary>
    Partial Public Class TabelasGeraisService

        ''' <summary>When the user signed in before this sign-in (Utilizador.LoginAnterior), as "dd-MM-yyyy HH:mm"; "" when never.</summary>
        Public Function GetUltimoAcessoUtilizador(pkUtilizador As Integer, idControloDeAcesso As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Utilizadores, "SELECT LoginAnterior FROM Utilizador WHERE PK_Utilizador = @utilizador", SQL.Parameter("utilizador", pkUtilizador))
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
            Return CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm")
        End Function

    End Class

End Namespace
