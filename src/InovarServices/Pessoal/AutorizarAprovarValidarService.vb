Namespace Global.InovarServices.Pessoal

    Public Class AutorizarAprovarValidarService

        Public Class DtoPedidoFeriasRecusado
        End Class

    End Class

End Namespace
