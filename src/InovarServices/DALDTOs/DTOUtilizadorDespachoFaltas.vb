Namespace Global.InovarServices.DALDTOs

    ''' <summary>A user who rules on absences, with the address notices are sent to.</summary>
    Public Class DTOUtilizadorDespachoFaltas
        Public Property _FKUtilizador As Integer
        Public Property _Nome As String
        Public Property _EmailEnvioComunicacoes As String
    End Class

End Namespace
