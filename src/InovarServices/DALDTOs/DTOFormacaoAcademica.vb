Namespace Global.InovarServices.DALDTOs

    ''' <summary>A level of academic qualification (table FormacoesAcademicas).</summary>
    Public Class DTOFormacaoAcademica
        Public Property PK_FormacaoAcademica As Integer
        Public Property FormacaoAcademica As String = ""
        Public Property CodFormacao As Integer
    End Class

End Namespace
