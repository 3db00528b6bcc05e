Namespace Global.InovarServices.Pessoal

    ''' <summary>The answer of the IGEFE platform to one validation request (by teacher NIF): the teachers it holds, or why it failed.</summary>
    Public Class DTOIGEFEValidacaoPessoal
        Public Property _NIFDocente As String = ""
        Public Property _PedidoSucesso As Boolean
        Public Property _PedidoMsg As String = ""
        Public Property _Docentes As New List(Of DTOIGEFEValidacaoPessoa)
    End Class

End Namespace
