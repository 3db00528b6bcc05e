' Serves one GET route that returns a year's fund requisition records as JSON. The route handler
' checks the request's API key, then fetches the list through InovarClientesPessoal and wraps it
' in a ValidationResult and then an ApiResponses model. Fetch failures are logged and returned as
' OK = False with status 200, and only exceptions raised while wrapping or negotiating produce a
' 500.
Imports InovarServices
Imports Nancy
Imports Nancy.Extensions

Namespace WebAPI

Public Class ReqFundosInfoModule
    Inherits NancyModule

    Private Const RootURL As String = "api/reqfundos/"


    Public Sub New()


        ' The int constraint means a non-numeric year segment does not match this route.
        MyBase.Get("api/reqfundos/inforf/{ano:int}") = Function(r)

                                                           Return GetInfoRF(r.ano)

                                                       End Function
    End Sub

    Public Function ValidateHeaderApiKey() As Boolean
        Dim ApiKeyBase64 As String = System.Configuration.ConfigurationManager.AppSettings("ApiKeyRequisicaoFundos")
        Dim ApiKey As String = CustomBootstrapper.GetBase64ApiKey(Me.Context)

        ' Blank keys are rejected first, so an unset or empty setting can never match.
        If String.IsNullOrWhiteSpace(ApiKey) Then
            Return False
        End If

        If ApiKey = ApiKeyBase64 Then
            Return True
        End If

        Return False
    End Function

    Private Function GetInfoRF(Ano As Integer) As Object

        ' A rejected key yields 403 with no body, before any data access.
        If Not ValidateHeaderApiKey() Then

            Return Negotiate.WithStatusCode(HttpStatusCode.Forbidden)

        Else

            Try

                Dim ResultFunc As ValidationResult(Of List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada)) = GetInfoRequisicaoFundos(Ano)

                ' An invalid result still returns 200, so clients must read OK and Message rather
                ' than the status.
                Dim Response As New ApiResponses(Of List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada)) With {.OK = ResultFunc.IsValid, .Message = ResultFunc.Message, .Data = ResultFunc.ResultObject}
                Return Negotiate.WithStatusCode(HttpStatusCode.OK).WithContentType("application/json").WithModel(Response)

            Catch ex As Exception
                Return Negotiate.WithStatusCode(HttpStatusCode.InternalServerError).WithContentType("application/json").WithModel(ex.ToString())
            End Try

        End If

    End Function

    Private Function GetInfoRequisicaoFundos(Ano As Integer) As ValidationResult(Of List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada))

        Dim LISTFundosReq As List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada) = New List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada)

        Try

            LISTFundosReq = New InovarServices.GLOBAL_.InovarClientesPessoal().GetRequisicoesFundos(Ano)

            ' Only Nothing counts as "no requisitions"; an empty list is still a valid result.
            If LISTFundosReq Is Nothing Then
                Return ValidationResult(Of List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada)).NotValidResult("Não existem requisições", LISTFundosReq)
            End If

            Return ValidationResult(Of List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada)).ValidResult(LISTFundosReq)

        Catch ex As Exception

            ' When the fetch throws, the error is logged under the current year, and the returned
            ' list is the empty one created at the start.
            Call New InovarServices.Pessoal.TabelasGeraisService().SaveRegistoLOG(DateTime.Now.Year, "ERRO GET INFO REQUISICAO FUNDOS", ex.ToString(), Nothing, "Api")

            Return ValidationResult(Of List(Of InovarServices.GLOBAL_.InovarClientesPessoal.ReqFundosEnviada)).NotValidResult("Erro GetRequisicoesFundos", LISTFundosReq)

        End Try

    End Function

End Class

End Namespace
