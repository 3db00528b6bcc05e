Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The teacher's frozen-time recovery, as kept on the staff record.</summary>
        Public Function GetPessoalTempoServRecupera(IDFuncionario As Integer) As DTOPessoalTempoServRecuperacao
            ' Loads the record's identification data for the current calendar year and keeps only
            ' the recovery part.
            Return New PessoalService().LeDadosFuncionarioIdentificacao(IDFuncionario, Date.Today.Year)._DTOPessoalTempoServRecuperacao
        End Function

        ''' <summary>Reads the steps each evaluation lets the teacher move to.</summary>
        Friend Shared Sub LeMobilizaEscalao(Avaliacoes As List(Of DTOPessoalAvalDesempenho))
            ' Runs one query per evaluation and replaces its list of steps.
            For Each a In Avaliacoes
                ' Steps are ordered by date and then by key, so steps on the same date keep their
                ' saved order. A NULL step reads as "", and a NULL date falls back to the
                ' evaluation's date.
                a._MobilizaEscalao = SQL.Q(SQL.BdItem.Pessoal, "SELECT MobilizaEscalao, DataEscalaoMobiliza FROM PessoalAvalDesempenhoMobilizaEsc WHERE Fk_PessoalAvalDesempenho = @a " &
                                           "ORDER BY DataEscalaoMobiliza, Pk_PessoalAvalDesempenhoMobilizaEsc", SQL.Parameter("a", a._PKPessoalAvalDesempenho)).Rows.Cast(Of DataRow).
                    Select(Function(r) New DTOPessoalAvalDesempenhoMobilizaEsc With {._EscalaoMobiliza = If(IsDBNull(r(0)), "", CStr(r(0))),
                                                                                      ._DataEscalaoMobiliza = If(IsDBNull(r(1)), a._DataAvaliacao, CDate(r(1)))}).ToList()
            Next
        End Sub

        ''' <summary>Saves the steps of each (saved) evaluation in place of the ones it had.</summary>
        Friend Shared Sub GravaMobilizaEscalao(Avaliacoes As List(Of DTOPessoalAvalDesempenho))
            ' A Nothing list is treated as empty.
            For Each a In If(Avaliacoes, New List(Of DTOPessoalAvalDesempenho))
                ' Deleting first makes the saved steps exactly the ones now in the list. An
                ' evaluation left with no numeric steps ends up with none.
                SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalAvalDesempenhoMobilizaEsc WHERE Fk_PessoalAvalDesempenho = @a", SQL.Parameter("a", a._PKPessoalAvalDesempenho))
                ' Non-numeric steps are dropped, including the "" that a NULL step reads as.
                For Each m In a._MobilizaEscalao.Where(Function(x) IsNumeric(x._EscalaoMobiliza))
                    ' The step is stored as an integer and the date as it stands.
                    SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalAvalDesempenhoMobilizaEsc (Fk_PessoalAvalDesempenho, MobilizaEscalao, DataEscalaoMobiliza) VALUES (@a, @e, @d)",
                          SQL.Parameter("a", a._PKPessoalAvalDesempenho), SQL.Parameter("e", CInt(m._EscalaoMobiliza)), SQL.Parameter("d", m._DataEscalaoMobiliza))
                Next
            Next
        End Sub

    End Class

End Namespace
