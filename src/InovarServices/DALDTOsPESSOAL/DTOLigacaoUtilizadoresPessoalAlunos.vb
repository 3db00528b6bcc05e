Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>
    ''' A teacher of the staff and, when matched, the teacher of the pupils' program (Ident) with the
    ''' user they sign in with; _Sincronizado when the staff record already uses that user.
    ''' </summary>
    Public Class DTOLigacaoUtilizadoresPessoalAlunos
        Public Property _PKPessoal As Integer
        Public Property _Processo As Integer
        Public Property _NomePessoal As String = ""
        Public Property _Docente As Boolean
        Public Property _FKUtilizadorPessoal As Integer
        Public Property _PKProfessor As Integer
        Public Property _NomeProfessor As String = ""
        Public Property _FKUtilizadorProfessor As Integer
        Public Property _Sincronizado As Boolean
    End Class

End Namespace
