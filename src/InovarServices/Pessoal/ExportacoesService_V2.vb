Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class ExportacoesService_V2

        ''' <summary>The staff with their IGEFE export mark (_CampoExtra2; unmarked staff have never been taken out): active or gone, all (0), teachers (1) or non-teaching staff (2).</summary>
        Public Function GetListaPessoal_ParaExp_NaoExp(Activo As Boolean, TipoPessoal As Integer) As List(Of DTOListaPessoal)
            ' COALESCE treats a null mark as 1, i.e. to export. A person is active when they have
            ' no end date or one of today or later; @ativo False lists those whose end date has
            ' passed. Type 1 keeps Docente 'S', type 2 keeps 'N', and any other value lists
            ' everyone.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Numproc, Nome, Docente, NumContribuinte, COALESCE(_ExportarParaIGEFE, 1) AS Exp FROM Pessoal " &
                "WHERE (Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= CURDATE()) = @ativo AND (@tipo NOT IN (1, 2) OR Docente = IF(@tipo = 1, 'S', 'N')) ORDER BY Nome",
                SQL.Parameter("ativo", Activo), SQL.Parameter("tipo", TipoPessoal)).Rows.Cast(Of DataRow).Select(Function(r) New DTOListaPessoal With {
                    .PK_Pessoal = CInt(r("PK_Pessoal")), .NumProcesso = CInt(If(IsDBNull(r("Numproc")), 0, r("Numproc"))), .Nome = r("Nome").ToString, .Docente = If(IsDBNull(r("Docente")), "", r("Docente").ToString),
                    .NIF_Funcionario = If(IsDBNull(r("NumContribuinte")), "", r("NumContribuinte").ToString), ._CampoExtra2 = CBool(r("Exp"))}).ToList
        End Function

        ''' <summary>Saves the changed marks: (PK_Pessoal, old mark, new mark).</summary>
        Public Sub SaveListaPessoal_ParaExp_NaoExp(Alteracoes As List(Of Tuple(Of Integer, Boolean, Boolean)), LogUtilizador As String)
            ' Each tuple produces one UPDATE with its new mark (Item3); an empty list changes
            ' nothing.
            For Each a In Alteracoes
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET _ExportarParaIGEFE = @e WHERE PK_Pessoal = @pk", SQL.Parameter("e", a.Item3), SQL.Parameter("pk", a.Item1))
            Next
        End Sub

    End Class

End Namespace
