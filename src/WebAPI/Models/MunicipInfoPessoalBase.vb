Imports InovarDal.BaseModel
Imports InovarDal.DALPESSOAL

Namespace WebAPI.Models
''' <summary>
''' Wraps two personnel service queries so that each failure is logged and turned into an empty list
''' instead of reaching the caller.
''' </summary>
Public Class MunicipInfoPessoalBase

    ''' <summary>
    ''' Returns the base personnel records, or an empty list if the service throws.
    ''' </summary>
    Public Function GetDadosPessoal() As List(Of InovarServices.DALDTOsPESSOAL.DTOMunicipInfoPessoalBase)
        Dim lstDados As New List(Of InovarServices.DALDTOsPESSOAL.DTOMunicipInfoPessoalBase)

        Try
            lstDados = New InovarServices.Pessoal.PessoalMunicipiosService().GetListaMunicipPessoal_Base()

        Catch ex As Exception
            Dim srvTabelas As New InovarServices.Pessoal.TabelasGeraisService
            ' Without a year parameter, the error is logged under the current calendar year.
            srvTabelas.SaveRegistoLOG(DateTime.Now.Year, "ERRO GETDADOS MUNICIPIO PESSOAL BASE", ex.ToString, Nothing, "Api")
        End Try

        Return lstDados

    End Function

    ''' <summary>
    ''' Same pattern as GetDadosPessoal, for absence records, with its own log message.
    ''' </summary>
    Public Function GetDadosAusencia() As List(Of InovarServices.DALDTOsPESSOAL.DTOMunicipInfoPessoalAusencias)
        Dim lstDados As New List(Of InovarServices.DALDTOsPESSOAL.DTOMunicipInfoPessoalAusencias)

        Try
            lstDados = New InovarServices.Pessoal.PessoalMunicipiosService().GetListaMunicipPessoal_Ausencias()

        Catch ex As Exception
            Dim srvTabelas As New InovarServices.Pessoal.TabelasGeraisService
            srvTabelas.SaveRegistoLOG(DateTime.Now.Year, "ERRO GETDADOS MUNICIPIO PESSOAL AUSENCIA", ex.ToString, Nothing, "Api")

        End Try

        ' An empty list here can mean either no records or a logged failure.
        Return lstDados

    End Function

End Class

End Namespace
