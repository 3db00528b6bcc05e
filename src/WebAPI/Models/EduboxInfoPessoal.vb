Imports InovarServices.DALDTOsPESSOAL

Namespace WebAPI.Models
Public Class EduboxInfoPessoal

    ''' <summary>
    ''' Gets the personnel list for the given school year and economic year; on any exception it
    ''' logs the error and returns an empty list.
    ''' </summary>
    Public Function GetDados(ByVal AnoLetivo As Integer, ByVal AnoEconomico As Integer) As List(Of DTOEduboxInfoPessoal)
        Dim lstDados As New List(Of DTOEduboxInfoPessoal)

        Try
            lstDados = New InovarServices.Pessoal.PessoalMunicipiosService().GetListaPessoal_SIGA(AnoLetivo, AnoEconomico)


        Catch ex As Exception
            Dim srvTabelas As New InovarServices.Pessoal.TabelasGeraisService
            ' The log entry is filed under AnoEconomico and tagged "Edubox".
            srvTabelas.SaveRegistoLOG(AnoEconomico, "ERRO GETDADOS EDUBOX", ex.ToString, Nothing, "Edubox")
        End Try

        Return lstDados

    End Function

End Class
End Namespace
