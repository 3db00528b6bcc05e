Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class NotasMensaisService

        ''' <summary>Deletes the month's notes of a place (SS, CGA, ADSE ...) written by the program (Sistema) or, when not, the users' ones: a recalculated file starts with no notes.</summary>
        Public Sub ApagarNotasMensais(IDEscola As Integer, Ano As Integer, Mes As Integer, Local As String, Sistema As Boolean)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM NotasMensais WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND Local = @l AND Sistema = @s",
                  SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("l", Local), SQL.Parameter("s", Sistema))
        End Sub

    End Class

End Namespace
