Namespace Global.InovarServices.Pessoal

    Public Class UtilsSige

    End Class

End Namespace
