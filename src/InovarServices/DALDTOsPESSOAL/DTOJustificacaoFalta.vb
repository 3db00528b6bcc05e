Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>The written justification of an absence record and its attached files.</summary>
    Public Class DTOJustificacaoFalta
        Public Property _PKJustificacaoFalta As Integer
        Public Property _FKFaltaFuncionario As Integer
        Public Property _Justificacao As String = ""
        Public Property _ListaAnexos As New List(Of DTOAnexoFalta)
    End Class

End Namespace
