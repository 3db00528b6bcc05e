Namespace Global.InovarServices.Pessoal

    ''' <summary>The municipality exports' service; the areas that call it add their members in PessoalMunicipiosService.&lt;area&gt;.vb.</summary>
    Partial Public Class PessoalMunicipiosService
    End Class

End Namespace
