Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosService

        ''' <summary>
        ''' Rewrites every staff name: tipo 1 in capitals, 2 in small letters, 3 with a capital at the
        ''' start of each word. Returns how many names changed.
        ''' </summary>
        Public Function AlteraNomesPessoal(tipo As Integer, utilizadorLog As String) As Integer
            Dim n = 0
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Nome FROM Pessoal WHERE Nome IS NOT NULL").Rows
                Dim nome = CStr(r(1))
                Dim pt As New Globalization.CultureInfo("pt-PT")
                Dim novo = If(tipo = 1, nome.ToUpper(pt), If(tipo = 2, nome.ToLower(pt), pt.TextInfo.ToTitleCase(nome.ToLower(pt))))
                If novo = nome Then Continue For
                n += SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Nome = @n WHERE PK_Pessoal = @pk", SQL.Parameter("n", novo), SQL.Parameter("pk", r(0)))
            Next
            Return n
        End Function

        ''' <summary>Gives the staff member with process number antigo the number novo; False, and nothing changed, when antigo does not exist or novo is taken.</summary>
        Public Function AlteraNumeroProcesso(antigo As Integer, novo As Integer, utilizadorLog As String) As Boolean
            If New PessoalService().GetPKPessoalPeloProcesso(novo) <> 0 Then Return False
            Return SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Numproc = @novo WHERE Numproc = @antigo", SQL.Parameter("novo", novo), SQL.Parameter("antigo", antigo)) > 0
        End Function

        ''' <summary>Joins the program's profiles that share a name: their users go to the first one and the others are removed.</summary>
        Public Sub RepairDuplicacaoPerfis()
            Dim dups = SQL.Q(SQL.BdItem.Utilizadores, "SELECT d.PK_PerfilDaAplicacao, (SELECT MIN(o.PK_PerfilDaAplicacao) FROM PerfilDaAplicacao o WHERE o.FK_Aplicacao = d.FK_Aplicacao AND o.Nome = d.Nome) " &
                                                      "FROM PerfilDaAplicacao d WHERE EXISTS (SELECT 1 FROM PerfilDaAplicacao o WHERE o.FK_Aplicacao = d.FK_Aplicacao AND o.Nome = d.Nome AND o.PK_PerfilDaAplicacao < d.PK_PerfilDaAplicacao)")
            For Each r As DataRow In dups.Rows
                SQL.X(SQL.BdItem.Utilizadores, "INSERT IGNORE INTO UtilizadorNoPerfil (FK_Utilizador, FK_PerfilDaAplicacao) SELECT FK_Utilizador, @k FROM UtilizadorNoPerfil WHERE FK_PerfilDaAplicacao = @d; " &
                      "DELETE FROM UtilizadorNoPerfil WHERE FK_PerfilDaAplicacao = @d; DELETE FROM PerfisManuais WHERE FK_PerfilDaAplicacao = @d; DELETE FROM PerfilDaAplicacao WHERE PK_PerfilDaAplicacao = @d",
                      SQL.Parameter("k", r(1)), SQL.Parameter("d", r(0)))
            Next
        End Sub

    End Class

End Namespace
