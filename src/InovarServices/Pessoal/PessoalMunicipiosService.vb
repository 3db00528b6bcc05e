Namespace Global.InovarServices.Pessoal

    ''' <summary>The municipality exports' service; its members are in the pieces PessoalMunicipiosService.*.vb.</summary>
    Partial Public Class PessoalMunicipiosService
    End Class

End Namespace
