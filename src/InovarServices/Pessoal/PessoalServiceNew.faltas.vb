Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

    End Class

End Namespace
