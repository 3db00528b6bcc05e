Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The school's teaching subsystems, as its settings (Config) record them.</summary>
    Public Class SubSistema

        ''' <summary>Whether the school teaches professional courses.</summary>
        Public Shared Function TemProfissional(SoAnoAtivo As Boolean) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(TemProfissional, 0) FROM Config WHERE Pk_Config = 1")
            Return dt.Rows.Count > 0 AndAlso CBool(dt.Rows(0)(0))
        End Function

    End Class

End Namespace
