' Holds the fields of one fault record exchanged through the web API. It has no behaviour, and its
' dates are kept as strings rather than parsed values.
Namespace WebAPI
Public Class Fault

#Region "Properties"
    Public Property nif As String
    Public Property processNumber As String
    Public Property name As String
    Public Property idFaultType As Long
    Public Property faultDate As String
    Public Property days As Integer
    Public Property hours As Double
    Public Property schoolMISI As String
    Public Property mechanographicNumber As String
    Public Property professionalCategory As String
    Public Property idFaultStaff As Integer
    Public Property hasAttatch As Boolean
    Public Property faultCreatedOnDate As String
    Public Property CodeFaultType As String
#End Region
End Class
End Namespace
