Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_.Politicas

    Partial Public Class PoliticasController

        ''' <summary>True when the user is one of the data protection officers (DPO table of the RGPD database).</summary>
        Public Shared Function IsUser_DPO(pkUtilizador As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.RGPD, "SELECT 1 FROM DPO WHERE FK_Utilizador = @utilizador", SQL.Parameter("utilizador", pkUtilizador)).Rows.Count > 0
        End Function

    End Class

End Namespace
