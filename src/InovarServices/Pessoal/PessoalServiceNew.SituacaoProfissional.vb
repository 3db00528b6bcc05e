Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The professional situation of the staff member's record.</summary>
        Public Function GetDadosIdentificacao_Profissional(FK_Pessoal As Integer) As DALDTOs.DTODadosFuncSitProfissional
            Return New PessoalService().LeDadosFuncionarioIdentificacao(FK_Pessoal, Date.Today.Year).DTO_DadosFuncSitProfissional
        End Function

        ''' <summary>Corrects the record's placement (key and official code) and the school (or cluster) taught at (the validator's fix).</summary>
        Public Sub SaveDadosFuncProvimento_Escola(FK_Pessoal As Integer, FK_Provimento As Integer, CodigoProvimento_ME As String, EscolaAgrupamento As Boolean, FK_Escola As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET FK_Provimento = @p, CodigoProvimento_ME = @c, FK_EscolaLecciona = @e, EscolaExerce_Agrupamento = @a WHERE PK_Pessoal = @id",
                  SQL.Parameter("p", FK_Provimento), SQL.Parameter("c", CodigoProvimento_ME), SQL.Parameter("e", FK_Escola), SQL.Parameter("a", EscolaAgrupamento), SQL.Parameter("id", FK_Pessoal))
        End Sub

    End Class

End Namespace
