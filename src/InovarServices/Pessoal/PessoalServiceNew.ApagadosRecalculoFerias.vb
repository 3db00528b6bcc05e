Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The deleted processes, by name.</summary>
        Public Function GetListaPessoalApagado() As List(Of DTODadosFuncIdentificacao)
            Dim L As New List(Of DTODadosFuncIdentificacao)
            ' Only records marked Apagado = 1 are listed, in name order. COALESCE turns null
            ' number, name, staff type and notes into 0 or "", so the CInt and CStr calls below
            ' never meet DBNull.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, COALESCE(Numproc, 0), COALESCE(Nome, ''), COALESCE(Docente, ''), COALESCE(Observacoes, '') FROM Pessoal WHERE Apagado = 1 ORDER BY Nome", SQL.EmptyParam).Rows
                L.Add(New DTODadosFuncIdentificacao With {.PK_Pessoal = CInt(r(0)), .NumProc = CInt(r(1)), .Nome = CStr(r(2)), .Docente = CStr(r(3)), .Observacoes = CStr(r(4))})
            Next
            Return L
        End Function

        ''' <summary>
        ''' The staff whose service-time record of the civil year is still open (no end date), with its holidays;
        ''' _JaCorreuAuxilio when the auxílio already set them.
        ''' </summary>
        Public Function GetPessoalParaRecalcTempServFerias(AnoCivil As Integer, AnoLetivo As Integer) As List(Of DTOTempoServicoRecalcFerias)
            Dim L As New List(Of DTOTempoServicoRecalcFerias)
            ' A service-time row is listed only when it belongs to the civil year, has no DataFim
            ' and its person is not deleted. Null holiday counts arrive as 0.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal, COALESCE(p.Numproc, 0), COALESCE(p.Nome, ''), COALESCE(p.Docente, ''), COALESCE(t.Vinculo, ''), t.FeriasAuxilio, " &
                                           "COALESCE(t.Ferias_Concedidas, 0), COALESCE(t.Ferias_Acumuladas, 0), COALESCE(t.Ferias_Gozadas, 0), COALESCE(t.Ferias_Faltas, 0) " &
                                           "FROM PessoalTempoServico t JOIN Pessoal p ON p.PK_Pessoal = t.IDFuncionario WHERE t.Ano = @a AND t.DataFim IS NULL AND p.Apagado = 0 ORDER BY p.Nome",
                                           SQL.Parameter("a", AnoCivil)).Rows
                ' _Docente accepts both "S" and "1", so "1" gives True while "N", or a null read
                ' as "", gives False. _JaCorreuAuxilio depends only on FeriasAuxilio being
                ' non-null, whatever value it holds.
                L.Add(New DTOTempoServicoRecalcFerias With {._FKPessoal = CInt(r(0)), ._NumProcesso = CInt(r(1)), ._Nome = CStr(r(2)), ._Docente = (CStr(r(3)) = "S" OrElse CStr(r(3)) = "1"),
                      ._NomeVinculo = CStr(r(4)), ._JaCorreuAuxilio = Not IsDBNull(r(5)), ._FeriasConcedidasAtual = CInt(r(6)), ._FeriasAcumuladasAtual = CInt(r(7)),
                      ._FeriasGozadasAtual = CInt(r(8)), ._FeriasFaltasAtual = CInt(r(9))})
            Next
            ' An empty list means no open service-time record matched the year.
            Return L
        End Function

    End Class

End Namespace
