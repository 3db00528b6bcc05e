Namespace Global.InovarServices.Pessoal

    Public Class UtilVencimentosFaltasService

    End Class

End Namespace
