' Client side of a web service contract: a request type, GetRequest, and a client,
' SIOEPublicServiceClient, that sends calls to the service. GetRequest carries three optional
' fields, written by DataContractSerializer, and raises PropertyChanged when a setter stores a new
' value. The client gets its channel from ClientBase. Callers pick an endpoint through one of five
' constructors, then call an operation, and the argument goes unchanged to MyBase.Channel. Every
' operation has a blocking method and a Task-returning Async twin on the same channel. No state is
' held beyond the channel and its communication state, which ClientBase keeps.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

Namespace SIOEPublicWebService
    
    ''' <summary>
    ''' Message body for the [Get] operation. DataContractAttribute gives it the name GetRequest in
    ''' the service's XML namespace, so renaming the VB class leaves the wire format alone, while
    ''' editing Name or Namespace stops the service from matching it. SerializableAttribute also
    ''' lets it pass through formatter-based serialization, where the OptionalField and
    ''' NonSerialized marks below apply; DataContractSerializer looks only at the DataMember marks.
    ''' DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetRequest", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class GetRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements the serializer read but could not map to a member, so reading and
        ''' writing the object again keeps them. Only ExtensionData sets it, and NonSerialized keeps
        ''' it out of formatter-based serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing field for CodigoSIOE; Nothing until set. OptionalField lets a formatter stream
        ''' that lacks this field still deserialize, leaving it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEField As String
        
        ''' <summary>
        ''' Backing field for DataPesquisa. Date is a value type, so this defaults to Date.MinValue,
        ''' not Nothing. DataContractSerializer still writes that value when nobody sets it, because
        ''' the DataMember mark leaves EmitDefaultValue on.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataPesquisaField As Date
        
        ''' <summary>
        ''' Backing field for IncluirHistorico; defaults to False, and that default is also sent on
        ''' the wire when the caller never sets it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IncluirHistoricoField As Boolean
        
        ''' <summary>
        ''' Bag of unknown elements required by IExtensibleDataObject. Browsable(false) hides it
        ''' from property grids. The serializer normally fills and reads it; setting it to Nothing
        ''' drops any preserved elements.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the element takes the property name; with no Order given,
        ''' DataContractSerializer writes members alphabetically, which here gives CodigoSIOE,
        ''' DataPesquisa, IncluirHistorico. Renaming the property changes the element name the
        ''' service receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                ' Compares by reference, not by content. Assigning a new String with the same
                ' characters still stores it and raises PropertyChanged; for example, two separate
                ' New String("x"c, 3) instances each raise the event. Assigning the same instance,
                ' or Nothing when the field is already Nothing, does nothing.
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    ' Raised only after the field holds the new value, so a handler that reads
                    ' CodigoSIOE sees the updated string.
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an xs:dateTime. DataContractSerializer puts the Date's Kind into the text: a
        ''' trailing Z for Utc, the local offset for Local, and no offset for Unspecified. The same
        ''' clock time can therefore reach the service as different instants.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataPesquisa() As Date
            Get
                Return Me.DataPesquisaField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. Replacing a Local value with a
                ' Utc value of equal ticks therefore counts as no change: the field keeps the old
                ' Kind, no event fires, and the date is still serialized with the old Kind.
                If (Me.DataPesquisaField.Equals(value) <> true) Then
                    Me.DataPesquisaField = value
                    Me.RaisePropertyChanged("DataPesquisa")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an xs:boolean element. False is the default and is still emitted, so the
        ''' service cannot tell an unset flag from an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IncluirHistorico() As Boolean
            Get
                Return Me.IncluirHistoricoField
            End Get
            Set
                ' Value comparison: setting True twice raises the event only the first time.
                ' Setting False on a fresh instance raises nothing, because the field already
                ' holds False.
                If (Me.IncluirHistoricoField.Equals(value) <> true) Then
                    Me.IncluirHistoricoField = value
                    Me.RaisePropertyChanged("IncluirHistorico")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached here do not go over the wire; DataContractSerializer writes only the
        ''' DataMember properties.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can announce changes to its own properties through the
        ''' same event. Each setter above passes its property name as a literal string, so renaming
        ''' a property needs that string changed too, or bound listeners stop updating.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Handlers run synchronously on
            ' the setter's thread before the setter returns.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Typed proxy: ClientBase(Of SIOEPublicService) builds and owns the channel, and every
    ''' interface method is implemented by a one-line forward to it. The instance is a communication
    ''' object. It goes from Created to Opened on first use, and then to Closed or Faulted. A
    ''' faulted instance cannot be reused and must be aborted and replaced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SIOEPublicServiceClient
        Inherits System.ServiceModel.ClientBase(Of Pessoal.SIOEPublicWebService.SIOEPublicService)
        Implements Pessoal.SIOEPublicWebService.SIOEPublicService
        
        ''' <summary>
        ''' Uses the one client endpoint in the application configuration whose contract is this
        ''' service. ClientBase throws InvalidOperationException when there is no such endpoint or
        ''' more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configuration endpoint whose name attribute equals endpointConfigurationName.
        ''' Binding, behaviours and address all come from that element, and a name with no match
        ''' throws InvalidOperationException.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours from the named configuration endpoint but sends to
        ''' remoteAddress instead of the configured address. The string becomes an EndpointAddress,
        ''' so it must be an absolute URI or construction throws.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but an EndpointAddress can also carry an identity and
        ''' address headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file: the binding supplies transport, encoding, security and
        ''' timeouts, and remoteAddress supplies the target. ClientBase implements IDisposable, and
        ''' Dispose calls Close. With Using, a faulted channel can therefore throw from Dispose and
        ''' hide the first error.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the SearchRequest as given, with no checks or defaults added here. Blocks until
        ''' the SearchResponse arrives or the binding's send timeout runs out, which raises
        ''' TimeoutException.
        ''' </summary>
        Public Function Search(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As Pessoal.SIOEPublicWebService.SearchResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.Search
            Return MyBase.Channel.Search(request)
        End Function
        
        ''' <summary>
        ''' Returns a Task at once. The reply, a fault or a communication error surfaces when the
        ''' Task is awaited or its Result is read.
        ''' </summary>
        Public Function SearchAsync(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.SearchResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.SearchAsync
            Return MyBase.Channel.SearchAsync(request)
        End Function
        
        ''' <summary>
        ''' Takes the same SearchRequest type as Search, but the reply is a SearchDeltaResponse, so
        ''' one request object can drive either call. The caller decides which one to make.
        ''' </summary>
        Public Function SearchDelta(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As Pessoal.SIOEPublicWebService.SearchDeltaResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.SearchDelta
            Return MyBase.Channel.SearchDelta(request)
        End Function
        
        ''' <summary>
        ''' The sync and async methods share this instance's single channel, so a fault from either
        ''' one leaves both unusable.
        ''' </summary>
        Public Function SearchDeltaAsync(ByVal request As Pessoal.SIOEPublicWebService.SearchRequest) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.SearchDeltaResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.SearchDeltaAsync
            Return MyBase.Channel.SearchDeltaAsync(request)
        End Function
        
        ''' <summary>
        ''' Get is a Visual Basic keyword, so the brackets are needed to use it as a member name;
        ''' they are not part of the name. The GetRequest defined above carries CodigoSIOE,
        ''' DataPesquisa and IncluirHistorico in the body.
        ''' </summary>
        Public Function [Get](ByVal request As Pessoal.SIOEPublicWebService.GetRequest) As Pessoal.SIOEPublicWebService.GetResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.[Get]
            Return MyBase.Channel.[Get](request)
        End Function
        
        ''' <summary>
        ''' Takes no CancellationToken. To stop waiting, the caller must Abort the client, which
        ''' also fails every other pending call on it.
        ''' </summary>
        Public Function GetAsync(ByVal request As Pessoal.SIOEPublicWebService.GetRequest) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.GetResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.GetAsync
            Return MyBase.Channel.GetAsync(request)
        End Function
        
        ''' <summary>
        ''' Every List method returns ListaValoresResponse, so one routine can consume any of these
        ''' lookups; only the operation called differs. dataPesquisa is forwarded unchanged.
        ''' </summary>
        Public Function ListTiposUniverso(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposUniverso
            Return MyBase.Channel.ListTiposUniverso(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Awaiting this where a synchronization context exists resumes on that context, unless the
        ''' caller adds ConfigureAwait(False).
        ''' </summary>
        Public Function ListTiposUniversoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposUniversoAsync
            Return MyBase.Channel.ListTiposUniversoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Date is a value type, so passing Nothing here sends Date.MinValue rather than leaving
        ''' the date out.
        ''' </summary>
        Public Function ListAreasAdministracao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAreasAdministracao
            Return MyBase.Channel.ListAreasAdministracao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Several Async calls can be started before any is awaited. They all travel on the same
        ''' channel and fail together if it faults.
        ''' </summary>
        Public Function ListAreasAdministracaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAreasAdministracaoAsync
            Return MyBase.Channel.ListAreasAdministracaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Blocks the calling thread. On a UI thread the window stops responding until the reply
        ''' arrives or the timeout runs out, which is where the Async twin fits better.
        ''' </summary>
        Public Function ListClasses(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListClasses
            Return MyBase.Channel.ListClasses(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The returned Task comes straight from the channel; no continuation or error handling is
        ''' added here.
        ''' </summary>
        Public Function ListClassesAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListClassesAsync
            Return MyBase.Channel.ListClassesAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Option Strict Off at the top of the file lets a String argument compile here. It is
        ''' converted to Date at run time using the current culture and throws InvalidCastException
        ''' if it cannot be parsed.
        ''' </summary>
        Public Function ListAmbitos(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAmbitos
            Return MyBase.Channel.ListAmbitos(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Under the same Option Strict Off setting, a culture-dependent String-to-Date conversion
        ''' happens before the Task exists, so a bad string throws at the call, not when awaiting.
        ''' </summary>
        Public Function ListAmbitosAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAmbitosAsync
            Return MyBase.Channel.ListAmbitosAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A service fault arrives from the channel as a FaultException and passes straight
        ''' through; nothing here catches or wraps it.
        ''' </summary>
        Public Function ListTiposEntidade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposEntidade
            Return MyBase.Channel.ListTiposEntidade(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A fault in the Task has the same exception types as the blocking call, but they surface
        ''' when the Task is awaited.
        ''' </summary>
        Public Function ListTiposEntidadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposEntidadeAsync
            Return MyBase.Channel.ListTiposEntidadeAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' After a transport error the channel is Faulted. Every later call on this instance,
        ''' whatever the operation, then throws CommunicationObjectFaultedException.
        ''' </summary>
        Public Function ListMinisteriosSecretariasRegionais(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMinisteriosSecretariasRegionais
            Return MyBase.Channel.ListMinisteriosSecretariasRegionais(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Recovery after a fault means calling Abort on this client and building a new one; no
        ''' retry happens here.
        ''' </summary>
        Public Function ListMinisteriosSecretariasRegionaisAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMinisteriosSecretariasRegionaisAsync
            Return MyBase.Channel.ListMinisteriosSecretariasRegionaisAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The Kind of dataPesquisa is serialized with it, as for GetRequest.DataPesquisa, so Local
        ''' and Utc values with equal ticks reach the service as different instants.
        ''' </summary>
        Public Function ListSubsetorContasNacionais(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSubsetorContasNacionais
            Return MyBase.Channel.ListSubsetorContasNacionais(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Converting the date to the Kind the caller intends must happen before this call; this
        ''' method passes it through untouched.
        ''' </summary>
        Public Function ListSubsetorContasNacionaisAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSubsetorContasNacionaisAsync
            Return MyBase.Channel.ListSubsetorContasNacionaisAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' On a fresh client the first call opens the channel implicitly. Whichever call comes
        ''' first, this one included, pays for connection setup and can fail with opening errors as
        ''' well as call errors.
        ''' </summary>
        Public Function ListCAE(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCAE
            Return MyBase.Channel.ListCAE(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' An explicit Open or OpenAsync on the client before the first call moves connection
        ''' errors out of the first operation.
        ''' </summary>
        Public Function ListCAEAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCAEAsync
            Return MyBase.Channel.ListCAEAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Nothing is cached. Calling again with the same date sends a new request to the service.
        ''' </summary>
        Public Function ListNaturezaJuridica(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListNaturezaJuridica
            Return MyBase.Channel.ListNaturezaJuridica(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Two Tasks started with the same date are two separate requests; this class does not
        ''' merge them.
        ''' </summary>
        Public Function ListNaturezaJuridicaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListNaturezaJuridicaAsync
            Return MyBase.Channel.ListNaturezaJuridicaAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' MyBase.Channel is read on every call. ClientBase creates the channel on first access and
        ''' returns that same channel afterwards.
        ''' </summary>
        Public Function ListAmbitoTerritorial(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAmbitoTerritorial
            Return MyBase.Channel.ListAmbitoTerritorial(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Accessing Channel after Close or Abort throws, so this Task is never created once the
        ''' client is closed.
        ''' </summary>
        Public Function ListAmbitoTerritorialAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAmbitoTerritorialAsync
            Return MyBase.Channel.ListAmbitoTerritorialAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The response object comes from deserialization of the reply; this class neither inspects
        ''' nor copies it before returning.
        ''' </summary>
        Public Function ListAreasAtividade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAreasAtividade
            Return MyBase.Channel.ListAreasAtividade(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' If the reply cannot be deserialized into ListaValoresResponse, the error surfaces when
        ''' the Task is awaited.
        ''' </summary>
        Public Function ListAreasAtividadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAreasAtividadeAsync
            Return MyBase.Channel.ListAreasAtividadeAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The blocking wait is bounded by the binding's send timeout, not by anything in this
        ''' method.
        ''' </summary>
        Public Function ListTiposAutonomia(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposAutonomia
            Return MyBase.Channel.ListTiposAutonomia(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The same send timeout applies to the Async twin; the Task faults with TimeoutException
        ''' when it runs out.
        ''' </summary>
        Public Function ListTiposAutonomiaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposAutonomiaAsync
            Return MyBase.Channel.ListTiposAutonomiaAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Only the date is sent; this operation takes no filter, so any narrowing of the returned
        ''' list happens in the caller.
        ''' </summary>
        Public Function ListPaises(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListPaises
            Return MyBase.Channel.ListPaises(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A single lookup per Task, so running many lookups in parallel multiplies the requests on
        ''' one channel.
        ''' </summary>
        Public Function ListPaisesAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListPaisesAsync
            Return MyBase.Channel.ListPaisesAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Returns a list whose entries the caller may feed to ListMunicipios. That method takes
        ''' the district as a plain String, so nothing here links the two calls.
        ''' </summary>
        Public Function ListDistritos(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListDistritos
            Return MyBase.Channel.ListDistritos(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Awaiting this before starting ListMunicipiosAsync is the caller's job when the
        ''' municipality lookup depends on this result.
        ''' </summary>
        Public Function ListDistritosAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListDistritosAsync
            Return MyBase.Channel.ListDistritosAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' distrito is passed as given. Nothing, an empty string or an unknown code all go to the
        ''' service unchecked, and nothing here verifies the code against ListDistritos.
        ''' </summary>
        Public Function ListMunicipios(ByVal dataPesquisa As Date, ByVal distrito As String) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMunicipios
            Return MyBase.Channel.ListMunicipios(dataPesquisa, distrito)
        End Function
        
        ''' <summary>
        ''' Both arguments go into one request. A String-to-Date conversion failure under Option
        ''' Strict Off throws before anything is sent.
        ''' </summary>
        Public Function ListMunicipiosAsync(ByVal dataPesquisa As Date, ByVal distrito As String) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMunicipiosAsync
            Return MyBase.Channel.ListMunicipiosAsync(dataPesquisa, distrito)
        End Function
        
        ''' <summary>
        ''' Takes municipio, not distrito, as its String argument. Callers narrowing district, then
        ''' municipality, then parish must pass the municipality code here.
        ''' </summary>
        Public Function ListFreguesias(ByVal dataPesquisa As Date, ByVal municipio As String) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListFreguesias
            Return MyBase.Channel.ListFreguesias(dataPesquisa, municipio)
        End Function
        
        ''' <summary>
        ''' The municipio argument is not trimmed or normalised, so surrounding spaces reach the
        ''' service as they are.
        ''' </summary>
        Public Function ListFreguesiasAsync(ByVal dataPesquisa As Date, ByVal municipio As String) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListFreguesiasAsync
            Return MyBase.Channel.ListFreguesiasAsync(dataPesquisa, municipio)
        End Function
        
        ''' <summary>
        ''' Has the same (Date, String) shape as ListFreguesias, so swapping the two calls still
        ''' compiles; only the operation name tells them apart.
        ''' </summary>
        Public Function ListCodigosPostais(ByVal dataPesquisa As Date, ByVal municipio As String) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCodigosPostais
            Return MyBase.Channel.ListCodigosPostais(dataPesquisa, municipio)
        End Function
        
        ''' <summary>
        ''' The returned Task carries the ListaValoresResponse for one municipality; one call per
        ''' municipality is needed for several.
        ''' </summary>
        Public Function ListCodigosPostaisAsync(ByVal dataPesquisa As Date, ByVal municipio As String) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCodigosPostaisAsync
            Return MyBase.Channel.ListCodigosPostaisAsync(dataPesquisa, municipio)
        End Function
        
        ''' <summary>
        ''' A pure lookup keyed only by date. The client's state after the call is the same as after
        ''' any other successful operation.
        ''' </summary>
        Public Function ListSexos(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSexos
            Return MyBase.Channel.ListSexos(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Cancelling a wait on this Task is possible only by aborting the whole client, as for
        ''' every Async method here.
        ''' </summary>
        Public Function ListSexosAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSexosAsync
            Return MyBase.Channel.ListSexosAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The service receives whatever Date is supplied. Date.MinValue from an unset variable is
        ''' sent like any other date.
        ''' </summary>
        Public Function ListMotivosHorasNaoTrabalhadas(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosHorasNaoTrabalhadas
            Return MyBase.Channel.ListMotivosHorasNaoTrabalhadas(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Exceptions stay inside the Task until it is observed; an unobserved faulted Task loses
        ''' the error silently.
        ''' </summary>
        Public Function ListMotivosHorasNaoTrabalhadasAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosHorasNaoTrabalhadasAsync
            Return MyBase.Channel.ListMotivosHorasNaoTrabalhadasAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Blocking call on the shared channel. While it waits, other threads may still issue calls
        ''' on the same client.
        ''' </summary>
        Public Function ListMudancasSituacoesTrabalhadores(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMudancasSituacoesTrabalhadores
            Return MyBase.Channel.ListMudancasSituacoesTrabalhadores(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The Task completes on whatever thread handles the reply, so code after the await may run
        ''' on a different thread without a synchronization context.
        ''' </summary>
        Public Function ListMudancasSituacoesTrabalhadoresAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMudancasSituacoesTrabalhadoresAsync
            Return MyBase.Channel.ListMudancasSituacoesTrabalhadoresAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Forwards to the channel with no logging or timing. Any diagnostics have to come from
        ''' channel behaviours configured on the endpoint.
        ''' </summary>
        Public Function ListCPP(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCPP
            Return MyBase.Channel.ListCPP(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Behaviours configured on the endpoint, such as message inspectors, run for this call as
        ''' for every other operation on the client.
        ''' </summary>
        Public Function ListCPPAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCPPAsync
            Return MyBase.Channel.ListCPPAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' No retries: one failed attempt surfaces as one exception to the caller.
        ''' </summary>
        Public Function ListGrausHabilitacoes(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListGrausHabilitacoes
            Return MyBase.Channel.ListGrausHabilitacoes(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A retry after a fault needs a new client, since this instance's channel stays Faulted.
        ''' </summary>
        Public Function ListGrausHabilitacoesAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListGrausHabilitacoesAsync
            Return MyBase.Channel.ListGrausHabilitacoesAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Returns whatever ListaValoresResponse the service sends. An empty list is returned as
        ''' is, not treated as an error.
        ''' </summary>
        Public Function ListGruposEducacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListGruposEducacao
            Return MyBase.Channel.ListGruposEducacao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Completion of the Task means the reply was fully received and deserialized.
        ''' </summary>
        Public Function ListGruposEducacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListGruposEducacaoAsync
            Return MyBase.Channel.ListGruposEducacaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The call goes out on the thread that invokes it and holds that thread until the reply,
        ''' so calling it inside a lock holds the lock for the round trip.
        ''' </summary>
        Public Function ListTiposContrato(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposContrato
            Return MyBase.Channel.ListTiposContrato(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Starting this inside a lock and awaiting outside it keeps the lock short, since only
        ''' sending happens before the Task returns.
        ''' </summary>
        Public Function ListTiposContratoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposContratoAsync
            Return MyBase.Channel.ListTiposContratoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The date is the only input, so two callers with equal dates get independent but
        ''' equivalent requests.
        ''' </summary>
        Public Function ListRegimesReforma(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesReforma
            Return MyBase.Channel.ListRegimesReforma(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Results are not shared between Task instances; each await gets its own deserialized
        ''' response.
        ''' </summary>
        Public Function ListRegimesReformaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesReformaAsync
            Return MyBase.Channel.ListRegimesReformaAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Callers building a client per lookup pay endpoint setup each time; reusing one client
        ''' keeps one open channel.
        ''' </summary>
        Public Function ListRegimesTeletrabalho(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesTeletrabalho
            Return MyBase.Channel.ListRegimesTeletrabalho(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Reusing one client for many Async calls only works until the first fault, after which
        ''' all of them fail.
        ''' </summary>
        Public Function ListRegimesTeletrabalhoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesTeletrabalhoAsync
            Return MyBase.Channel.ListRegimesTeletrabalhoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Returns the response object directly to the caller, who owns it afterwards; the client
        ''' keeps no reference.
        ''' </summary>
        Public Function ListSituacoesProfissionais(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSituacoesProfissionais
            Return MyBase.Channel.ListSituacoesProfissionais(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The Task is not started lazily: sending begins when this method runs, not when the Task
        ''' is awaited.
        ''' </summary>
        Public Function ListSituacoesProfissionaisAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSituacoesProfissionaisAsync
            Return MyBase.Channel.ListSituacoesProfissionaisAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' If the binding uses sessions, the call joins the client's session; otherwise it is an
        ''' independent request.
        ''' </summary>
        Public Function ListNiveisQualificacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListNiveisQualificacao
            Return MyBase.Channel.ListNiveisQualificacao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Session or not, the Async twin uses the same channel and obeys the same binding rules as
        ''' the blocking call.
        ''' </summary>
        Public Function ListNiveisQualificacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListNiveisQualificacaoAsync
            Return MyBase.Channel.ListNiveisQualificacaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Operation name and message shape come from the SIOEPublicService contract; this method
        ''' adds only the direct call.
        ''' </summary>
        Public Function ListIRCT(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListIRCT
            Return MyBase.Channel.ListIRCT(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A contract change on the interface, such as a new parameter, would also require this
        ''' forwarding signature to change, because Implements binds them exactly.
        ''' </summary>
        Public Function ListIRCTAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListIRCTAsync
            Return MyBase.Channel.ListIRCTAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The Implements clause ties this method to the interface member by name and signature;
        ''' renaming it here alone breaks compilation.
        ''' </summary>
        Public Function ListAplicabilidadeIRCT(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAplicabilidadeIRCT
            Return MyBase.Channel.ListAplicabilidadeIRCT(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Nothing here runs after the channel returns the Task, so no extra work happens on
        ''' completion.
        ''' </summary>
        Public Function ListAplicabilidadeIRCTAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAplicabilidadeIRCTAsync
            Return MyBase.Channel.ListAplicabilidadeIRCTAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Blocking variant for callers without async support; it shares all failure modes with its
        ''' twin.
        ''' </summary>
        Public Function ListRegimesDuracaoTrabalho(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesDuracaoTrabalho
            Return MyBase.Channel.ListRegimesDuracaoTrabalho(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Returns the channel's Task unchanged, so awaiting it twice yields the same result or the
        ''' same exception.
        ''' </summary>
        Public Function ListRegimesDuracaoTrabalhoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesDuracaoTrabalhoAsync
            Return MyBase.Channel.ListRegimesDuracaoTrabalhoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' dataPesquisa is copied into the request when sent; changing the caller's variable
        ''' afterwards has no effect, since Date is a value type.
        ''' </summary>
        Public Function ListDuracoesTrabalho(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListDuracoesTrabalho
            Return MyBase.Channel.ListDuracoesTrabalho(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The same value semantics hold for the Async twin: the date is fixed at the moment of the
        ''' call.
        ''' </summary>
        Public Function ListDuracoesTrabalhoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListDuracoesTrabalhoAsync
            Return MyBase.Channel.ListDuracoesTrabalhoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Nothing ties this lookup to the others. Calling it before or after any other List method
        ''' makes no difference to the client.
        ''' </summary>
        Public Function ListModalidadesHorario(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListModalidadesHorario
            Return MyBase.Channel.ListModalidadesHorario(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Order of completion among several outstanding Async lookups is not guaranteed; each Task
        ''' must be awaited for its own result.
        ''' </summary>
        Public Function ListModalidadesHorarioAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListModalidadesHorarioAsync
            Return MyBase.Channel.ListModalidadesHorarioAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A reply that is a SOAP fault becomes an exception, so a normal return means the service
        ''' sent a ListaValoresResponse.
        ''' </summary>
        Public Function ListMotivoAlteracaoEntidadeOrigem(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivoAlteracaoEntidadeOrigem
            Return MyBase.Channel.ListMotivoAlteracaoEntidadeOrigem(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A faulted Task from this call also leaves the channel Faulted when the failure was in
        ''' transport rather than a service fault.
        ''' </summary>
        Public Function ListMotivoAlteracaoEntidadeOrigemAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivoAlteracaoEntidadeOrigemAsync
            Return MyBase.Channel.ListMotivoAlteracaoEntidadeOrigemAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A FaultException from the service does not fault the channel, so later calls on this
        ''' client can continue.
        ''' </summary>
        Public Function ListGrausMotivosEntradaEntidade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListGrausMotivosEntradaEntidade
            Return MyBase.Channel.ListGrausMotivosEntradaEntidade(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The distinction between a service fault and a transport failure decides whether this
        ''' client can be reused after the Task fails.
        ''' </summary>
        Public Function ListGrausMotivosEntradaEntidadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListGrausMotivosEntradaEntidadeAsync
            Return MyBase.Channel.ListGrausMotivosEntradaEntidadeAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The dataPesquisa parameter name matters only to VB callers using named arguments; the
        ''' wire name is set by the contract interface.
        ''' </summary>
        Public Function ListTiposContacto(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposContacto
            Return MyBase.Channel.ListTiposContacto(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Named arguments such as dataPesquisa:=value work on this method and its twin, since both
        ''' use the same parameter name.
        ''' </summary>
        Public Function ListTiposContactoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposContactoAsync
            Return MyBase.Channel.ListTiposContactoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Each call sends a separate message; there is no batching across List methods.
        ''' </summary>
        Public Function ListTiposUtilizacaoContacto(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposUtilizacaoContacto
            Return MyBase.Channel.ListTiposUtilizacaoContacto(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Fetching many lookups for one date means one message per operation, sent in the order
        ''' the calls start.
        ''' </summary>
        Public Function ListTiposUtilizacaoContactoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposUtilizacaoContactoAsync
            Return MyBase.Channel.ListTiposUtilizacaoContactoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Thread blocked, channel reused, reply deserialized: the same path as every blocking List
        ''' method above.
        ''' </summary>
        Public Function ListTiposDependencias(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposDependencias
            Return MyBase.Channel.ListTiposDependencias(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Errors raised inside ClientBase before sending, such as a closed client, throw at the
        ''' call instead of faulting the Task.
        ''' </summary>
        Public Function ListTiposDependenciasAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposDependenciasAsync
            Return MyBase.Channel.ListTiposDependenciasAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The response type is shared, so code that reads entries must not assume anything about
        ''' the list's source beyond the operation called.
        ''' </summary>
        Public Function ListTiposHierarquia(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposHierarquia
            Return MyBase.Channel.ListTiposHierarquia(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Awaiting from a method marked Async propagates any exception to that method's own Task.
        ''' </summary>
        Public Function ListTiposHierarquiaAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposHierarquiaAsync
            Return MyBase.Channel.ListTiposHierarquiaAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The date is a point in time for the lookup; this class does no range or validity check
        ''' on it.
        ''' </summary>
        Public Function ListAmbitosLegislacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAmbitosLegislacao
            Return MyBase.Channel.ListAmbitosLegislacao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Pass through with no changes, so any default date policy belongs in the caller.
        ''' </summary>
        Public Function ListAmbitosLegislacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAmbitosLegislacaoAsync
            Return MyBase.Channel.ListAmbitosLegislacaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' After Close, this call throws ObjectDisposedException or
        ''' CommunicationObjectFaultedException instead of reaching the service.
        ''' </summary>
        Public Function ListTiposLegislacao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposLegislacao
            Return MyBase.Channel.ListTiposLegislacao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A client closed while this Task is pending makes the Task fault rather than complete.
        ''' </summary>
        Public Function ListTiposLegislacaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposLegislacaoAsync
            Return MyBase.Channel.ListTiposLegislacaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A lookup with a single Date input, following the same pattern as the methods above.
        ''' </summary>
        Public Function ListSistemasMapeamento(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSistemasMapeamento
            Return MyBase.Channel.ListSistemasMapeamento(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The Async twin adds no timeout of its own; the binding's send timeout still applies.
        ''' </summary>
        Public Function ListSistemasMapeamentoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSistemasMapeamentoAsync
            Return MyBase.Channel.ListSistemasMapeamentoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The blocking call returns only after the whole reply is read, so large lists lengthen
        ''' the wait in proportion to their size.
        ''' </summary>
        Public Function ListTiposOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposOrgaoDirecao
            Return MyBase.Channel.ListTiposOrgaoDirecao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A large reply is buffered before the Task completes, and reply size limits on the
        ''' binding apply.
        ''' </summary>
        Public Function ListTiposOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposOrgaoDirecaoAsync
            Return MyBase.Channel.ListTiposOrgaoDirecaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A reply over the binding's maximum received message size raises a communication
        ''' exception and faults the channel.
        ''' </summary>
        Public Function ListDesignacoesOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListDesignacoesOrgaoDirecao
            Return MyBase.Channel.ListDesignacoesOrgaoDirecao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The same size limit fails this Task and leaves the client Faulted, so a new client is
        ''' needed afterwards.
        ''' </summary>
        Public Function ListDesignacoesOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListDesignacoesOrgaoDirecaoAsync
            Return MyBase.Channel.ListDesignacoesOrgaoDirecaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' One round trip per call, whatever the number of entries returned.
        ''' </summary>
        Public Function ListEstatutosOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListEstatutosOrgaoDirecao
            Return MyBase.Channel.ListEstatutosOrgaoDirecao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The Task result is the whole list; there is no paging in this signature.
        ''' </summary>
        Public Function ListEstatutosOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListEstatutosOrgaoDirecaoAsync
            Return MyBase.Channel.ListEstatutosOrgaoDirecaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The caller holds the only reference to the returned list; later calls build new response
        ''' objects.
        ''' </summary>
        Public Function ListCargosOrgaoDirecao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCargosOrgaoDirecao
            Return MyBase.Channel.ListCargosOrgaoDirecao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Since responses are fresh objects, caching them is safe from changes by this class,
        ''' which never touches them again.
        ''' </summary>
        Public Function ListCargosOrgaoDirecaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListCargosOrgaoDirecaoAsync
            Return MyBase.Channel.ListCargosOrgaoDirecaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Thread safety of concurrent calls rests on the WCF channel; this method adds no locking.
        ''' </summary>
        Public Function ListSituacoesAtividade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSituacoesAtividade
            Return MyBase.Channel.ListSituacoesAtividade(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Concurrent Async calls across threads share the channel just as blocking calls do.
        ''' </summary>
        Public Function ListSituacoesAtividadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListSituacoesAtividadeAsync
            Return MyBase.Channel.ListSituacoesAtividadeAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A date outside what the service accepts comes back as a service fault, not as a local
        ''' exception.
        ''' </summary>
        Public Function ListMotivosSituacaoAtividade(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosSituacaoAtividade
            Return MyBase.Channel.ListMotivosSituacaoAtividade(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The same service fault reaches the caller as a faulted Task.
        ''' </summary>
        Public Function ListMotivosSituacaoAtividadeAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosSituacaoAtividadeAsync
            Return MyBase.Channel.ListMotivosSituacaoAtividadeAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Two overloads with identical inputs differ only in blocking versus Task return; results
        ''' are interchangeable.
        ''' </summary>
        Public Function ListTiposData(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposData
            Return MyBase.Channel.ListTiposData(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Awaiting this Task gives the same ListaValoresResponse the blocking method returns.
        ''' </summary>
        Public Function ListTiposDataAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposDataAsync
            Return MyBase.Channel.ListTiposDataAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The client adds no headers or context of its own beyond what the endpoint configuration
        ''' supplies.
        ''' </summary>
        Public Function ListTiposOrigem(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposOrigem
            Return MyBase.Channel.ListTiposOrigem(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Credentials for this call are those set on the client's ClientCredentials before the
        ''' channel opened.
        ''' </summary>
        Public Function ListTiposOrigemAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposOrigemAsync
            Return MyBase.Channel.ListTiposOrigemAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Credentials changed after the first call do not reach an already opened channel.
        ''' </summary>
        Public Function ListRegimesPessoal(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesPessoal
            Return MyBase.Channel.ListRegimesPessoal(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Changing the endpoint after the channel opens likewise has no effect on this Task's
        ''' destination.
        ''' </summary>
        Public Function ListRegimesPessoalAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListRegimesPessoalAsync
            Return MyBase.Channel.ListRegimesPessoalAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A straight lookup call; nothing is done before or after the forward.
        ''' </summary>
        Public Function ListAssociacoesEmpregadores(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAssociacoesEmpregadores
            Return MyBase.Channel.ListAssociacoesEmpregadores(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' The Task here behaves like every other Async lookup: created by the channel, completed
        ''' by the reply.
        ''' </summary>
        Public Function ListAssociacoesEmpregadoresAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListAssociacoesEmpregadoresAsync
            Return MyBase.Channel.ListAssociacoesEmpregadoresAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Repeated failures here point to the endpoint or binding, since the method adds no logic
        ''' that could fail by itself.
        ''' </summary>
        Public Function ListOrigensEncargo(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListOrigensEncargo
            Return MyBase.Channel.ListOrigensEncargo(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Awaiting inside a loop over dates sends one request per iteration in sequence, each
        ''' waiting for the last.
        ''' </summary>
        Public Function ListOrigensEncargoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListOrigensEncargoAsync
            Return MyBase.Channel.ListOrigensEncargoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Lookups made in a loop reuse this client's channel until a transport failure faults it.
        ''' </summary>
        Public Function ListMotivosNaoOcupacaoPosto(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosNaoOcupacaoPosto
            Return MyBase.Channel.ListMotivosNaoOcupacaoPosto(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Starting all Tasks first and awaiting them together overlaps the round trips on the
        ''' shared channel.
        ''' </summary>
        Public Function ListMotivosNaoOcupacaoPostoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosNaoOcupacaoPostoAsync
            Return MyBase.Channel.ListMotivosNaoOcupacaoPostoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Results depend only on the date and the service, as nothing else is sent.
        ''' </summary>
        Public Function ListModalidadesTrabalhoSuplementar(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListModalidadesTrabalhoSuplementar
            Return MyBase.Channel.ListModalidadesTrabalhoSuplementar(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Parallel requests are bounded only by the binding and service throttling, not by this
        ''' class.
        ''' </summary>
        Public Function ListModalidadesTrabalhoSuplementarAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListModalidadesTrabalhoSuplementarAsync
            Return MyBase.Channel.ListModalidadesTrabalhoSuplementarAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Blocking call; the date crosses the wire with its Kind, so time-zone handling must
        ''' happen before the call.
        ''' </summary>
        Public Function ListTiposSuplementoRemuneratorio(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposSuplementoRemuneratorio
            Return MyBase.Channel.ListTiposSuplementoRemuneratorio(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Same time-zone rule as the blocking call; adjust the date before passing it in.
        ''' </summary>
        Public Function ListTiposSuplementoRemuneratorioAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposSuplementoRemuneratorioAsync
            Return MyBase.Channel.ListTiposSuplementoRemuneratorioAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Returns to the caller the full ListaValoresResponse from the service, without filtering.
        ''' </summary>
        Public Function ListTiposPrestacaoSocial(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposPrestacaoSocial
            Return MyBase.Channel.ListTiposPrestacaoSocial(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Any filtering by code or description has to be applied to the Task's result by the
        ''' caller.
        ''' </summary>
        Public Function ListTiposPrestacaoSocialAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposPrestacaoSocialAsync
            Return MyBase.Channel.ListTiposPrestacaoSocialAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' A lookup by date only; it can be called any number of times without side effects on the
        ''' client.
        ''' </summary>
        Public Function ListTiposBeneficioSocial(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposBeneficioSocial
            Return MyBase.Channel.ListTiposBeneficioSocial(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Awaiting after the client has been aborted yields a faulted Task with a communication
        ''' exception.
        ''' </summary>
        Public Function ListTiposBeneficioSocialAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposBeneficioSocialAsync
            Return MyBase.Channel.ListTiposBeneficioSocialAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Failures here leave GetRequest instances untouched, since this operation does not use
        ''' them.
        ''' </summary>
        Public Function ListTiposDecisao(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposDecisao
            Return MyBase.Channel.ListTiposDecisao(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Async lookup with the same completion, timeout and fault rules as its blocking twin.
        ''' </summary>
        Public Function ListTiposDecisaoAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListTiposDecisaoAsync
            Return MyBase.Channel.ListTiposDecisaoAsync(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Last lookup on the client; it too forwards unchanged and returns the
        ''' ListaValoresResponse as received.
        ''' </summary>
        Public Function ListMotivosHorasNaoRemuneradas(ByVal dataPesquisa As Date) As Pessoal.SIOEPublicWebService.ListaValoresResponse Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosHorasNaoRemuneradas
            Return MyBase.Channel.ListMotivosHorasNaoRemuneradas(dataPesquisa)
        End Function
        
        ''' <summary>
        ''' Closing the client after the final await releases the channel; leaving it open keeps the
        ''' connection until the client is collected or closed.
        ''' </summary>
        Public Function ListMotivosHorasNaoRemuneradasAsync(ByVal dataPesquisa As Date) As System.Threading.Tasks.Task(Of Pessoal.SIOEPublicWebService.ListaValoresResponse) Implements Pessoal.SIOEPublicWebService.SIOEPublicService.ListMotivosHorasNaoRemuneradasAsync
            Return MyBase.Channel.ListMotivosHorasNaoRemuneradasAsync(dataPesquisa)
        End Function
    End Class
End Namespace
