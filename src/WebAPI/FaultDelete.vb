' Carries a delete request: misiSede plus a list of external fault ids.
Namespace WebAPI
Public Class FaultDelete
#Region "Properties"
    Public Property misiSede As String
    Public Property idsExternalFaults As List(Of Integer)
#End Region
End Class
End Namespace
