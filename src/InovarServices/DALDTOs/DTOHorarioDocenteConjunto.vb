Namespace Global.InovarServices.DALDTOs

    ''' <summary>One lesson of a teacher's timetable on a given day.</summary>
    Public Class DTOHorarioDocenteConjunto
        Public Property Dia As Date
        Public Property HoraInicio As String
        Public Property HoraTermo As String
        Public Property Disciplina As String
        Public Property GrupoApoio As String
        Public Property AlunosArticulado As String
    End Class

End Namespace
