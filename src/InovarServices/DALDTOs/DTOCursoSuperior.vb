Namespace Global.InovarServices.DALDTOs

    ''' <summary>A course of a higher-education institution (table CursosSuperiores).</summary>
    Public Class DTOCursoSuperior
        Public Property PK_CursoSuperior As Integer
        Public Property Curso As String = ""
    End Class

End Namespace
