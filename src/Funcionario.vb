''' <summary>A staff member as the document screens pick one: tax number and name.</summary>
Public Class Funcionario
    Public Property Nif As Integer
    Public Property Nome As String
End Class
