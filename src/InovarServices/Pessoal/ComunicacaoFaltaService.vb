Namespace Global.InovarServices.Pessoal

    Public Class ComunicacaoFaltaService

        Public Class DTOGrupoComunicacaoFalta
        End Class

    End Class

End Namespace
