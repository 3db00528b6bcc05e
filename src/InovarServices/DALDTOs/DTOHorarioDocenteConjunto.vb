Namespace Global.InovarServices.DALDTOs

    ''' <summary>One lesson of a teacher's timetable on a given day, with its support group and the students it concerns.</summary>
    Public Class DTOHorarioDocenteConjunto
        Inherits DTOHorarioDocente
        Public Property Dia As Date
        Public Property GrupoApoio As String = ""
        Public Property AlunosArticulado As String = ""
    End Class

End Namespace
