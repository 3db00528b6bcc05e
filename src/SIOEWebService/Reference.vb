' Defines the data contracts exchanged with the SIOE service: a SIOERequest base that carries
' ClientKey, eight request types derived from it, and the FichaTrabalhador and SaidaTrabalhador
' payloads that some of those requests embed. The DataContract and DataMember attributes tell
' DataContractSerializer which contract name, namespace, element order and required members to use
' when these objects are written to XML or read back from it. Each property setter stores the
' value and raises PropertyChanged only when its equality check sees a change, so bound views can
' follow edits. Elements these classes do not model are kept in ExtensionData while reading and
' written out again on the next send, so a read-then-send round trip does not drop them.
Option Strict On
Option Explicit On


Namespace SIOEWebService
    
    ''' <summary>
    ''' Each KnownType entry lets the serializer accept one derived request wherever a SIOERequest
    ''' is declared, writing and resolving its own contract name. A subclass that is not listed
    ''' fails to serialize or deserialize in that position, so any new request class needs its own
    ''' entry. The base member ClientKey is written before any member of a derived class. In
    ''' ListPeriodosReferenciaFichaTrabalhadorRequest, for example, the element order is ClientKey,
    ''' ApenasAbertos, CodigoSIOE.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SIOERequest", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.ListPeriodosReferenciaFichaTrabalhadorRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.SearchFichaTrabalhadorRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.GetDetalheFichaTrabalhadorRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.SearchSaidaTrabalhadorRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.SubmitSaidaTrabalhadorRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.GetAtividadeSocialRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.SubmitAtividadeSocialRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Global.Pessoal.SIOEWebService.SubmitFichaTrabalhadorRequest))>  _
    Public Class SIOERequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of the formatter serialization that the
        ''' Serializable attribute enables. DataContractSerializer still fills and replays it
        ''' through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every derived request inherits this field. Because the member is required, a message
        ''' read without a ClientKey element fails to deserialize. A Nothing value is still written,
        ''' as a nil element, because it is never simply left out.
        ''' </summary>
        Private ClientKeyField As String
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids and designers. Its setter
        ''' raises no change notification, unlike the data members below.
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ClientKey() As String
            Get
                Return Me.ClientKeyField
            End Get
            Set
                ' The check compares references, not string content. Assigning a different string
                ' instance that holds the same text still counts as a change and raises the event.
                ' Assigning the same instance, or Nothing when the field is already Nothing,
                ' raises nothing.
                If (Object.ReferenceEquals(Me.ClientKeyField, value) <> true) Then
                    Me.ClientKeyField = value
                    ' The event fires after the field is updated, so a handler that reads
                    ' ClientKey sees the new value.
                    Me.RaisePropertyChanged("ClientKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Consumers subscribe here to hear about edits to this base member and to the members of
        ''' every derived request, because the derived setters all report through this one event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected so that the derived request classes can raise the shared event
        ''' without declaring their own. If no handler is attached, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously on the thread that called the setter, before the setter
            ' returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ListPeriodosReferenciaFichaTrabalhadorRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class ListPeriodosReferenciaFichaTrabalhadorRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' A new instance holds False. Because the member is required, False is sent even if the
        ''' property is never set, and an incoming message that lacks the element is rejected.
        ''' </summary>
        Private ApenasAbertosField As Boolean
        
        ''' <summary>
        ''' Without an Order on any member, derived members are written alphabetically after
        ''' ClientKey, so ApenasAbertos precedes CodigoSIOE regardless of the order in which they
        ''' are declared.
        ''' </summary>
        Private CodigoSIOEField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ApenasAbertos() As Boolean
            Get
                Return Me.ApenasAbertosField
            End Get
            Set
                ' Booleans are compared by value here. Setting False on a new instance therefore
                ' raises no event, while a change from False to True raises one.
                If (Me.ApenasAbertosField.Equals(value) <> true) Then
                    Me.ApenasAbertosField = value
                    Me.RaisePropertyChanged("ApenasAbertos")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SearchFichaTrabalhadorRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class SearchFichaTrabalhadorRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' This request has the same two members as SearchSaidaTrabalhadorRequest and
        ''' GetAtividadeSocialRequest. On the wire the three differ only by their contract name, so
        ''' the type chosen decides which operation shape the service receives.
        ''' </summary>
        Private CodigoSIOEField As String
        
        ''' <summary>
        ''' The reference date is typed as String. Nothing here parses or checks it, so its text is
        ''' sent exactly as the caller sets it.
        ''' </summary>
        Private DataReferenciaField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> true) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetDetalheFichaTrabalhadorRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class GetDetalheFichaTrabalhadorRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' The members are written in the order ClientKey, CodigoSIOE, DataReferencia, NIF. That is
        ''' the base member first, then the derived members alphabetically.
        ''' </summary>
        Private CodigoSIOEField As String
        
        Private DataReferenciaField As String
        
        ''' <summary>
        ''' Here NIF is required, whereas the NIF inside SaidaTrabalhador is optional. A Nothing
        ''' value in this request is therefore written as a nil element rather than omitted.
        ''' </summary>
        Private NIFField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> true) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property NIF() As String
            Get
                Return Me.NIFField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NIFField, value) <> true) Then
                    Me.NIFField = value
                    Me.RaisePropertyChanged("NIF")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SearchSaidaTrabalhadorRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class SearchSaidaTrabalhadorRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' The element layout matches SearchFichaTrabalhadorRequest. Only the contract name set on
        ''' the class above tells the two apart.
        ''' </summary>
        Private CodigoSIOEField As String
        
        Private DataReferenciaField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> true) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SubmitSaidaTrabalhadorRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class SubmitSaidaTrabalhadorRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' This is the only request that pairs the CodigoSIOE and DataReferencia fields with a
        ''' nested object. All three are required, and they follow ClientKey in alphabetical order.
        ''' </summary>
        Private CodigoSIOEField As String
        
        Private DataReferenciaField As String
        
        ''' <summary>
        ''' The nested object is written in the SaidaTrabalhador contract's own namespace, not the
        ''' namespace of this request. Because the member is required, leaving it Nothing still
        ''' emits an empty nil element.
        ''' </summary>
        Private SaidaTrabalhadorField As SaidaTrabalhador
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> true) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SaidaTrabalhador() As SaidaTrabalhador
            Get
                Return Me.SaidaTrabalhadorField
            End Get
            Set
                ' Only the reference is compared. Editing properties of the SaidaTrabalhador
                ' instance already held here raises no event on this request; only that object's
                ' own PropertyChanged fires.
                If (Object.ReferenceEquals(Me.SaidaTrabalhadorField, value) <> true) Then
                    Me.SaidaTrabalhadorField = value
                    Me.RaisePropertyChanged("SaidaTrabalhador")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAtividadeSocialRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class GetAtividadeSocialRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' The data members are CodigoSIOE and DataReferencia, and the contract name alone sets it
        ''' apart from the two search requests with the same members.
        ''' </summary>
        Private CodigoSIOEField As String
        
        Private DataReferenciaField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> true) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SubmitAtividadeSocialRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class SubmitAtividadeSocialRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' Apart from the inherited ClientKey, the nested AtividadeSocial object is the whole
        ''' payload. No CodigoSIOE or DataReferencia is carried at the request level.
        ''' </summary>
        Private AtividadeSocialField As AtividadeSocial
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AtividadeSocial() As AtividadeSocial
            Get
                Return Me.AtividadeSocialField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AtividadeSocialField, value) <> true) Then
                    Me.AtividadeSocialField = value
                    Me.RaisePropertyChanged("AtividadeSocial")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SubmitFichaTrabalhadorRequest", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class SubmitFichaTrabalhadorRequest
        Inherits Global.Pessoal.SIOEWebService.SIOERequest
        
        ''' <summary>
        ''' Here the request level carries no CodigoSIOE. It travels inside FichaTrabalhador as that
        ''' class's optional member, together with the ficha's own DataReferencia.
        ''' </summary>
        Private FichaTrabalhadorField As FichaTrabalhador
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property FichaTrabalhador() As FichaTrabalhador
            Get
                Return Me.FichaTrabalhadorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FichaTrabalhadorField, value) <> true) Then
                    Me.FichaTrabalhadorField = value
                    Me.RaisePropertyChanged("FichaTrabalhador")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FichaTrabalhador", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class FichaTrabalhador
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This plays the same role as in SIOERequest, because FichaTrabalhador does not inherit
        ''' from it and so keeps its own unknown elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' DataReferencia has no explicit Order, so it is written before every ordered member. The
        ''' resulting sequence is DataReferencia, DadosTrabalhador, EntidadeOrigem,
        ''' ExercicioFuncoes, Remuneracoes, CodigoSIOE.
        ''' </summary>
        Private DataReferenciaField As String
        
        ''' <summary>
        ''' The Order values 1 to 4 fix these sections in declared order. Without them the
        ''' serializer would sort alphabetically and put CodigoSIOE first and DadosTrabalhador
        ''' before DataReferencia, which would change the element sequence the receiver reads.
        ''' </summary>
        Private DadosTrabalhadorField As DadosTrabalhador
        
        Private EntidadeOrigemField As EntidadeOrigem
        
        Private ExercicioFuncoesField As ExercicioFuncoes
        
        Private RemuneracoesField As Remuneracoes
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization accept data in which this field is absent.
        ''' Its DataMember is not required either, so a message without CodigoSIOE deserializes with
        ''' the property left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> true) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property DadosTrabalhador() As DadosTrabalhador
            Get
                Return Me.DadosTrabalhadorField
            End Get
            Set
                ' As in every reference-typed setter here, replacing a section with a different
                ' instance raises the event. Editing inside the current instance does not.
                If (Object.ReferenceEquals(Me.DadosTrabalhadorField, value) <> true) Then
                    Me.DadosTrabalhadorField = value
                    Me.RaisePropertyChanged("DadosTrabalhador")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property EntidadeOrigem() As EntidadeOrigem
            Get
                Return Me.EntidadeOrigemField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EntidadeOrigemField, value) <> true) Then
                    Me.EntidadeOrigemField = value
                    Me.RaisePropertyChanged("EntidadeOrigem")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property ExercicioFuncoes() As ExercicioFuncoes
            Get
                Return Me.ExercicioFuncoesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExercicioFuncoesField, value) <> true) Then
                    Me.ExercicioFuncoesField = value
                    Me.RaisePropertyChanged("ExercicioFuncoes")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Remuneracoes() As Remuneracoes
            Get
                Return Me.RemuneracoesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RemuneracoesField, value) <> true) Then
                    Me.RemuneracoesField = value
                    Me.RaisePropertyChanged("Remuneracoes")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FichaTrabalhador declares its own event and raise method because it does not derive from
        ''' SIOERequest. Subscribers to a request therefore do not hear edits made inside an
        ''' embedded ficha.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected to match the request base, and it is called only from this
        ''' class's own setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SaidaTrabalhador", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re"& _ 
        "sponse")>  _
    Public Class SaidaTrabalhador
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The extension data has the same purpose as in the other contracts. This contract lives
        ''' in a different namespace from the requests, so it keeps its own unmodelled elements
        ''' separately.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every field of this contract is optional and no DataMember here is required. Elements
        ''' missing from an incoming message leave their fields at default values instead of causing
        ''' an error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEEntidadeDestinoField As String
        
        ''' <summary>
        ''' The nullable type lets an absent entry date read as Nothing, which is distinct from any
        ''' real date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataEntradaEntidadeDestinoField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' DataSaida is not nullable. A message without it yields Date's default value, which
        ''' cannot be told apart from that same value sent explicitly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataSaidaField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MotivoSaidaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NIFField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubmotivoSaidaField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoSIOEEntidadeDestino() As String
            Get
                Return Me.CodigoSIOEEntidadeDestinoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEEntidadeDestinoField, value) <> true) Then
                    Me.CodigoSIOEEntidadeDestinoField = value
                    Me.RaisePropertyChanged("CodigoSIOEEntidadeDestino")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataEntradaEntidadeDestino() As System.Nullable(Of Date)
            Get
                Return Me.DataEntradaEntidadeDestinoField
            End Get
            Set
                ' Nullable equality treats two Nothing values as equal, and Nothing against a
                ' value as different. Clearing a set date raises the event; clearing an already
                ' empty one does not.
                If (Me.DataEntradaEntidadeDestinoField.Equals(value) <> true) Then
                    Me.DataEntradaEntidadeDestinoField = value
                    Me.RaisePropertyChanged("DataEntradaEntidadeDestino")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataSaida() As Date
            Get
                Return Me.DataSaidaField
            End Get
            Set
                ' Date equality compares ticks only and ignores Kind. Assigning the same tick
                ' count with a different Kind raises no event and keeps the old Kind.
                If (Me.DataSaidaField.Equals(value) <> true) Then
                    Me.DataSaidaField = value
                    Me.RaisePropertyChanged("DataSaida")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MotivoSaida() As String
            Get
                Return Me.MotivoSaidaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoSaidaField, value) <> true) Then
                    Me.MotivoSaidaField = value
                    Me.RaisePropertyChanged("MotivoSaida")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NIF() As String
            Get
                Return Me.NIFField
            End Get
            Set
                ' NIF is optional in this contract, unlike the NIF of
                ' GetDetalheFichaTrabalhadorRequest. A Nothing value may simply be absent from the
                ' XML.
                If (Object.ReferenceEquals(Me.NIFField, value) <> true) Then
                    Me.NIFField = value
                    Me.RaisePropertyChanged("NIF")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Nome() As String
            Get
                Return Me.NomeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeField, value) <> true) Then
                    Me.NomeField = value
                    Me.RaisePropertyChanged("Nome")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubmotivoSaida() As String
            Get
                Return Me.SubmotivoSaidaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubmotivoSaidaField, value) <> true) Then
                    Me.SubmotivoSaidaField = value
                    Me.RaisePropertyChanged("SubmotivoSaida")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SaidaTrabalhador keeps its own event, separate from the SubmitSaidaTrabalhadorRequest
        ''' that holds it. Handlers must subscribe to both objects to see every edit.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is the single point through which all seven setters of this class notify
        ''' listeners.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
