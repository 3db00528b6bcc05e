Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>Saves the recalculated holidays on the person's open service-time record and marks it as set by the auxílio.</summary>
        Public Sub UpdateFeriasTempoServico_Auxilio(t As DTOTempoServicoRecalcFerias, LogUser As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalTempoServico SET Ferias_Concedidas = @c, Ferias_Acumuladas = @a, Ferias_Gozadas = @g, Ferias_Faltas = @f, FeriasAuxilio = @l WHERE IDFuncionario = @p AND DataFim IS NULL",
                  SQL.Parameter("c", t._FeriasConcedidasRecalc), SQL.Parameter("a", t._FeriasAcumuladasRecalc), SQL.Parameter("g", t._FeriasGozadasRecalc), SQL.Parameter("f", t._FeriasFaltasRecalc),
                  SQL.Parameter("l", LogUser), SQL.Parameter("p", t._FKPessoal))
        End Sub

        ''' <summary>The holiday entitlement rule is not in the program: reported through the caller's error text.</summary>
        Public Sub RecalculaFeriasTempoServico(t As DTOTempoServicoRecalcFerias)
            Throw New NotSupportedException("Auxílio não disponível: a regra do recálculo das férias concedidas não está no programa.")
        End Sub

    End Class

End Namespace
