Namespace Global.InovarServices.DALDTOs

    ''' <summary>The revenue note (nota de receita) of a funds request; key 0 until it is made.</summary>
    Public Class DTOGuiaReceita
        Public Property _PKGuia As Integer
        Public Property _NumeroGuia As String = ""
    End Class

End Namespace
