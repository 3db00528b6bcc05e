Namespace Global.InovarServices.Pessoal

    ''' <summary>The staff of the Portuguese schools abroad.</summary>
    Public Class PessoalAngolaService

        ''' <summary>True for the mainland links (appointment or open-ended public-service contract), whose staff keep their type-38 allowance even at zero.</summary>
        Public Function CheckVinculoQuadroContratoContinente(FK_Vinculo As Integer) As Boolean
            Return FK_Vinculo = DALDTOs.VinculosENUM.Nomeacao OrElse FK_Vinculo = DALDTOs.VinculosENUM.Contrato_Trabalho_Funcoes_Publicas
        End Function

    End Class

End Namespace
