Namespace Global.InovarServices.DALDTOs

    ''' <summary>The revenue note (nota de receita) of a funds request; key 0 until it is made.</summary>
    Public Class DTOGuiaReceita
        Public Property _PKGuia As Integer
        Public Property _NumeroGuia As String = ""
        Public Property _FF As Integer
        Public Property _NumeroRequisicao As Integer
        Public Property _Valor As Double
        Public Property _Ano As Integer
        Public Property _IDEscola As Integer
    End Class

End Namespace
