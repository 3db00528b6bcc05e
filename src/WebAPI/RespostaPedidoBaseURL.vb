' Reports an operation's success flag, integer result code, a result held as a string, and a
' message.
Namespace WebAPI
Public Class RespostaPedidoBaseURL
#Region "Properties"
    Public Property isSuccessful As Boolean
    Public Property resultOperation As Integer
    Public Property resultObject As String
    Public Property message As String
#End Region
End Class
End Namespace
