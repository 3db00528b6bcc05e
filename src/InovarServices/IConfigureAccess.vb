Namespace Global.InovarServices

    ''' <summary>
    ''' A screen whose access is configured per profile. Variaveis.CarregarAcessosConfiguraveis finds
    ''' every class of the program that implements it, and each pair (Grupo, NomeDescritivo) becomes
    ''' one default access entry: Grupo is the top menu (DescMenuPai), NomeDescritivo the screen
    ''' (DescSubMenu).
    ''' </summary>
    Public Interface IConfigureAccess
        ReadOnly Property Grupo As String
        ReadOnly Property NomeDescritivo As String
    End Interface

End Namespace
