Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_.MFA

    ''' <summary>The users' second-factor state (MfaUtilizador of the Utilizadores database).</summary>
    Public Class MfaDataService

        ''' <summary>True when the user is made to set up the second factor for the application.</summary>
        Public Shared Function ForceMfaEnabled(idUtilizador As Object, idAplicacao As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Utilizadores, "SELECT 1 FROM MfaUtilizador WHERE FK_Utilizador = @utilizador AND FK_Aplicacao = @aplicacao AND Forcado = 1",
                         SQL.Parameter("utilizador", idUtilizador), SQL.Parameter("aplicacao", idAplicacao)).Rows.Count > 0
        End Function

    End Class

End Namespace
