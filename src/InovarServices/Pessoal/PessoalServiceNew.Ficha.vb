Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The staff member's performance evaluations, by school year.</summary>
        Public Function GetPessoalAvaliacaoDesempenho(IDFuncionario As Integer) As List(Of DTOPessoalAvalDesempenho)
            Dim l = PessoalService.LeLista(Of DTOPessoalAvalDesempenho)("PessoalAvaliacaoDesempenho", "Pk_PessoalAvalDesempenho", "_PKPessoalAvalDesempenho", IDFuncionario, "_AnoLetivo")
            LeMobilizaEscalao(l)
            Return l
        End Function

        ''' <summary>The staff member's observed lessons, by date.</summary>
        Public Function GetPessoalAvaliacaoDesempAulasOBS(IDFuncionario As Integer) As List(Of DTOPessoalAvalDesempAulasObs)
            Return PessoalService.LeLista(Of DTOPessoalAvalDesempAulasObs)("PessoalAulasObservadas", "Pk_PessoalAulasObservada", "_PKPessoalAulaOBS", IDFuncionario, "_DataObservacao")
        End Function

        ''' <summary>A teacher's base pay for this index in the year's table (TabelaIndices), as the payroll reads it; 0 when the table has none.</summary>
        Public Function GetVencimentoDoIndice_D(Indice As Integer) As Double
            Return New VencimentosService().DaVencimentoBaseIndice(Now.Year, True, Indice)
        End Function

        ''' <summary>Deletes a trainee teacher from their supervisor's record.</summary>
        Public Sub DeleteProfessorEstagiario(PKPessoalProfEstagiario As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalProfEstagiario WHERE PK_PessoalProfEstagiario = @pk", SQL.Parameter("pk", PKPessoalProfEstagiario))
        End Sub


        ''' <summary>True when the staff record has changes in its log (PessoalLogAlteracoes).</summary>
        Public Function CheckPessoalTemLogAlteracoesIdentificacao(IDFuncionario As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM PessoalLogAlteracoes WHERE IDFuncionario = @id LIMIT 1", SQL.Parameter("id", IDFuncionario)).Rows.Count > 0
        End Function

        ''' <summary>Notes a change of the staff record in its log: the part, what it concerned, what was done, who did it and when.</summary>
        Public Sub SaveAlteracaoIdentificacao(IDFuncionario As Integer, Campo As String, Valor As String, Descricao As String, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalLogAlteracoes (IDFuncionario, Campo, Valor, Descricao, Utilizador, Data) VALUES (@id, @c, @v, @d, @u, NOW())",
                  SQL.Parameter("id", IDFuncionario), SQL.Parameter("c", Campo), SQL.Parameter("v", Valor), SQL.Parameter("d", Descricao), SQL.Parameter("u", LogUtilizadorIP))
        End Sub


        ''' <summary>The change log of a staff record, newest first: date, part, value, what was done, who.</summary>
        Public Function DaListaLogAlteracoesIdentificacao(IDFuncionario As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Data, Campo, Valor, Descricao, Utilizador FROM PessoalLogAlteracoes WHERE IDFuncionario = @id ORDER BY Data DESC, PK_PessoalLogAlteracoes DESC",
                         SQL.Parameter("id", IDFuncionario))
        End Function


        ''' <summary>Deletes the hours a training action counted for a step.</summary>
        Public Sub DeletePessoalAcaoFormacaoHorasEscalao(PK As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalAcaoFormacaoHorasEscalao WHERE PK_PessoalAcaoFormacaoHorasEscalao = @pk", SQL.Parameter("pk", PK))
        End Sub

        ''' <summary>Saves a performance evaluation of the staff member (key 0: a new one).</summary>
        Public Sub GravaPessoalAvaliacaoDesempenho(IDFuncionario As Integer, Avaliacao As DTOPessoalAvalDesempenho)
            PessoalService.GravaItem("PessoalAvaliacaoDesempenho", "Pk_PessoalAvalDesempenho", "_PKPessoalAvalDesempenho", IDFuncionario, Avaliacao)
            GravaMobilizaEscalao(New List(Of DTOPessoalAvalDesempenho) From {Avaliacao})
        End Sub

        Public Sub ApagaPessoalAvaliacaoDesempenho(PK As Integer)
            PessoalService.Apaga("PessoalAvaliacaoDesempenho", "Pk_PessoalAvalDesempenho", PK)
        End Sub

        ''' <summary>Saves an observed lesson of the staff member (key 0: a new one) and the document uploaded for it.</summary>
        Public Sub GravaPessoalAvaliacaoDesempAulasOBS(IDFuncionario As Integer, Aula As DTOPessoalAvalDesempAulasObs)
            Dim pk = PessoalService.GravaItem("PessoalAulasObservadas", "Pk_PessoalAulasObservada", "_PKPessoalAulaOBS", IDFuncionario, Aula)
            If Aula._AnexoAulas IsNot Nothing AndAlso Aula._AnexoAulas._Anexo IsNot Nothing AndAlso Aula._AnexoAulas._PKAnexo <= 0 Then
                SQL.X(SQL.BdItem.Imagens, "DELETE FROM AnexosPessoalAulasObs WHERE FK_PessoalAulaOBS = @a", SQL.Parameter("a", pk))
                Aula._AnexoAulas._PKAnexo = CInt(SQL.Q(SQL.BdItem.Imagens, "INSERT INTO AnexosPessoalAulasObs (FK_PessoalAulaOBS, FK_Pessoal, NomeFicheiro, Anexo) VALUES (@a, @p, @n, @b); SELECT LAST_INSERT_ID();",
                                                       SQL.Parameter("a", pk), SQL.Parameter("p", IDFuncionario), SQL.Parameter("n", Aula._AnexoAulas._NomeFicheiro),
                                                       SQL.Parameter("b", Aula._AnexoAulas._Anexo)).Rows(0)(0))
            End If
        End Sub

        Public Sub ApagaPessoalAvaliacaoDesempAulasOBS(PK As Integer)
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM AnexosPessoalAulasObs WHERE FK_PessoalAulaOBS = @a", SQL.Parameter("a", PK))
            PessoalService.Apaga("PessoalAulasObservadas", "Pk_PessoalAulasObservada", PK)
        End Sub

        ''' <summary>The weekly timetable of a non-teaching staff member: DiaSemana (1 Monday) and the morning and afternoon times (hh:mm).</summary>
        Public Function DaHorarioPessoalNaoDocente(IDFuncionario As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DiaSemana, EntradaManha, SaidaManha, EntradaTarde, SaidaTarde FROM PessoalHorarioNaoDocente WHERE IDFuncionario = @id ORDER BY DiaSemana",
                         SQL.Parameter("id", IDFuncionario))
        End Function

        Public Sub GravaHorarioPessoalNaoDocente(IDFuncionario As Integer, DiaSemana As Integer, EntradaManha As String, SaidaManha As String, EntradaTarde As String, SaidaTarde As String)
            SQL.X(SQL.BdItem.Pessoal, "REPLACE INTO PessoalHorarioNaoDocente (IDFuncionario, DiaSemana, EntradaManha, SaidaManha, EntradaTarde, SaidaTarde) VALUES (@id, @d, @em, @sm, @et, @st)",
                  SQL.Parameter("id", IDFuncionario), SQL.Parameter("d", DiaSemana), SQL.Parameter("em", EntradaManha), SQL.Parameter("sm", SaidaManha),
                  SQL.Parameter("et", EntradaTarde), SQL.Parameter("st", SaidaTarde))
        End Sub

    End Class

End Namespace
