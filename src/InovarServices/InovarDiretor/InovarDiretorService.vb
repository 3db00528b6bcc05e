Imports InovarMais.Core

Namespace Global.InovarServices.InovarDiretor

    ''' <summary>Access from the director's application (Aplicacao INOVARDIRETOR of the Utilizadores database).</summary>
    Public Class InovarDiretorService

        ''' <summary>True when the user holds a profile of the director's application.</summary>
        Public Shared Function PodeAceder(pkUtilizador As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Utilizadores, "SELECT 1 FROM UtilizadorNoPerfil up JOIN PerfilDaAplicacao p ON p.PK_PerfilDaAplicacao = up.FK_PerfilDaAplicacao " &
                         "JOIN Aplicacao a ON a.PK_Aplicacao = p.FK_Aplicacao WHERE up.FK_Utilizador = @utilizador AND a.Nome = 'INOVARDIRETOR'",
                         SQL.Parameter("utilizador", pkUtilizador)).Rows.Count > 0
        End Function

    End Class

End Namespace
