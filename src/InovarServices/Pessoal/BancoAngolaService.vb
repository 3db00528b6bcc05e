Namespace Global.InovarServices.Pessoal

    ''' <summary>The bank file of a school paying in euros and in kwanzas (MenuBancoAngola): the multi-currency bank file.</summary>
    Public Class BancoAngolaService
        Inherits VencimentoMultiMoedaService
    End Class

End Namespace
