' Pairs an attachment's file name with its raw bytes.
Namespace WebAPI
Public Class FaultJustificacao
#Region "Properties"
    Public Property NomeAnexo As String
    Public Property Anexo As Byte()
#End Region
End Class
End Namespace
