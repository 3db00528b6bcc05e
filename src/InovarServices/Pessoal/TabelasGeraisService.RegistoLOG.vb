Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TabelasGeraisService

        ''' <summary>Writes a line of the program's log (RegistoLOG): year, action, detail, the staff member it concerns (if any), who did it and when.</summary>
        Public Sub SaveRegistoLOG(ano As Integer, accao As String, descricao As String, pkPessoal As Integer?, utilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RegistoLOG (Ano, Accao, Descricao, Fk_Pessoal, Utilizador, DataRegisto) VALUES (@ano, @accao, @descricao, @pessoal, @utilizador, NOW())",
                  SQL.Parameter("ano", ano), SQL.Parameter("accao", accao), SQL.Parameter("descricao", descricao), SQL.Parameter("pessoal", pkPessoal), SQL.Parameter("utilizador", utilizador))
        End Sub

    End Class

End Namespace
