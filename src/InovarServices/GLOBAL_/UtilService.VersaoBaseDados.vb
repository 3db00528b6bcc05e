Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>The Pessoal database's version, its latest update, as major and minor joined by a dot or not (as Utils.ConstroiVersaoDoPrograma); "" when none is recorded.</summary>
        Public Function DaVersaoBaseDadosPessoal(ComPonto As Boolean) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Major, Minor FROM VersaoBaseDados ORDER BY DataActualizacao DESC, PK_VersaoBaseDados DESC LIMIT 1")
            If dt.Rows.Count = 0 Then Return ""
            Return dt.Rows(0)("Major") & If(ComPonto, ".", "") & dt.Rows(0)("Minor")
        End Function

    End Class

End Namespace
