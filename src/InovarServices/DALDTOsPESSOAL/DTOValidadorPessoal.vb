Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A kind of error the staff validator looks for, whether it found it, and the staff it found with it.</summary>
    Public Class DTOValidadorPessoal
        Public Property Tipo_Erro As TipoErroValidacaoPessoal
        Public Property Descricao_Erro As String = ""
        Public Property Tem_Erro As Boolean
        Public Property Lista_Funcionarios As New List(Of DTOValidadorPessoalDadosFunc)
    End Class

End Namespace
