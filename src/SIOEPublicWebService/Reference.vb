' Defines the data contracts that carry a search request to a web service and the common response
' shape returned from it, serialized with DataContractSerializer under the contract names and
' namespaces given in the attributes. SearchRequest holds the search criteria: scalar values,
' paging numbers, and several string arrays. SIOEResponse holds the fields common to every
' response, an error array and a success flag, and lists through KnownType the subclasses the
' serializer may substitute for it. SearchDeltaResponse is one such subclass and adds an array of
' entity records. Every class raises PropertyChanged only when a setter stores a value that
' differs from the current one, and keeps unknown XML in ExtensionData so it survives a
' read-modify-write round trip.
Imports System.ComponentModel
Imports System.Runtime.Serialization


Namespace SIOEPublicWebService
    
    ''' <summary>
    ''' Holds the search criteria as one serializable object. Every member is optional on the wire:
    ''' DataMemberAttribute defaults IsRequired to False, so a message that omits an element leaves
    ''' the field at its default rather than failing. The DebuggerStepThrough attribute makes the
    ''' debugger step over these accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SearchRequest", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class SearchRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' When the serializer meets XML elements that this contract does not declare, it stores
        ''' them here. The field is NonSerialized, so only DataContractSerializer carries it,
        ''' through ExtensionData; the SerializableAttribute formatters skip it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the formatter behind SerializableAttribute deserialize older payloads
        ''' that lack this field without throwing. A Date that is never set stays at Date.MinValue,
        ''' and that value is still written, because EmitDefaultValue is left at True.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataPesquisaField As Date
        
        ''' <summary>
        ''' Defaults to 0 when never assigned. A serialized request therefore always carries a
        ''' number here, even when the caller never chose one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrResultadosField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaginaResultadosField As Integer
        
        ''' <summary>
        ''' String criteria default to Nothing. A null string member is written as a nil element,
        ''' not left out, because EmitDefaultValue is True.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmbitoTerritorialField As String
        
        ''' <summary>
        ''' Array criteria are held by reference. The class never copies the caller's array, so the
        ''' caller and this object share the same elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmbitosField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AreaAtividadeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AreasAdministracaoField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CAEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClasseField As String
        
        ''' <summary>
        ''' Unlike the other entity-related members, this one is a Long. It defaults to 0, so it
        ''' cannot tell "not set" apart from a real 0 value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoOEEntidadeAgregadoraField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEEntidadeAgregadoraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DesignacaoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DesignacaoEntidadeAgregadoraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DistritoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntidadeOrigemField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FreguesiaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MinisteriosSecretariasRegionaisField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MunicipioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NIPCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NISSEntidadeAgregadoraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NaturezaJuridicaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaisField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SiglaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubsetorContasNacionaisField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoAutonomiaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoUniversoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TiposEntidadeField() As String
        
        '''<summary>
        '''Gets or sets the structure used to store data which does not correspond 
        '''        to the current version of the data contract. This structure is
        '''        used during round-trip serialization.
        '''      </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing until the serializer fills the field during deserialization, or
                ' until a caller assigns it.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data properties, this setter raises no PropertyChanged. Replacing the
                ' extension data is invisible to bound listeners.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This member has no Order. DataContractSerializer writes members without an Order first,
        ''' in alphabetical order, so DataPesquisa, NrResultados and PaginaResultados come before
        ''' the members ordered 3 to 27.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataPesquisa() As Date
            Get
                Return Me.DataPesquisaField
            End Get
            Set
                ' Value types are compared with Equals, so the event fires only on a real change.
                ' Setting the same date twice raises PropertyChanged once. On a fresh instance,
                ' assigning Date.MinValue raises nothing, because that is already the stored
                ' value.
                If (Me.DataPesquisaField.Equals(value) <> true) Then
                    Me.DataPesquisaField = value
                    ' The event is raised after the assignment, so a handler that reads
                    ' DataPesquisa sees the new value.
                    Me.RaisePropertyChanged("DataPesquisa")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrResultados() As Integer
            Get
                Return Me.NrResultadosField
            End Get
            Set
                ' On a new instance, NrResultados = 0 raises no event because the field already
                ' holds 0. NrResultados = 10 raises one event, and a second NrResultados = 10
                ' raises none.
                If (Me.NrResultadosField.Equals(value) <> true) Then
                    Me.NrResultadosField = value
                    Me.RaisePropertyChanged("NrResultados")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaginaResultados() As Integer
            Get
                Return Me.PaginaResultadosField
            End Get
            Set
                If (Me.PaginaResultadosField.Equals(value) <> true) Then
                    Me.PaginaResultadosField = value
                    Me.RaisePropertyChanged("PaginaResultados")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An explicit Order fixes this member's place in the XML after the three unordered
        ''' members. Changing an Order value changes the element order the service receives, so the
        ''' numbers must keep matching the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning a different String
                ' instance with the same text still counts as a change and raises the event.
                ' Assigning the very same instance, or Nothing when the field is already Nothing,
                ' raises nothing.
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property AmbitoTerritorial() As String
            Get
                Return Me.AmbitoTerritorialField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AmbitoTerritorialField, value) <> true) Then
                    Me.AmbitoTerritorialField = value
                    Me.RaisePropertyChanged("AmbitoTerritorial")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property Ambitos() As String()
            Get
                Return Me.AmbitosField
            End Get
            Set
                ' Only a new array reference triggers the event. Changing elements inside the
                ' array the property already holds updates the request silently.
                If (Object.ReferenceEquals(Me.AmbitosField, value) <> true) Then
                    Me.AmbitosField = value
                    Me.RaisePropertyChanged("Ambitos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Property AreaAtividade() As String
            Get
                Return Me.AreaAtividadeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AreaAtividadeField, value) <> true) Then
                    Me.AreaAtividadeField = value
                    Me.RaisePropertyChanged("AreaAtividade")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Property AreasAdministracao() As String()
            Get
                Return Me.AreasAdministracaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AreasAdministracaoField, value) <> true) Then
                    Me.AreasAdministracaoField = value
                    Me.RaisePropertyChanged("AreasAdministracao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public Property CAE() As String
            Get
                Return Me.CAEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CAEField, value) <> true) Then
                    Me.CAEField = value
                    Me.RaisePropertyChanged("CAE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public Property Classe() As String
            Get
                Return Me.ClasseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClasseField, value) <> true) Then
                    Me.ClasseField = value
                    Me.RaisePropertyChanged("Classe")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public Property CodigoOEEntidadeAgregadora() As Long
            Get
                Return Me.CodigoOEEntidadeAgregadoraField
            End Get
            Set
                ' Long values are compared with Equals, like the other value-type members. For
                ' example, going from 0 to 42 raises one event.
                If (Me.CodigoOEEntidadeAgregadoraField.Equals(value) <> true) Then
                    Me.CodigoOEEntidadeAgregadoraField = value
                    Me.RaisePropertyChanged("CodigoOEEntidadeAgregadora")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=11)>  _
        Public Property CodigoSIOEEntidadeAgregadora() As String
            Get
                Return Me.CodigoSIOEEntidadeAgregadoraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEEntidadeAgregadoraField, value) <> true) Then
                    Me.CodigoSIOEEntidadeAgregadoraField = value
                    Me.RaisePropertyChanged("CodigoSIOEEntidadeAgregadora")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12)>  _
        Public Property Designacao() As String
            Get
                Return Me.DesignacaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DesignacaoField, value) <> true) Then
                    Me.DesignacaoField = value
                    Me.RaisePropertyChanged("Designacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=13)>  _
        Public Property DesignacaoEntidadeAgregadora() As String
            Get
                Return Me.DesignacaoEntidadeAgregadoraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DesignacaoEntidadeAgregadoraField, value) <> true) Then
                    Me.DesignacaoEntidadeAgregadoraField = value
                    Me.RaisePropertyChanged("DesignacaoEntidadeAgregadora")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Location-type criteria such as this one follow the same reference comparison as every
        ''' other String member, so two equal but distinct strings count as a change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=14)>  _
        Public Property Distrito() As String
            Get
                Return Me.DistritoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DistritoField, value) <> true) Then
                    Me.DistritoField = value
                    Me.RaisePropertyChanged("Distrito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=15)>  _
        Public Property EntidadeOrigem() As String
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=16)>  _
        Public Property Freguesia() As String
            Get
                Return Me.FreguesiaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FreguesiaField, value) <> true) Then
                    Me.FreguesiaField = value
                    Me.RaisePropertyChanged("Freguesia")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=17)>  _
        Public Property MinisteriosSecretariasRegionais() As String()
            Get
                Return Me.MinisteriosSecretariasRegionaisField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MinisteriosSecretariasRegionaisField, value) <> true) Then
                    Me.MinisteriosSecretariasRegionaisField = value
                    Me.RaisePropertyChanged("MinisteriosSecretariasRegionais")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=18)>  _
        Public Property Municipio() As String
            Get
                Return Me.MunicipioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MunicipioField, value) <> true) Then
                    Me.MunicipioField = value
                    Me.RaisePropertyChanged("Municipio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=19)>  _
        Public Property NIPC() As String
            Get
                Return Me.NIPCField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NIPCField, value) <> true) Then
                    Me.NIPCField = value
                    Me.RaisePropertyChanged("NIPC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=20)>  _
        Public Property NISSEntidadeAgregadora() As String
            Get
                Return Me.NISSEntidadeAgregadoraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NISSEntidadeAgregadoraField, value) <> true) Then
                    Me.NISSEntidadeAgregadoraField = value
                    Me.RaisePropertyChanged("NISSEntidadeAgregadora")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=21)>  _
        Public Property NaturezaJuridica() As String
            Get
                Return Me.NaturezaJuridicaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NaturezaJuridicaField, value) <> true) Then
                    Me.NaturezaJuridicaField = value
                    Me.RaisePropertyChanged("NaturezaJuridica")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=22)>  _
        Public Property Pais() As String
            Get
                Return Me.PaisField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PaisField, value) <> true) Then
                    Me.PaisField = value
                    Me.RaisePropertyChanged("Pais")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=23)>  _
        Public Property Sigla() As String
            Get
                Return Me.SiglaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SiglaField, value) <> true) Then
                    Me.SiglaField = value
                    Me.RaisePropertyChanged("Sigla")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=24)>  _
        Public Property SubsetorContasNacionais() As String()
            Get
                Return Me.SubsetorContasNacionaisField
            End Get
            Set
                ' Like the other string-array members, this one is stored and compared by
                ' reference. The event fires on reassignment, not on element edits.
                If (Object.ReferenceEquals(Me.SubsetorContasNacionaisField, value) <> true) Then
                    Me.SubsetorContasNacionaisField = value
                    Me.RaisePropertyChanged("SubsetorContasNacionais")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=25)>  _
        Public Property TipoAutonomia() As String
            Get
                Return Me.TipoAutonomiaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoAutonomiaField, value) <> true) Then
                    Me.TipoAutonomiaField = value
                    Me.RaisePropertyChanged("TipoAutonomia")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=26)>  _
        Public Property TipoUniverso() As String
            Get
                Return Me.TipoUniversoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoUniversoField, value) <> true) Then
                    Me.TipoUniversoField = value
                    Me.RaisePropertyChanged("TipoUniverso")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 27 is the highest here, so this is the last element written for a request. A
        ''' member added later needs a higher Order to keep the existing sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=27)>  _
        Public Property TiposEntidade() As String()
            Get
                Return Me.TiposEntidadeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TiposEntidadeField, value) <> true) Then
                    Me.TiposEntidadeField = value
                    Me.RaisePropertyChanged("TiposEntidade")
                End If
            End Set
        End Property
        
        ''' <summary>
        '''Occurs when a property value changes.
        '''      </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<summary>
        '''Raises the PropertyChanged event.
        '''      </summary>
        '''<param name="propertyName">The name of the property that changed.</param>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is Me, so a handler attached to a subclass instance receives that
            ' subclass object. With no handler attached, RaiseEvent does nothing. The name passed
            ' in must match the property name exactly, or bindings that listen for it will not
            ' refresh.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Base response contract. The KnownType list lets the serializer accept any of the listed
    ''' subclasses wherever SIOEResponse is declared, picking the subclass from the type information
    ''' in the XML. A subclass left off this list cannot be deserialized through the base type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SIOEResponse", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SearchDeltaResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ListaValoresResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SearchResponse)),  _
     System.SerializableAttribute()>  _
    Public Class SIOEResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as the request's extension field. Because subclasses inherit it, unknown
        ''' elements of any derived response are kept here too.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds the error entries the service returned. Nothing ties this array to Sucesso, so
        ''' callers must check the two separately, and the array may be Nothing as well as empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrosField() As SIOEServiceError
        
        ''' <summary>
        ''' Defaults to False. A response that omits this element reads as unsuccessful.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SucessoField As Boolean
        
        '''<summary>
        '''Gets or sets the structure used to store data which does not correspond 
        '''        to the current version of the data contract. This structure is
        '''        used during round-trip serialization.
        '''      </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Erros() As SIOEServiceError()
            Get
                Return Me.ErrosField
            End Get
            Set
                ' The error array is compared by reference. Assigning a new array raises the
                ' event, while adding to or editing the current one does not.
                If (Object.ReferenceEquals(Me.ErrosField, value) <> true) Then
                    Me.ErrosField = value
                    Me.RaisePropertyChanged("Erros")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Sucesso() As Boolean
            Get
                Return Me.SucessoField
            End Get
            Set
                ' Boolean values are compared with Equals. Setting False on a fresh instance
                ' raises nothing; setting True raises one event.
                If (Me.SucessoField.Equals(value) <> true) Then
                    Me.SucessoField = value
                    Me.RaisePropertyChanged("Sucesso")
                End If
            End Set
        End Property
        
        ''' <summary>
        '''Occurs when a property value changes.
        '''      </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<summary>
        '''Raises the PropertyChanged event.
        '''      </summary>
        '''<param name="propertyName">The name of the property that changed.</param>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Protected so subclasses such as SearchDeltaResponse can raise the one shared
            ' PropertyChanged event for their own members.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Uses a different contract namespace from its base. DataContractSerializer writes each member
    ''' in the namespace of the class that declares it, so Erros and Sucesso carry the base
    ''' namespace and Entidades carries this one. The base members are written before this class's
    ''' members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SearchDeltaResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class SearchDeltaResponse
        Inherits SIOEResponse
        
        ''' <summary>
        ''' OptionalField keeps formatter deserialization tolerant when this field is absent. The
        ''' field stays Nothing until the serializer or a caller assigns an array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntidadesField() As GetResponse
        
        ''' <summary>
        ''' Holds one GetResponse per returned entity, in the order the service sends them. The
        ''' array element type must stay among the base class's known types for the contract to keep
        ''' matching.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Entidades() As GetResponse()
            Get
                Return Me.EntidadesField
            End Get
            Set
                ' The array is compared by reference here as in the base class. Replacing the
                ' array raises the event; changing its elements does not.
                If (Object.ReferenceEquals(Me.EntidadesField, value) <> true) Then
                    Me.EntidadesField = value
                    ' Calls the inherited protected raiser, so listeners on the base event receive
                    ' the name "Entidades" with this object as the sender.
                    Me.RaisePropertyChanged("Entidades")
                End If
            End Set
        End Property
    End Class
End Namespace
