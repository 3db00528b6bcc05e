Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The staff member's performance evaluations, by school year.</summary>
        Public Function GetPessoalAvaliacaoDesempenho(IDFuncionario As Integer) As List(Of DTOPessoalAvalDesempenho)
            Return PessoalService.LeLista(Of DTOPessoalAvalDesempenho)("PessoalAvaliacaoDesempenho", "Pk_PessoalAvalDesempenho", "_PKPessoalAvalDesempenho", IDFuncionario, "_AnoLetivo")
        End Function

        ''' <summary>The staff member's observed lessons, by date.</summary>
        Public Function GetPessoalAvaliacaoDesempAulasOBS(IDFuncionario As Integer) As List(Of DTOPessoalAvalDesempAulasObs)
            Return PessoalService.LeLista(Of DTOPessoalAvalDesempAulasObs)("PessoalAulasObservadas", "Pk_PessoalAulasObservada", "_PKPessoalAulaOBS", IDFuncionario, "_DataObservacao")
        End Function

    End Class

End Namespace
