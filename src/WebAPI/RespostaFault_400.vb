' Describes an error response body with type, title, numeric status, detail and instance fields,
' plus three free-form extra strings.
Namespace WebAPI
Public Class RespostaFault_400
#Region "Properties"
    Public Property type As String
    Public Property title As String
    Public Property status As Integer
    Public Property detail As String
    Public Property instance As String
    Public Property additionalProp1 As String
    Public Property additionalProp2 As String
    Public Property additionalProp3 As String
#End Region
End Class
End Namespace
