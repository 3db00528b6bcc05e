''' <summary>How a kind of day is shown on the year calendar: colour, name and initials.</summary>
Public Class ApointmentType
    Public Property ArgbColor As Integer
    Public Property Nome As String
    Public Property Sigla As String
End Class
