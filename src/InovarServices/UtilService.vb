Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>General settings of the school's configuration (the one row of Config in the Pessoal database).</summary>
    Partial Public Class UtilService

        ''' <summary>True when an executive's absences need prior authorisation (Config.AutorizacaoFaltasExecutivo); False when the row or the value is missing.</summary>
        Public Function VerificaAutorizacaoFaltasExecutivo() As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT AutorizacaoFaltasExecutivo FROM Config WHERE Pk_Config = @pk", SQL.Parameter("pk", 1))
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return False
            Return CBool(dt.Rows(0)(0))
        End Function

    End Class

End Namespace
