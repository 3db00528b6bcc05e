Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_.MFA

    ''' <summary>The second-factor settings of the profiles (MfaPerfil of the Utilizadores database).</summary>
    Public Class MfaConfigService

        ''' <summary>The key of the application's profile of that name; 0 when there is none.</summary>
        Public Shared Function GetIdPerfilPorNome(idAplicacao As Integer, nome As String) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Utilizadores, "SELECT PK_PerfilDaAplicacao FROM PerfilDaAplicacao WHERE FK_Aplicacao = @aplicacao AND Nome = @nome",
                           SQL.Parameter("aplicacao", idAplicacao), SQL.Parameter("nome", nome))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>True when the profile must use the second factor, with no opt-out.</summary>
        Public Shared Function IsPerfilMfaObrigatorio(idPerfil As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Utilizadores, "SELECT 1 FROM MfaPerfil WHERE FK_PerfilDaAplicacao = @perfil AND Obrigatorio = 1", SQL.Parameter("perfil", idPerfil)).Rows.Count > 0
        End Function

        ''' <summary>True when the supervisor already decided on the second factor for the profile.</summary>
        Public Shared Function ExisteDecisaoGlobalPerfil(idPerfil As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Utilizadores, "SELECT 1 FROM MfaPerfil WHERE FK_PerfilDaAplicacao = @perfil AND DecisaoGlobal IS NOT NULL", SQL.Parameter("perfil", idPerfil)).Rows.Count > 0
        End Function

    End Class

End Namespace
