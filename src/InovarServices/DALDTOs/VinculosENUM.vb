Namespace Global.InovarServices.DALDTOs

    ''' <summary>The staff's links to the public service (Pessoal.Vinculo): appointment and open-ended public-service contract.</summary>
    Public Enum VinculosENUM
        Nomeacao = 1
        Contrato_Trabalho_Funcoes_Publicas = 2
    End Enum

End Namespace
