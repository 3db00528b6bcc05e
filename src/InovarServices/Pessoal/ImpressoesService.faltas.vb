Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

    End Class

End Namespace
