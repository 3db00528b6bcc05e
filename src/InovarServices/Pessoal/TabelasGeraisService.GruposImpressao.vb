Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class TabelasGeraisService

        ''' <summary>The report's print groups, by name; Registos holds the keys comma-separated.</summary>
        Public Function GetGrupoImpressao(CodigoReport As String) As List(Of DTOGrupoImpressao)
            ' Registos comes back as a list by splitting on commas with empty entries dropped, so
            ' "4,,9" gives {"4","9"} and an empty value gives an empty list; SaveGrupoImpressao
            ' stores the list with the reverse join.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM GruposImpressao WHERE CodigoReport = @c ORDER BY NomeGrupo", SQL.Parameter("c", CodigoReport)).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTOGrupoImpressao(CInt(r("PK_GrupoImpressao")), CodigoReport, r("NomeGrupo").ToString(), r("Observacoes").ToString(), r("Registos").ToString().Split({","c}, StringSplitOptions.RemoveEmptyEntries).ToList())).ToList()
        End Function

        ''' <summary>
        ''' True when another group of the same report already uses the name. The group's own key is
        ''' excluded, so a group re-saved under its own name is not reported; a new group passes 0.
        ''' </summary>
        Public Function CheckJaExisteNomeGrupoImpressao(PK As Integer, CodigoReport As String, Nome As String) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM GruposImpressao WHERE CodigoReport = @c AND NomeGrupo = @n AND PK_GrupoImpressao <> @pk", SQL.Parameter("c", CodigoReport), SQL.Parameter("n", Nome), SQL.Parameter("pk", PK)).Rows.Count > 0
        End Function

        ''' <summary>Inserts (key 0) or updates the group and returns its key.</summary>
        Public Function SaveGrupoImpressao(g As DTOGrupoImpressao, LogUser As String) As Integer
            ' One parameter set serves both statements; the UPDATE does not use @c, so an existing
            ' group's report code never changes.
            Dim ps = {SQL.Parameter("pk", g._PKGrupoImpressao), SQL.Parameter("c", g._CodigoReport), SQL.Parameter("n", g._NomeGrupo), SQL.Parameter("o", g._Observacoes), SQL.Parameter("r", String.Join(",", g._RegistosList)), SQL.Parameter("l", LogUser)}
            If g._PKGrupoImpressao > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE GruposImpressao SET NomeGrupo = @n, Observacoes = @o, Registos = @r, LogUser = @l WHERE PK_GrupoImpressao = @pk", ps)
                Return g._PKGrupoImpressao
            End If
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO GruposImpressao (CodigoReport, NomeGrupo, Observacoes, Registos, LogUser) VALUES (@c, @n, @o, @r, @l); SELECT LAST_INSERT_ID()", ps).Rows(0)(0))
        End Function

        Public Sub DeleteGrupoImpressao(PK As Integer, LogUser As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GruposImpressao WHERE PK_GrupoImpressao = @pk", SQL.Parameter("pk", PK))
        End Sub

    End Class

End Namespace
