Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A kind of error the staff validator looks for, and the staff it found with it.</summary>
    Public Class DTOValidadorPessoal
        Public Property Tipo_Erro As Integer
        Public Property Descricao_Erro As String = ""
        Public Property Tem_Erro As Boolean
        Public Property Lista_Funcionarios As New List(Of DALDTOs.DTOListaPessoal)
    End Class

End Namespace
