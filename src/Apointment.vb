''' <summary>A day on the year calendar (an absence, a request...), which the user may unmark when CanEdit.</summary>
Public Class Apointment
    Public Property Data As Date
    Public Property CanEdit As Boolean
    Public Property MyData As Object
    Public Property TYPE As ApointmentType
End Class
