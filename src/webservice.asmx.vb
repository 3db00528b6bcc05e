' ASMX endpoint with one web method that passes month, year and key to PrimaveraService and
' returns its list unchanged.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

<WebService(Namespace:="http://tempuri.org/")> _
<WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
<ToolboxItem(False)> _
Public Class webservice
    Inherits System.Web.Services.WebService

    <WebMethod()> _
    Public Function ExportaPrimavera(mes As Integer, ano As Integer, key As String) As List(Of ExportaPrimavera)
        Dim ws As New PrimaveraService
        Return ws.DevolveDadosParaPrimavera(mes, ano, key)
    End Function


End Class
