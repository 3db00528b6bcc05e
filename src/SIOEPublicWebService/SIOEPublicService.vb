Option Strict On
Option Explicit On

Namespace SIOEPublicWebService
    
    ''' <summary>
    ''' Client-side contract for the registry service. The Namespace argument sets the XML namespace
    ''' of every request and reply body element, and it is the prefix of every action string below,
    ''' so it must match the service exactly, character for character. ConfigurationName is the name
    ''' that the client endpoint's contract attribute in the configuration file must use. It is not
    ''' the CLR name of this interface, which also carries the Pessoal prefix, so an endpoint that
    ''' names the CLR type is not matched to this contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="https://sioe.dgaep.gov.pt", ConfigurationName:="SIOEPublicWebService.SIOEPublicService")>  _
    Public Interface SIOEPublicService
        
        ''' <summary>
        ''' Every action string follows one pattern: the contract namespace, then
        ''' /SIOEPublicService/, then the operation name. Each reply action is the same string with
        ''' Response appended. For Search, that gives an action ending in /SIOEPublicService/Search
        ''' and a reply action ending in /SIOEPublicService/SearchResponse. The service dispatches
        ''' on the action, so a mistyped action compiles cleanly and fails only at run time. The
        ''' blocking form holds the calling thread until the reply arrives or the binding's send
        ''' timeout runs out. If it is called from the UI thread of this application, the window is
        ''' frozen for the whole round trip; the Async form avoids that.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/Search", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/SearchResponse")>  _
        Function Search(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As Pessoal.SIOEPublicWebService.SearchResponse
        
        ''' <summary>
        ''' WCF pairs SearchAsync with Search by removing the Async suffix. Both methods then have
        ''' the operation name Search and are treated as one operation. A pair must therefore keep
        ''' identical Action and ReplyAction values, or the contract is rejected when the client or
        ''' channel is created. The returned task completes when the reply arrives. Service faults
        ''' and communication errors are carried by the task, so they are observed where it is
        ''' awaited.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/Search", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/SearchResponse")>  _
        Function SearchAsync(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.SearchResponse)
        
        ''' <summary>
        ''' SearchDelta takes the same SearchRequest type as Search but replies with
        ''' SearchDeltaResponse. One request object can be built and sent to either operation, but
        ''' the replies are different types and need separate handling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/SearchDelta", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/SearchDeltaResponse")>  _
        Function SearchDelta(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As Pessoal.SIOEPublicWebService.SearchDeltaResponse
        
        ''' <summary>
        ''' Same pairing rule as SearchAsync: Action and ReplyAction must stay equal to the ones on
        ''' SearchDelta.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/SearchDelta", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/SearchDeltaResponse")>  _
        Function SearchDeltaAsync(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.SearchDeltaResponse)
        
        ''' <summary>
        ''' Get is bracketed because Get is a Visual Basic keyword. The brackets only escape the
        ''' identifier, so the operation name and the action are still plain Get. Callers reach it
        ''' through member access as .Get, which needs no brackets.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/Get", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/GetResponse")>  _
        Function [Get](ByVal request As Pessoal.SIOEPublicWebService.GetRequest) As Pessoal.SIOEPublicWebService.GetResponse
        
        ''' <summary>
        ''' GetAsync is not a keyword and needs no brackets. WCF still pairs it with the bracketed
        ''' Get by removing the suffix, so the two share one operation and one pair of action
        ''' strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/Get", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/GetResponse")>  _
        Function GetAsync(ByVal request As Pessoal.SIOEPublicWebService.GetRequest) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.GetResponse)
        
        ''' <summary>
        ''' Traced through the defaults for wrapped messages, the request body is a
        ''' ListTiposUniverso element with one dataPesquisa child. The reply body is
        ''' ListTiposUniversoResponse, and its ListTiposUniversoResult child is read into the
        ''' ListaValoresResponse returned here. The wrapper names come from the method name, while
        ''' both action strings are written out in full, so a rename must change all of them
        ''' together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUniverso", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUniversoResponse")>  _
        Function ListTiposUniverso(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Same pairing rule for every list operation: the Async form shares the operation with
        ''' ListTiposUniverso and must keep the same action strings. Both forms of each pair declare
        ''' the same parameter names; keep them aligned so the two methods describe one message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUniverso", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUniversoResponse")>  _
        Function ListTiposUniversoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' This operation and every other list operation return the same ListaValoresResponse type.
        ''' One handler can take the reply of any of them, but the reply type says nothing about
        ''' which list it holds; only the operation that was called tells that.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAdministracao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAdministracaoResponse")>  _
        Function ListAreasAdministracao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Removing the Async suffix gives ListAreasAdministracao, the operation of the blocking
        ''' method above. This form therefore sends the identical message; only the way the caller
        ''' waits differs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAdministracao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAdministracaoResponse")>  _
        Function ListAreasAdministracaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Under Option Strict On a String never converts implicitly to Date, so passing text such
        ''' as a typed-in date fails to compile. Parse it to a Date first and handle bad input
        ''' before the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListClasses", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListClassesResponse")>  _
        Function ListClasses(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' There is no CancellationToken parameter, so a started call cannot be cancelled through
        ''' this method. It runs until the reply arrives, a fault returns or the binding's timeout
        ''' expires.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListClasses", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListClassesResponse")>  _
        Function ListClassesAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Worked example of the action pattern: the namespace, then /SIOEPublicService/, then
        ''' ListAmbitos gives the Action, and adding Response gives the ReplyAction.
        ''' ListAmbitosLegislacao and ListAmbitoTerritorial below differ only by suffix, so edit
        ''' each string letter by letter.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitos", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitosResponse")>  _
        Function ListAmbitos(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Awaiting this task in UI code resumes on the UI thread by default, so the
        ''' ListaValoresResponse can be shown in controls straight after the Await without
        ''' marshalling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitos", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitosResponse")>  _
        Function ListAmbitosAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The parameter name dataPesquisa is also the name of the child element in the request
        ''' wrapper. Renaming it here, even only to change its style, changes the message that this
        ''' one operation sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposEntidade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposEntidadeResponse")>  _
        Function ListTiposEntidade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The Task's type argument must stay ListaValoresResponse, the same type ListTiposEntidade
        ''' returns, because both methods read one reply message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposEntidade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposEntidadeResponse")>  _
        Function ListTiposEntidadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The method name equals the last segment of both action strings, minus Response. A text
        ''' search for it therefore finds the method, its Async pair and all four strings, which is
        ''' the set that must change together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMinisteriosSecretariasRegionais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMinisteriosSecretariasRegionaisResponse")>  _
        Function ListMinisteriosSecretariasRegionais(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Only the search date is sent, with no filter argument, so any narrowing of the returned
        ''' list has to happen in the caller after the task completes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMinisteriosSecretariasRegionais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMinisteriosSecretariasRegionaisResponse")>  _
        Function ListMinisteriosSecretariasRegionaisAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Two calls with the same Date send identical request bodies. Nothing in this contract
        ''' caches replies, so each call is a separate round trip to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSubsetorContasNacionais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSubsetorContasNacionaisResponse")>  _
        Function ListSubsetorContasNacionais(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' When several list tasks are combined with Task.WhenAll, a fault in one faults the
        ''' combined task, while each other task still holds its own completed result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSubsetorContasNacionais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSubsetorContasNacionaisResponse")>  _
        Function ListSubsetorContasNacionaisAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The action keeps CAE in capitals. Actions are compared as exact strings, so case matters
        ''' as much as spelling, and ListCae would not match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCAE", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCAEResponse")>  _
        Function ListCAE(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Async is stripped only from the method name; the action strings are copied verbatim from
        ''' ListCAE and never carry Async.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCAE", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCAEResponse")>  _
        Function ListCAEAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Here the reply wrapper element ListNaturezaJuridicaResponse is derived from the method
        ''' name, while the same text in ReplyAction is written by hand. Renaming the method without
        ''' editing the strings makes the two disagree.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNaturezaJuridica", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNaturezaJuridicaResponse")>  _
        Function ListNaturezaJuridica(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' A service fault arrives as a FaultException inside this task. A Try block around the
        ''' Await catches it, while a task that is never awaited leaves it unobserved.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNaturezaJuridica", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNaturezaJuridicaResponse")>  _
        Function ListNaturezaJuridicaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Ambito is singular here and plural in ListAmbitos and ListAmbitosLegislacao. These are
        ''' three separate operations, each with its own action, so copy the exact name into both
        ''' strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitoTerritorial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitoTerritorialResponse")>  _
        Function ListAmbitoTerritorial(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Switching a caller between ListAmbitoTerritorial and this form changes only how it
        ''' waits, since both send the same date in the same message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitoTerritorial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitoTerritorialResponse")>  _
        Function ListAmbitoTerritorialAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListAreasAtividade and ListAreasAdministracao share the ListAreas start but are separate
        ''' operations, so each action string must end with its own full name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAtividade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAtividadeResponse")>  _
        Function ListAreasAtividade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Date is a structure passed ByVal, so it is copied at the call. Changing the caller's
        ''' variable while the task is pending does not alter the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAtividade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAreasAtividadeResponse")>  _
        Function ListAreasAtividadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' For one-argument lists the request wrapper holds only the dataPesquisa element, so the
        ''' whole body is that wrapper and one date value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposAutonomia", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposAutonomiaResponse")>  _
        Function ListTiposAutonomia(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Prefer this form in UI event handlers. Await frees the UI thread during the round trip,
        ''' while ListTiposAutonomia would hold it until the reply or the timeout.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposAutonomia", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposAutonomiaResponse")>  _
        Function ListTiposAutonomiaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' A Date variable declared without a value holds the default Date, and passing Nothing
        ''' gives the same value. Either one still compiles and is sent, so check the value before
        ''' calling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListPaises", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListPaisesResponse")>  _
        Function ListPaises(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Worked example: ListPaisesAsync drops Async to get ListPaises, sends the action ending
        ''' in /SIOEPublicService/ListPaises and waits for a reply whose action ends in
        ''' /ListPaisesResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListPaises", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListPaisesResponse")>  _
        Function ListPaisesAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Unlike ListMunicipios below, this operation takes no string argument, so its request
        ''' cannot be narrowed. Adding a parameter would change the message shape for this action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDistritos", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDistritosResponse")>  _
        Function ListDistritos(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Both ListDistritos forms return ListaValoresResponse, so one handler can process the
        ''' reply whichever way it was fetched.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDistritos", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDistritosResponse")>  _
        Function ListDistritosAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListMunicipios is one of three list operations with a second argument. The distrito
        ''' argument is a String, so unlike the date it can be Nothing. The declared order,
        ''' dataPesquisa then distrito, fixes the order of the elements inside the request wrapper,
        ''' so reordering the parameters changes the message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMunicipios", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMunicipiosResponse")>  _
        Function ListMunicipios(ByVal dataPesquisa As Date, ByVal distrito As String) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The Async form must keep both parameters with the same names and in the same order as
        ''' ListMunicipios.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMunicipios", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMunicipiosResponse")>  _
        Function ListMunicipiosAsync(ByVal dataPesquisa As Date, ByVal distrito As String) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListFreguesias and ListCodigosPostais take municipio as their second argument, while
        ''' ListMunicipios takes distrito. The parameter name is the element name the service reads,
        ''' so the two names are not interchangeable even though both are strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListFreguesias", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListFreguesiasResponse")>  _
        Function ListFreguesias(ByVal dataPesquisa As Date, ByVal municipio As String) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Same names and order as ListFreguesias: dataPesquisa first, municipio second.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListFreguesias", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListFreguesiasResponse")>  _
        Function ListFreguesiasAsync(ByVal dataPesquisa As Date, ByVal municipio As String) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' This operation shares its signature with ListFreguesias but has its own action string.
        ''' The method and the Action must change together if either is renamed, so the pairing and
        ''' dispatch stay consistent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCodigosPostais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCodigosPostaisResponse")>  _
        Function ListCodigosPostais(ByVal dataPesquisa As Date, ByVal municipio As String) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Same names and order as ListCodigosPostais: dataPesquisa first, municipio second.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCodigosPostais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCodigosPostaisResponse")>  _
        Function ListCodigosPostaisAsync(ByVal dataPesquisa As Date, ByVal municipio As String) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' A blocking call throws at the call site: a TimeoutException when the send timeout runs
        ''' out, a FaultException for a service fault, and a CommunicationException for transport
        ''' errors.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSexos", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSexosResponse")>  _
        Function ListSexos(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Await this task, or its exceptions go unseen. The same three kinds of failure as the
        ''' blocking ListSexos come out of the Await instead of the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSexos", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSexosResponse")>  _
        Function ListSexosAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListMotivosHorasNaoTrabalhadas and ListMotivosHorasNaoRemuneradas have similar names but
        ''' separate actions. A call routed to one never returns the other's list.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoTrabalhadas", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoTrabalhadasResponse")>  _
        Function ListMotivosHorasNaoTrabalhadas(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' This pair keeps the action ending in /ListMotivosHorasNaoTrabalhadas. The similar
        ''' Remuneradas pair at the end of the contract has its own strings, and the two must not be
        ''' swapped during edits.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoTrabalhadas", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoTrabalhadasResponse")>  _
        Function ListMotivosHorasNaoTrabalhadasAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' A Date carries a time of day as well as a day. Date.Today sends midnight, while Date.Now
        ''' also sends the current clock time in the dataPesquisa element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMudancasSituacoesTrabalhadores", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMudancasSituacoesTrabalhadoresResponse")>  _
        Function ListMudancasSituacoesTrabalhadores(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The Async form declares dataPesquisa as Date, like ListMudancasSituacoesTrabalhadores.
        ''' Changing the type in one method only would make the pair describe two different request
        ''' elements.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMudancasSituacoesTrabalhadores", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMudancasSituacoesTrabalhadoresResponse")>  _
        Function ListMudancasSituacoesTrabalhadoresAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Worked example: ListCPP has an Action ending in /SIOEPublicService/ListCPP and a
        ''' ReplyAction ending in /ListCPPResponse, and the reply wrapper ListCPPResponse holds
        ''' ListCPPResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCPP", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCPPResponse")>  _
        Function ListCPP(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Await rethrows a faulted task's exception as its original type, not wrapped, so a Catch
        ''' for FaultException works the same here as around ListCPP.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCPP", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCPPResponse")>  _
        Function ListCPPAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Visual Basic lets two methods share a name with different parameters, but WCF gives each
        ''' operation the method's name. An overload of ListGrausHabilitacoes would therefore clash
        ''' and make the contract invalid unless it had its own Name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausHabilitacoes", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausHabilitacoesResponse")>  _
        Function ListGrausHabilitacoes(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The blocking and Async forms can both be used on the same client. Each call is
        ''' independent and sends the same ListGrausHabilitacoes message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausHabilitacoes", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausHabilitacoesResponse")>  _
        Function ListGrausHabilitacoesAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The Kind of the Date affects how it is written: a Utc value gets a Z suffix and a Local
        ''' one gets the machine's offset. The same clock time then names different instants
        ''' wherever that offset is not zero.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGruposEducacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGruposEducacaoResponse")>  _
        Function ListGruposEducacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Calling .Result on this task instead of awaiting it blocks the thread just as
        ''' ListGruposEducacao does.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGruposEducacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGruposEducacaoResponse")>  _
        Function ListGruposEducacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Only the operation that was called tells which list a ListaValoresResponse holds. A
        ''' cache of replies therefore has to be keyed by operation name and date, for example
        ''' ListTiposContrato with Date.Today.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContrato", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContratoResponse")>  _
        Function ListTiposContrato(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' This method returns a Task, so the calling thread is free while the request is sent and
        ''' the reply is read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContrato", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContratoResponse")>  _
        Function ListTiposContratoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListRegimesReforma and the other Regimes lists below (Teletrabalho, DuracaoTrabalho,
        ''' Pessoal) are separate operations. The shared Regimes prefix means nothing to WCF, which
        ''' goes only by the full action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesReforma", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesReformaResponse")>  _
        Function ListRegimesReforma(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Worked example: removing the suffix from ListRegimesReformaAsync leaves
        ''' ListRegimesReforma, which matches the blocking method, so the two share the reply action
        ''' ending in /ListRegimesReformaResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesReforma", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesReformaResponse")>  _
        Function ListRegimesReformaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The request element is named dataPesquisa for every list, including this one. Code that
        ''' builds messages by hand must use that exact name inside a ListRegimesTeletrabalho
        ''' wrapper.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesTeletrabalho", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesTeletrabalhoResponse")>  _
        Function ListRegimesTeletrabalho(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Awaiting with ConfigureAwait(False) resumes on a pool thread, so the reply must then be
        ''' passed back to the UI thread before it touches controls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesTeletrabalho", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesTeletrabalhoResponse")>  _
        Function ListRegimesTeletrabalhoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Under Option Strict a nullable Date? cannot be passed directly. Its value must be taken
        ''' out explicitly, and a Date? holding Nothing has to be handled before the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesProfissionais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesProfissionaisResponse")>  _
        Function ListSituacoesProfissionais(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The reply is the same ListaValoresResponse that ListSituacoesProfissionais returns, read
        ''' from the ListSituacoesProfissionaisResponse wrapper.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesProfissionais", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesProfissionaisResponse")>  _
        Function ListSituacoesProfissionaisAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Every list returns the same type, so the compiler cannot tell when the actions of two
        ''' methods have been swapped. Only a call that returns the wrong list reveals it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNiveisQualificacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNiveisQualificacaoResponse")>  _
        Function ListNiveisQualificacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The whole list arrives in one message because the contract offers no paging. A list
        ''' larger than the binding's MaxReceivedMessageSize therefore fails the call instead of
        ''' arriving in parts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNiveisQualificacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListNiveisQualificacaoResponse")>  _
        Function ListNiveisQualificacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListIRCT and ListAplicabilidadeIRCT are separate operations with separate actions,
        ''' although both names end in IRCT.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListIRCT", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListIRCTResponse")>  _
        Function ListIRCT(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Worked example: ListIRCTAsync maps to ListIRCT, sends the action ending in /ListIRCT and
        ''' expects /ListIRCTResponse. ListAplicabilidadeIRCTResponse belongs to the next pair only.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListIRCT", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListIRCTResponse")>  _
        Function ListIRCTAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The request wrapper here is ListAplicabilidadeIRCT with a dataPesquisa child, and the
        ''' result element is ListAplicabilidadeIRCTResult inside ListAplicabilidadeIRCTResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAplicabilidadeIRCT", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAplicabilidadeIRCTResponse")>  _
        Function ListAplicabilidadeIRCT(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Swapping this pair's actions with ListIRCT's would still compile and load, since no two
        ''' operations would share one action, yet each call would return the other list.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAplicabilidadeIRCT", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAplicabilidadeIRCTResponse")>  _
        Function ListAplicabilidadeIRCTAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Only the date is sent. Two callers asking with different times on the same day send
        ''' different dataPesquisa values, and the contract does not truncate them to the day.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesDuracaoTrabalho", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesDuracaoTrabalhoResponse")>  _
        Function ListRegimesDuracaoTrabalho(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The Task here completes with a ListaValoresResponse exactly as
        ''' ListRegimesDuracaoTrabalho returns one. Callers may Await it or attach a continuation,
        ''' and either way they observe faults.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesDuracaoTrabalho", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesDuracaoTrabalhoResponse")>  _
        Function ListRegimesDuracaoTrabalhoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListDuracoesTrabalho and ListRegimesDuracaoTrabalho above have similar names but are
        ''' separate operations with separate actions and replies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDuracoesTrabalho", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDuracoesTrabalhoResponse")>  _
        Function ListDuracoesTrabalho(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The date argument is evaluated when the call is made, not when the task is awaited, so
        ''' Date.Now here records the moment of the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDuracoesTrabalho", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDuracoesTrabalhoResponse")>  _
        Function ListDuracoesTrabalhoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Example of the wrapper shape: the request body is ListModalidadesHorario containing
        ''' dataPesquisa, and the reply body is ListModalidadesHorarioResponse containing
        ''' ListModalidadesHorarioResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesHorario", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesHorarioResponse")>  _
        Function ListModalidadesHorario(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' A timeout on this call surfaces as a TimeoutException at the Await. The task faults
        ''' rather than being cancelled, because no token is involved.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesHorario", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesHorarioResponse")>  _
        Function ListModalidadesHorarioAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Motivo is singular here, while ListMotivosHorasNaoTrabalhadas and the other Motivos
        ''' lists are plural. The action copies this exact spelling, so a plural form would not
        ''' match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivoAlteracaoEntidadeOrigem", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivoAlteracaoEntidadeOrigemResponse")>  _
        Function ListMotivoAlteracaoEntidadeOrigem(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The returned list is whatever the service sends for the given date. The contract itself
        ''' checks nothing about the date's range before sending it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivoAlteracaoEntidadeOrigem", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivoAlteracaoEntidadeOrigemResponse")>  _
        Function ListMotivoAlteracaoEntidadeOrigemAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListGrausMotivosEntradaEntidade is distinct from ListGrausHabilitacoes and from
        ''' ListMotivoAlteracaoEntidadeOrigem. The shared words in their names mean nothing to WCF,
        ''' which matches only whole action strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausMotivosEntradaEntidade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausMotivosEntradaEntidadeResponse")>  _
        Function ListGrausMotivosEntradaEntidade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Passing Nothing here compiles, because Nothing converts to the default value of the Date
        ''' structure, and that default is what the request then carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausMotivosEntradaEntidade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListGrausMotivosEntradaEntidadeResponse")>  _
        Function ListGrausMotivosEntradaEntidadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Worked example: the Action ends in /SIOEPublicService/ListTiposContacto and the
        ''' ReplyAction in /ListTiposContactoResponse, while ListTiposUtilizacaoContacto below has
        ''' its own pair of strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContacto", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContactoResponse")>  _
        Function ListTiposContacto(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The ListTiposContacto pair and the ListTiposUtilizacaoContacto pair below return the
        ''' same type, so their replies can be kept apart only by which method produced them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContacto", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposContactoResponse")>  _
        Function ListTiposContactoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Adding a second argument here, as ListMunicipios has, would add a child element to the
        ''' request and change the body the service must read for this action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUtilizacaoContacto", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUtilizacaoContactoResponse")>  _
        Function ListTiposUtilizacaoContacto(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Calling this form repeatedly without awaiting starts overlapping requests. Each task
        ''' completes on its own, and nothing in the contract orders their replies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUtilizacaoContacto", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposUtilizacaoContactoResponse")>  _
        Function ListTiposUtilizacaoContactoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListTiposDependencias and ListTiposHierarquia are adjacent and alike in shape. Their
        ''' action strings differ only in the last segment, which is what the service dispatches on.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDependencias", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDependenciasResponse")>  _
        Function ListTiposDependencias(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Await returns the ListaValoresResponse itself, not a wrapper, because the Result element
        ''' is unpacked from ListTiposDependenciasResponse before the task completes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDependencias", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDependenciasResponse")>  _
        Function ListTiposDependenciasAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The service matches this message by its action, but the request wrapper name
        ''' ListTiposHierarquia also appears in the body. The method name is therefore part of the
        ''' message even though the Action is set explicitly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposHierarquia", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposHierarquiaResponse")>  _
        Function ListTiposHierarquia(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' A task from this call faults with the same exception types as the blocking form throws.
        ''' Only the place where they are raised moves, from the call line to the Await.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposHierarquia", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposHierarquiaResponse")>  _
        Function ListTiposHierarquiaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListAmbitosLegislacao sits next to ListTiposLegislacao. Both names contain Legislacao,
        ''' but WCF treats them as unrelated operations with their own actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitosLegislacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitosLegislacaoResponse")>  _
        Function ListAmbitosLegislacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The Async form of ListAmbitosLegislacao takes the same single Date. A caller can start
        ''' this task and go on building other requests before awaiting it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitosLegislacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitosLegislacaoResponse")>  _
        Function ListAmbitosLegislacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Wrapper shape for this operation: the request element is ListTiposLegislacao with the
        ''' child dataPesquisa, and the reply element is ListTiposLegislacaoResponse with the child
        ''' ListTiposLegislacaoResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposLegislacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposLegislacaoResponse")>  _
        Function ListTiposLegislacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' If the task is awaited inside Try, a timeout, fault or transport error is caught there.
        ''' Without an Await the caller sees none of them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposLegislacao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposLegislacaoResponse")>  _
        Function ListTiposLegislacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Every action string is written out in full rather than derived. Changing the contract
        ''' Namespace would therefore also mean changing the prefix of this string and every other
        ''' action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSistemasMapeamento", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSistemasMapeamentoResponse")>  _
        Function ListSistemasMapeamento(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The date copied into the request is fixed when this method is called, so changing the
        ''' variable afterwards has no effect on the pending ListSistemasMapeamento message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSistemasMapeamento", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSistemasMapeamentoResponse")>  _
        Function ListSistemasMapeamentoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListTiposOrgaoDirecao begins four consecutive OrgaoDirecao lists: Tipos, Designacoes,
        ''' Estatutos and Cargos. Each is its own operation with its own action, and all four return
        ''' the same reply type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrgaoDirecaoResponse")>  _
        Function ListTiposOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Worked example: ListTiposOrgaoDirecaoAsync strips to ListTiposOrgaoDirecao and uses the
        ''' action ending in /ListTiposOrgaoDirecao, not the Designacoes or Cargos action next to
        ''' it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrgaoDirecaoResponse")>  _
        Function ListTiposOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Swapping this action with a neighbour's, such as ListEstatutosOrgaoDirecao, would leave
        ''' the contract valid. Each method would then return the neighbour's list, since the reply
        ''' types are identical.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDesignacoesOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDesignacoesOrgaoDirecaoResponse")>  _
        Function ListDesignacoesOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The reply of this task is read from ListDesignacoesOrgaoDirecaoResponse, the wrapper
        ''' named after the operation that this Async form shares.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDesignacoesOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListDesignacoesOrgaoDirecaoResponse")>  _
        Function ListDesignacoesOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListEstatutosOrgaoDirecao takes the date as its only argument. The request body
        ''' therefore depends on nothing but the Date value and this operation's wrapper name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListEstatutosOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListEstatutosOrgaoDirecaoResponse")>  _
        Function ListEstatutosOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' A task from this method still sends the request even if it is never awaited. Discarding
        ''' the task drops the reply and any fault, but it does not stop the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListEstatutosOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListEstatutosOrgaoDirecaoResponse")>  _
        Function ListEstatutosOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Renaming ListCargosOrgaoDirecao alone would change the name of the request wrapper
        ''' element while the explicit Action stayed the same. The service would then be reached
        ''' with a differently named body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCargosOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCargosOrgaoDirecaoResponse")>  _
        Function ListCargosOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The Task result type must remain ListaValoresResponse, matching ListCargosOrgaoDirecao,
        ''' since both read the one reply message ListCargosOrgaoDirecaoResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCargosOrgaoDirecao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListCargosOrgaoDirecaoResponse")>  _
        Function ListCargosOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListSituacoesAtividade differs from ListSituacoesProfissionais and from
        ''' ListMotivosSituacaoAtividade below. Each has its own action, and only the full string
        ''' decides which list is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesAtividade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesAtividadeResponse")>  _
        Function ListSituacoesAtividade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The date goes into the message with its time of day. Callers who want a search by day
        ''' alone should pass Date.Today or the .Date of a value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesAtividade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListSituacoesAtividadeResponse")>  _
        Function ListSituacoesAtividadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Motivos is plural here and Situacao singular, the reverse of ListSituacoesAtividade
        ''' above, and the action copies this exact spelling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosSituacaoAtividade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosSituacaoAtividadeResponse")>  _
        Function ListMotivosSituacaoAtividade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Worked example: dropping Async gives ListMotivosSituacaoAtividade, whose Action ends in
        ''' /ListMotivosSituacaoAtividade and whose ReplyAction ends in
        ''' /ListMotivosSituacaoAtividadeResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosSituacaoAtividade", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosSituacaoAtividadeResponse")>  _
        Function ListMotivosSituacaoAtividadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The single dataPesquisa argument is the whole request for ListTiposData. The reply comes
        ''' back in the ListTiposDataResponse wrapper as ListTiposDataResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposData", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDataResponse")>  _
        Function ListTiposData(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Starting this task and the ListTiposOrigem task below before awaiting either lets the
        ''' two round trips overlap instead of adding up.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposData", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDataResponse")>  _
        Function ListTiposDataAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListTiposOrigem and ListOrigensEncargo further down both mention Origem but are distinct
        ''' operations. The wording differs (Tipos, Origens), and each action copies its own name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrigem", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrigemResponse")>  _
        Function ListTiposOrigem(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The reply is a ListaValoresResponse like every list. A timeout or fault leaves the task
        ''' in the Faulted state, and Await rethrows that exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrigem", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposOrigemResponse")>  _
        Function ListTiposOrigemAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListRegimesPessoal is the last of the Regimes operations. Like the others, it sends only
        ''' the date and reads ListRegimesPessoalResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesPessoal", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesPessoalResponse")>  _
        Function ListRegimesPessoal(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' This form uses the action ending in /ListRegimesPessoal once the Async suffix is
        ''' removed, and none of the nearby Regimes lists share it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesPessoal", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListRegimesPessoalResponse")>  _
        Function ListRegimesPessoalAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Worked example of the wrapper: the request is ListAssociacoesEmpregadores with the child
        ''' dataPesquisa, and the reply is ListAssociacoesEmpregadoresResponse with the child
        ''' ListAssociacoesEmpregadoresResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAssociacoesEmpregadores", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAssociacoesEmpregadoresResponse")>  _
        Function ListAssociacoesEmpregadores(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The date passed here is the only thing that varies between calls, so repeated calls with
        ''' the same Date produce identical requests.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAssociacoesEmpregadores", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListAssociacoesEmpregadoresResponse")>  _
        Function ListAssociacoesEmpregadoresAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListOrigensEncargo has its own action ending in /ListOrigensEncargo. Nothing in the
        ''' contract ties it to ListTiposOrigem except similar wording.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListOrigensEncargo", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListOrigensEncargoResponse")>  _
        Function ListOrigensEncargo(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Calling .Result or .Wait on this task blocks the thread exactly as the blocking
        ''' ListOrigensEncargo would. It also wraps any fault in an AggregateException instead of
        ''' rethrowing it directly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListOrigensEncargo", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListOrigensEncargoResponse")>  _
        Function ListOrigensEncargoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListMotivosNaoOcupacaoPosto is one of several Motivos lists. Each has a separate action,
        ''' and nothing in the reply says which Motivos list it is.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosNaoOcupacaoPosto", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosNaoOcupacaoPostoResponse")>  _
        Function ListMotivosNaoOcupacaoPosto(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Under Option Strict the argument must already be typed Date. An Object holding a date
        ''' needs an explicit CDate or DirectCast before it can be passed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosNaoOcupacaoPosto", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosNaoOcupacaoPostoResponse")>  _
        Function ListMotivosNaoOcupacaoPostoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The Action and ReplyAction here end in /ListModalidadesTrabalhoSuplementar and
        ''' /ListModalidadesTrabalhoSuplementarResponse. ListModalidadesHorario above is an
        ''' unrelated operation despite the shared prefix.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesTrabalhoSuplementar", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesTrabalhoSuplementarResponse")>  _
        Function ListModalidadesTrabalhoSuplementar(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Both methods of this pair are in the one interface, so any client created from it
        ''' exposes both. Choosing between them is only a matter of how the caller wants to wait.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesTrabalhoSuplementar", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListModalidadesTrabalhoSuplementarResponse")>  _
        Function ListModalidadesTrabalhoSuplementarAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListTiposSuplementoRemuneratorio sends only the date. A second filter argument, like
        ''' distrito on ListMunicipios, would need a new parameter added to both methods of the pair
        ''' in the same position.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposSuplementoRemuneratorio", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposSuplementoRemuneratorioResponse")>  _
        Function ListTiposSuplementoRemuneratorio(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Worked example: ListTiposSuplementoRemuneratorioAsync strips to
        ''' ListTiposSuplementoRemuneratorio and awaits the reply whose action ends in
        ''' /ListTiposSuplementoRemuneratorioResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposSuplementoRemuneratorio", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposSuplementoRemuneratorioResponse")>  _
        Function ListTiposSuplementoRemuneratorioAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListTiposPrestacaoSocial and ListTiposBeneficioSocial below both end in Social but are
        ''' separate operations. Their replies share a type, so only the called method identifies
        ''' the list.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposPrestacaoSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposPrestacaoSocialResponse")>  _
        Function ListTiposPrestacaoSocial(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' A task from this method faults with the same exception a blocking
        ''' ListTiposPrestacaoSocial call would throw, and the Await rethrows it unwrapped.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposPrestacaoSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposPrestacaoSocialResponse")>  _
        Function ListTiposPrestacaoSocialAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' The request wrapper is ListTiposBeneficioSocial with the dataPesquisa child, and the
        ''' reply is unpacked from ListTiposBeneficioSocialResult inside
        ''' ListTiposBeneficioSocialResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposBeneficioSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposBeneficioSocialResponse")>  _
        Function ListTiposBeneficioSocial(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Like the other Async forms, this returns a Task(Of ListaValoresResponse). Code that
        ''' fetches several lists can therefore share one helper that takes any of these methods as
        ''' a delegate.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposBeneficioSocial", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposBeneficioSocialResponse")>  _
        Function ListTiposBeneficioSocialAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' ListTiposDecisao is the last list before ListMotivosHorasNaoRemuneradas. Like the rest,
        ''' it sends only the date and reads its reply from ListTiposDecisaoResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDecisao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDecisaoResponse")>  _
        Function ListTiposDecisao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' Worked example: ListTiposDecisaoAsync maps to ListTiposDecisao, so its Action ends in
        ''' /ListTiposDecisao and its ReplyAction in /ListTiposDecisaoResponse, the same as the
        ''' blocking form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDecisao", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListTiposDecisaoResponse")>  _
        Function ListTiposDecisaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
        ''' <summary>
        ''' Every operation in a contract needs an action string of its own; only a blocking method
        ''' and its Async pair may share one. When adding an operation by copying a pair, change the
        ''' method names, Action and ReplyAction together. If two operations are left with one
        ''' action, WCF rejects the contract when it is loaded.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoRemuneradas", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoRemuneradasResponse")>  _
        Function ListMotivosHorasNaoRemuneradas(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse
        
        ''' <summary>
        ''' The last pair follows the same rule as the others: identical action strings, identical
        ''' parameter names, and the same ListaValoresResponse reply type as the blocking form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoRemuneradas", ReplyAction:="https://sioe.dgaep.gov.pt/SIOEPublicService/ListMotivosHorasNaoRemuneradasResponse")>  _
        Function ListMotivosHorasNaoRemuneradasAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse)
        
    End Interface
    
End Namespace
