Namespace Global.InovarServices.DALDTOs

    ''' <summary>One lesson of a teacher's timetable: its hours and discipline.</summary>
    Public Class DTOHorarioDocente
        Public Property HoraInicio As String = ""
        Public Property HoraTermo As String = ""
        Public Property Disciplina As String = ""
    End Class

End Namespace
