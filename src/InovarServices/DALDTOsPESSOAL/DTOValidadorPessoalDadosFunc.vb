Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member the validator found with an error, and what it found.</summary>
    Public Class DTOValidadorPessoalDadosFunc
        Public Property PK_Pessoal As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome_Funcionario As String = ""
        Public Property Pessoal_Docente As Boolean
        Public Property Outras_Observacoes As String = ""
    End Class

End Namespace
