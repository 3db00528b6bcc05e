Imports System.Globalization
Imports InovarMais.Core

Namespace Global.InovarServices

    ''' <summary>Values kept under a key in the Preferencias table, written and read in the invariant culture.</summary>
    Public Class PreferenceService

        ''' <summary>The value under the key; the type's default when there is none.</summary>
        Public Shared Function [Get](Of T)(chave As String) As T
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Valor FROM Preferencias WHERE Chave = @chave", SQL.Parameter("chave", chave))
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return Nothing
            Return CType(Convert.ChangeType(dt.Rows(0)(0), GetType(T), CultureInfo.InvariantCulture), T)
        End Function

        Public Shared Sub Save(chave As String, valor As Object)
            SQL.X(SQL.BdItem.Pessoal, "REPLACE INTO Preferencias (Chave, Valor) VALUES (@chave, @valor)",
                  SQL.Parameter("chave", chave), SQL.Parameter("valor", Convert.ToString(valor, CultureInfo.InvariantCulture)))
        End Sub

    End Class

End Namespace
