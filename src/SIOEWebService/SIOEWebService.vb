Imports System.CodeDom.Compiler
Imports System.ServiceModel

Namespace SIOEWebService
    ''' <summary>
    ''' ConfigurationName is the contract name the endpoint element in the config file must use;
    ''' renaming either side breaks client construction.
    ''' </summary>
    <GeneratedCode("System.ServiceModel", "4.0.0.0")>
    <ServiceContract([Namespace]:="https://sioe.dgaep.gov.pt", ConfigurationName:="SIOEWebService.SIOEService")>
    Public Interface SIOEService

        ''' <summary>
        ''' Each sync method and its Async twin share one Action and ReplyAction, so WCF treats them
        ''' as a single operation and the service receives the same message; both attributes must
        ''' change together.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SubmitFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SubmitFichaTrabalhadorResponse")>
        Function SubmitFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.SubmitFichaTrabalhadorRequest) As Pessoal.SIOEWebService.SIOEResponse

        ''' <summary>
        ''' Task-based twin of SubmitFichaTrabalhador. WCF completes the Task with the same
        ''' SIOEResponse that the blocking form returns, so callers read the result the same way in
        ''' both cases.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SubmitFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SubmitFichaTrabalhadorResponse")>
        Function SubmitFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SubmitFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SIOEResponse)

        ''' <summary>
        ''' Returns the reference periods used when submitting worker records.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/ListPeriodosReferenciaFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/ListPeriodosReferenciaFichaTrabalhadorResponse")>
        Function ListPeriodosReferenciaFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorRequest) As Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorResponse

        ''' <summary>
        ''' Task twin of the reference-period listing. Its result type matches the synchronous
        ''' response type, so code can switch between the two forms without changing how it reads
        ''' the result.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/ListPeriodosReferenciaFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/ListPeriodosReferenciaFichaTrabalhadorResponse")>
        Function ListPeriodosReferenciaFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorResponse)

        ''' <summary>
        ''' Unlike the submit operations, searches reply with their own response type rather than
        ''' the base SIOEResponse, so results come back in a dedicated message.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SearchFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SearchFichaTrabalhadorResponse")>
        Function SearchFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.SearchFichaTrabalhadorRequest) As Pessoal.SIOEWebService.SearchFichaTrabalhadorResponse

        ''' <summary>
        ''' Task twin of SearchFichaTrabalhador. Its Action and ReplyAction strings must stay
        ''' exactly equal to the synchronous declaration above, character for character.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SearchFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SearchFichaTrabalhadorResponse")>
        Function SearchFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SearchFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SearchFichaTrabalhadorResponse)

        ''' <summary>
        ''' Detail lookup for one worker record.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/GetDetalheFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/GetDetalheFichaTrabalhadorResponse")>
        Function GetDetalheFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorRequest) As Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorResponse

        ''' <summary>
        ''' Task twin of the detail lookup, sharing its request type, response type and Action.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/GetDetalheFichaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/GetDetalheFichaTrabalhadorResponse")>
        Function GetDetalheFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorResponse)

        ''' <summary>
        ''' The operation name is plural while the request and response types are singular; the
        ''' Action string is what the service matches on.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SearchSaidasTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SearchSaidasTrabalhadorResponse")>
        Function SearchSaidasTrabalhador(ByVal request As Pessoal.SIOEWebService.SearchSaidaTrabalhadorRequest) As Pessoal.SIOEWebService.SearchSaidaTrabalhadorResponse

        ''' <summary>
        ''' Task twin that keeps the plural operation name in its Action while taking the singular
        ''' request type, the same pairing as the synchronous member.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SearchSaidasTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SearchSaidasTrabalhadorResponse")>
        Function SearchSaidasTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SearchSaidaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SearchSaidaTrabalhadorResponse)

        ''' <summary>
        ''' Submit operations return only the base SIOEResponse, so their outcome is read from its
        ''' common members.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SubmitSaidaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SubmitSaidaTrabalhadorResponse")>
        Function SubmitSaidaTrabalhador(ByVal request As Pessoal.SIOEWebService.SubmitSaidaTrabalhadorRequest) As Pessoal.SIOEWebService.SIOEResponse

        ''' <summary>
        ''' Task twin of SubmitSaidaTrabalhador. Like the other submit operations, it yields only
        ''' the base SIOEResponse.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SubmitSaidaTrabalhador", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SubmitSaidaTrabalhadorResponse")>
        Function SubmitSaidaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SubmitSaidaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SIOEResponse)

        ''' <summary>
        ''' Read side of the social-activity pair. It has a dedicated response type, while its
        ''' submit counterpart below replies with the base SIOEResponse.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/GetAtividadeSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/GetAtividadeSocialResponse")>
        Function GetAtividadeSocial(ByVal request As Pessoal.SIOEWebService.GetAtividadeSocialRequest) As Pessoal.SIOEWebService.GetAtividadeSocialResponse

        ''' <summary>
        ''' Task twin of GetAtividadeSocial, with the same Action and ReplyAction.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/GetAtividadeSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/GetAtividadeSocialResponse")>
        Function GetAtividadeSocialAsync(ByVal request As Pessoal.SIOEWebService.GetAtividadeSocialRequest) As Task(Of Pessoal.SIOEWebService.GetAtividadeSocialResponse)

        ''' <summary>
        ''' Write side of the social-activity pair, following the same reply shape as the other
        ''' submit operations.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SubmitAtividadeSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SubmitAtividadeSocialResponse")>
        Function SubmitAtividadeSocial(ByVal request As Pessoal.SIOEWebService.SubmitAtividadeSocialRequest) As Pessoal.SIOEWebService.SIOEResponse

        ''' <summary>
        ''' Task twin of SubmitAtividadeSocial. Any member added to this interface also needs a
        ''' forwarding method in SIOEServiceClient, because that class Implements the interface and
        ''' will not compile without one.
        ''' </summary>
        <OperationContract([Action]:="https://sioe.dgaep.gov.pt/SIOEService/SubmitAtividadeSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEService/SubmitAtividadeSocialResponse")>
        Function SubmitAtividadeSocialAsync(ByVal request As Pessoal.SIOEWebService.SubmitAtividadeSocialRequest) As Task(Of Pessoal.SIOEWebService.SIOEResponse)

    End Interface

End Namespace


Namespace SIOEWebService

    ''' <summary>
    ''' Thin proxy: every method forwards to the channel opened by ClientBase on first use. After a
    ''' fault the instance cannot be reused; Abort it and create a new one, because Close on a
    ''' faulted channel throws.
    ''' </summary>
    <DebuggerStepThrough()>
    <GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>
    Public Class SIOEServiceClient
        Inherits ClientBase(Of Pessoal.SIOEWebService.SIOEService)
        Implements Pessoal.SIOEWebService.SIOEService

        ''' <summary>
        ''' Reads the single endpoint configured for this contract; throws InvalidOperationException
        ''' if none or more than one matches.
        ''' </summary>
        Public Sub New()
            ' The endpoint configuration is loaded during construction, so a config error fails
            ' here. The network connection itself is made later, on the first call through
            ' Channel.
            MyBase.New
        End Sub

        ''' <summary>
        ''' Selects the endpoint element by its name attribute instead of by contract alone. Use it
        ''' when the config holds several endpoints for this contract, which makes the parameterless
        ''' constructor throw.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name is passed through unchanged. A name with no matching endpoint element fails
            ' at construction rather than at the first service call.
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Binding comes from the named config endpoint; the string replaces only its address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The address string becomes an EndpointAddress, so it must be an absolute URI.
            ' Binding, behaviors and security settings still come from the named endpoint.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Works like the string overload, but an EndpointAddress can also carry an endpoint
        ''' identity and address headers, which a plain URI string cannot.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Uses no config file at all; binding and address must be fully set up by the caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Settings that the other overloads read from config, such as security mode, timeouts
            ' and message size limits, come only from the binding object passed here. They must be
            ' set before this call.
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Service faults surface as FaultException; network problems as CommunicationException or
        ''' TimeoutException.
        ''' </summary>
        Public Function SubmitFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.SubmitFichaTrabalhadorRequest) As Pessoal.SIOEWebService.SIOEResponse Implements Pessoal.SIOEWebService.SIOEService.SubmitFichaTrabalhador
            ' On first access, Channel is created from the client's ChannelFactory and opened
            ' implicitly. The first call therefore pays the connection cost and also surfaces any
            ' binding or address mistake.
            Return MyBase.Channel.SubmitFichaTrabalhador(request)
        End Function

        ''' <summary>
        ''' Errors are raised when the returned Task is awaited, not at this call.
        ''' </summary>
        Public Function SubmitFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SubmitFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SIOEResponse) Implements Pessoal.SIOEWebService.SIOEService.SubmitFichaTrabalhadorAsync
            ' The channel's Task is returned directly without awaiting, so this method adds no
            ' continuation. Timeout and fault behaviour are exactly those of the channel.
            Return MyBase.Channel.SubmitFichaTrabalhadorAsync(request)
        End Function

        Public Function ListPeriodosReferenciaFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorRequest) As Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorResponse Implements Pessoal.SIOEWebService.SIOEService.ListPeriodosReferenciaFichaTrabalhador
            ' The request object is sent exactly as given. The proxy adds no validation or default
            ' values before serializing it.
            Return MyBase.Channel.ListPeriodosReferenciaFichaTrabalhador(request)
        End Function

        Public Function ListPeriodosReferenciaFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorResponse) Implements Pessoal.SIOEWebService.SIOEService.ListPeriodosReferenciaFichaTrabalhadorAsync
            ' Because the Task is returned unawaited, a caller that discards it never observes a
            ' fault from this call.
            Return MyBase.Channel.ListPeriodosReferenciaFichaTrabalhadorAsync(request)
        End Function

        Public Function SearchFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.SearchFichaTrabalhadorRequest) As Pessoal.SIOEWebService.SearchFichaTrabalhadorResponse Implements Pessoal.SIOEWebService.SIOEService.SearchFichaTrabalhador
            ' The synchronous search blocks the calling thread until the reply arrives or the
            ' binding's send timeout elapses.
            Return MyBase.Channel.SearchFichaTrabalhador(request)
        End Function

        Public Function SearchFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SearchFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SearchFichaTrabalhadorResponse) Implements Pessoal.SIOEWebService.SIOEService.SearchFichaTrabalhadorAsync
            ' As with any awaited Task, awaiting this under a synchronization context, such as a
            ' UI thread, resumes on that context once the reply arrives.
            Return MyBase.Channel.SearchFichaTrabalhadorAsync(request)
        End Function

        Public Function GetDetalheFichaTrabalhador(ByVal request As Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorRequest) As Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorResponse Implements Pessoal.SIOEWebService.SIOEService.GetDetalheFichaTrabalhador
            ' The detail lookup hands back the service's typed response object without copying or
            ' transforming it here.
            Return MyBase.Channel.GetDetalheFichaTrabalhador(request)
        End Function

        Public Function GetDetalheFichaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorResponse) Implements Pessoal.SIOEWebService.SIOEService.GetDetalheFichaTrabalhadorAsync
            ' Same forwarding as the synchronous detail lookup. The caller owns awaiting the Task
            ' and handling its exceptions.
            Return MyBase.Channel.GetDetalheFichaTrabalhadorAsync(request)
        End Function

        Public Function SearchSaidasTrabalhador(ByVal request As Pessoal.SIOEWebService.SearchSaidaTrabalhadorRequest) As Pessoal.SIOEWebService.SearchSaidaTrabalhadorResponse Implements Pessoal.SIOEWebService.SIOEService.SearchSaidasTrabalhador
            ' The Implements clause binds this method to the interface member by that member's
            ' name, so the plural method name here must match the plural interface member. The
            ' singular request and response types are unaffected.
            Return MyBase.Channel.SearchSaidasTrabalhador(request)
        End Function

        Public Function SearchSaidasTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SearchSaidaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SearchSaidaTrabalhadorResponse) Implements Pessoal.SIOEWebService.SIOEService.SearchSaidasTrabalhadorAsync
            ' Task twin of the exit search, using the same singular request and response types as
            ' the synchronous method above.
            Return MyBase.Channel.SearchSaidasTrabalhadorAsync(request)
        End Function

        Public Function SubmitSaidaTrabalhador(ByVal request As Pessoal.SIOEWebService.SubmitSaidaTrabalhadorRequest) As Pessoal.SIOEWebService.SIOEResponse Implements Pessoal.SIOEWebService.SIOEService.SubmitSaidaTrabalhador
            ' The proxy never retries. After a timeout it cannot tell whether the service
            ' processed the submission, so calling again resends the same request.
            Return MyBase.Channel.SubmitSaidaTrabalhador(request)
        End Function

        Public Function SubmitSaidaTrabalhadorAsync(ByVal request As Pessoal.SIOEWebService.SubmitSaidaTrabalhadorRequest) As Task(Of Pessoal.SIOEWebService.SIOEResponse) Implements Pessoal.SIOEWebService.SIOEService.SubmitSaidaTrabalhadorAsync
            ' The returned Task faults, rather than this method throwing, when the submission
            ' fails on the wire or the service replies with a fault.
            Return MyBase.Channel.SubmitSaidaTrabalhadorAsync(request)
        End Function

        Public Function GetAtividadeSocial(ByVal request As Pessoal.SIOEWebService.GetAtividadeSocialRequest) As Pessoal.SIOEWebService.GetAtividadeSocialResponse Implements Pessoal.SIOEWebService.SIOEService.GetAtividadeSocial
            ' Returns the dedicated social-activity response that the service sends, with no
            ' post-processing in the proxy.
            Return MyBase.Channel.GetAtividadeSocial(request)
        End Function

        Public Function GetAtividadeSocialAsync(ByVal request As Pessoal.SIOEWebService.GetAtividadeSocialRequest) As Task(Of Pessoal.SIOEWebService.GetAtividadeSocialResponse) Implements Pessoal.SIOEWebService.SIOEService.GetAtividadeSocialAsync
            ' Task twin of the social-activity read. If the client is faulted, it must be replaced
            ' before the next call, as with every other method.
            Return MyBase.Channel.GetAtividadeSocialAsync(request)
        End Function

        Public Function SubmitAtividadeSocial(ByVal request As Pessoal.SIOEWebService.SubmitAtividadeSocialRequest) As Pessoal.SIOEWebService.SIOEResponse Implements Pessoal.SIOEWebService.SIOEService.SubmitAtividadeSocial
            ' Submits through the same lazily opened channel as every other operation, so a fault
            ' from any earlier call leaves this one unusable on the same instance.
            Return MyBase.Channel.SubmitAtividadeSocial(request)
        End Function

        Public Function SubmitAtividadeSocialAsync(ByVal request As Pessoal.SIOEWebService.SubmitAtividadeSocialRequest) As Task(Of Pessoal.SIOEWebService.SIOEResponse) Implements Pessoal.SIOEWebService.SIOEService.SubmitAtividadeSocialAsync
            ' Last forwarding method. The order of members in this class has no effect on the
            ' contract, because binding happens through the Implements clauses.
            Return MyBase.Channel.SubmitAtividadeSocialAsync(request)
        End Function

    End Class

End Namespace
