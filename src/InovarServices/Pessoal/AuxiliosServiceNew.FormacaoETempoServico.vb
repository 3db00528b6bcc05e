Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosServiceNew

        ''' <summary>
        ''' Sets each given training action's hours still to use to the corrected value found by
        ''' ValidadorPessoalService.Check_AccaoFormacaoHorasPorUtilizar (JValidaAccaoHorasPUtil's save).
        ''' An empty list changes nothing.
        ''' </summary>
        Public Sub UpdateAcoesFormacaoHorasPorUtilizar(Lista As List(Of DTOAccaoFormacaoHorasPUtilizar), LogUtilizadorIP As String)
            If Lista Is Nothing Then Return
            For Each a In Lista
                SQL.Q(SQL.BdItem.Pessoal, "UPDATE RegBioAccaoFormacao SET _NumHorasPorUtilizar = @h WHERE Pk_RegBioAccaoFormacao = @pk",
                      SQL.Parameter("h", a._HorasCorretas), SQL.Parameter("pk", a._PKRegBioAccaoFormacao))
                a._HorasPorUtilizar = a._HorasCorretas
            Next
        End Sub

        ''' <summary>
        ''' The staff with service periods at the school named Escola (JFuncionariosTempoServ): process number, name,
        ''' "Sim"/"Não" for teaching staff, and the period's year; ordered by name and year.
        ''' </summary>
        Public Function GetPessoalRegistos_TempoServico(Escola As String) As List(Of Tuple(Of Integer, String, String, String))
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT COALESCE(p.Numproc, 0) AS Numproc, COALESCE(p.Nome, '') AS Nome, COALESCE(p.Docente, '') AS Docente, " &
                "COALESCE(NULLIF(TRIM(t.AnoDescricao), ''), CAST(t.Ano AS CHAR), '') AS Ano FROM PessoalTempoServico t " &
                "JOIN Pessoal p ON p.PK_Pessoal = t.IDFuncionario WHERE TRIM(t.Escola) = TRIM(@e) ORDER BY p.Nome, t.Ano", SQL.Parameter("e", If(Escola, "")))
            Return dt.Rows.Cast(Of DataRow)().Select(Function(r) Tuple.Create(CInt(r("Numproc")), CStr(r("Nome")),
                                                     If(CStr(r("Docente")) = "S", "Sim", "Não"), CStr(r("Ano")))).ToList()
        End Function

        ''' <summary>
        ''' Sets the school code (for CGA) of every service period at each school named (key) to its code (value)
        ''' (TabValidacaoTempoServicoCodEscola's save).
        ''' </summary>
        Public Sub UpdateCodigosEscola_TempoServico(NomesCodigos As Dictionary(Of String, String), LogUtilizadorIP As String)
            If NomesCodigos Is Nothing Then Return
            For Each par In NomesCodigos
                SQL.Q(SQL.BdItem.Pessoal, "UPDATE PessoalTempoServico SET _CodigoEscolaME = @c WHERE TRIM(Escola) = TRIM(@e)",
                      SQL.Parameter("c", Trim(par.Value)), SQL.Parameter("e", par.Key))
            Next
        End Sub

    End Class

End Namespace
