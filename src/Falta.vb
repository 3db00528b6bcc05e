''' <summary>An absence type as the tables tab lists it (FaltasLoader).</summary>
Public Class Falta
    Public Property idFalta As Integer
    Public Property codME As Integer
    Public Property CodigoFalta As String
    Public Property TipoFalta As String
    Public Property DescontoTempoServ As InovarServices.DALDTOs.DTOFaltaDescontoTempoServ
End Class
