Namespace Global.InovarServices.Pessoal

    Partial Public Class FaltasServiceNew

    End Class

End Namespace
