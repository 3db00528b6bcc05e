' Calls the SIOE public service's ListAmbitos for a reference date and turns the reply into "code
' - text" lines. The endpoint address comes from the SIOEPublicServiceUrl app setting, and its
' scheme picks the binding. Exceptions from date parsing and from the call are caught and returned
' as text lines. The client is then closed or aborted.
Imports System.ServiceModel
Public Class SIOEPublicService
    ''' <summary>
    ''' Consulta os âmbitos disponíveis no serviço público SIOE.
    ''' </summary>
    ''' <param name="codigoSIOE">'041','003','023','052'</param>
    ''' <param name="dataReferencia">Data de referência para a aplicabilidade da legislação.</param>
    ''' <returns>Lista de mensagens devolvidas pelo serviço.</returns>
    Public Shared Function GetDetalheFichaTrabalhador(nif As String, clientKey As String, codigoSIOE As String, dataReferencia As String) As List(Of String)
        Dim binding As New BasicHttpsBinding(BasicHttpsSecurityMode.Transport)
        ' 2147483647 equals Integer.MaxValue, so message size and reader quotas all allow the
        ' largest Int32 value.
        binding.MaxReceivedMessageSize = 2147483647L
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        Dim endpoint As New EndpointAddress(System.Configuration.ConfigurationManager.AppSettings("SIOEPublicServiceUrl"))
        ' An http endpoint gets a plain BasicHttpBinding that copies only the message size, not
        ' the reader quotas. Any other scheme uses the transport-secured binding above.
        Dim client As New SIOEPublicWebService.SIOEPublicServiceClient(If(endpoint.Uri.Scheme = Uri.UriSchemeHttp, New BasicHttpBinding() With {.MaxReceivedMessageSize = binding.MaxReceivedMessageSize}, CType(binding, Channels.Binding)), endpoint)
        Dim msg As List(Of String) = New List(Of String)

        ' Call the SIOE Public Service
        Dim Response As SIOEPublicWebService.ListaValoresResponse = Nothing
        Try
            ' dataReferencia must match yyyy-MM-dd exactly. Any other shape throws
            ' FormatException, which the general catch below turns into a message.
            Response = client.ListAmbitos(Date.ParseExact(dataReferencia, "yyyy-MM-dd", Nothing))

            ' A successful reply lists its elements and a failed one lists its errors. A null
            ' reply, or a failed one with no error list, leaves the list empty.
            If Not Response Is Nothing AndAlso Response.Sucesso Then
                For Each el In Response.Elementos
                    msg.Add(String.Format("{0} - {1}", el.Codigo, el.Descricao))
                Next
            ElseIf Not Response Is Nothing AndAlso Not Response.Erros Is Nothing Then
                For Each err As SIOEPublicWebService.SIOEServiceError In Response.Erros
                    msg.Add(String.Format("{0} - {1}", err.Codigo, err.Mensagem))
                Next
            End If
        Catch ex1 As FaultException
            msg.Add("FaultException: " & ex1.Message)
        Catch ex2 As Exception
            ' ToString adds the exception type and stack trace to the message.
            msg.Add("Erro geral: " & ex2.ToString)
        Finally
            ' Close on a faulted channel throws, so a faulted client is aborted instead. This runs
            ' after caught exceptions too.
            If client.State = ServiceModel.CommunicationState.Faulted Then
                client.Abort()
            Else
                client.Close()
            End If
        End Try

        Return msg
    End Function


End Class
