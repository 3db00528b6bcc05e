Namespace Global.InovarServices.Pessoal

    Public Class FaltasProgramaExternoService

    End Class

End Namespace
