' Defines the records that DataContractSerializer fills from the service's XML response:
' OrgaoDirecao, OrgaoFiscalizacao, SituacaoAtividade, ContasNacionais, Vinculacao and Contacto.
' Each class declares the XML contract name and namespace it binds to and exposes its values as
' optional data members. Unknown incoming elements are kept in ExtensionData so they go back out
' unchanged when the object is serialized again. Each setter stores a value and raises
' PropertyChanged only when the new value differs from the old one. String properties compare by
' reference, while Integer? and Boolean properties compare by value, and that difference decides
' when a notification fires.
Namespace SIOEPublicWebService
    
    ''' <summary>
    ''' The DataContract Name and Namespace must match the element name and XML namespace the
    ''' service writes. If either differs, DataContractSerializer does not recognise the element, so
    ''' the object is not bound or comes back with its members unset. Serializable also allows
    ''' runtime binary formatters, which work on the private fields below rather than on the
    ''' properties.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OrgaoDirecao", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class OrgaoDirecao
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of runtime binary serialization.
        ''' DataContractSerializer fills it through the ExtensionData property with any XML elements
        ''' this contract does not declare, and writes them back on the next serialization, so extra
        ''' response content is not lost on a round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary formatter read a stream that lacks this field and leave it
        ''' Nothing instead of failing. It does not affect the XML contract, where DataMember's
        ''' default IsRequired of False already makes the element optional.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoDescricaoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoEstatutoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoTipoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescricaoField As String
        
        ''' <summary>
        ''' Nullable so that an element that is absent or nil in the response stays Nothing and can
        ''' be told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DuracaoField As Global.System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstatutoField As String
        
        ''' <summary>
        ''' Like Duracao, a missing count stays Nothing rather than becoming 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrCargosExecutivosField As Global.System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrCargosNaoExecutivosField As Global.System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids and designers. The accessors do no
        ''' comparison and raise no event, because the value is only a holder for the serializer's
        ''' unknown elements.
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
        ''' DataMember sits on the property, so the serializer reads and writes through this getter
        ''' and setter, and deserialization runs the setter too. On a freshly deserialized object no
        ''' handler is attached yet, so those notifications reach nobody. With no Order given,
        ''' members are written alphabetically, and the declarations here are in the same
        ''' alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoDescricao() As String
            Get
                Return Me.CodigoDescricaoField
            End Get
            Set
                ' ReferenceEquals compares string identity, not text. Setting Nothing over Nothing
                ' raises nothing. A separately built string "A" assigned over a stored "A" is a
                ' different instance, so it still counts as a change and fires the event.
                If (Object.ReferenceEquals(Me.CodigoDescricaoField, value) <> true) Then
                    Me.CodigoDescricaoField = value
                    ' Raised after the field is updated, so a handler that reads CodigoDescricao
                    ' sees the new value. The name passed must match the property name exactly, or
                    ' listeners bound to that property will not refresh.
                    Me.RaisePropertyChanged("CodigoDescricao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoEstatuto() As String
            Get
                Return Me.CodigoEstatutoField
            End Get
            Set
                ' Same reference test: assigning the very instance already held is the only
                ' non-Nothing case treated as unchanged.
                If (Object.ReferenceEquals(Me.CodigoEstatutoField, value) <> true) Then
                    Me.CodigoEstatutoField = value
                    Me.RaisePropertyChanged("CodigoEstatuto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoTipo() As String
            Get
                Return Me.CodigoTipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoTipoField, value) <> true) Then
                    Me.CodigoTipoField = value
                    Me.RaisePropertyChanged("CodigoTipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Descricao() As String
            Get
                Return Me.DescricaoField
            End Get
            Set
                ' Example: if Descricao holds Nothing and the caller assigns an empty string, the
                ' references differ, so the field becomes the empty string and "Descricao" is
                ' raised.
                If (Object.ReferenceEquals(Me.DescricaoField, value) <> true) Then
                    Me.DescricaoField = value
                    Me.RaisePropertyChanged("Descricao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Duracao() As Global.System.Nullable(Of Integer)
            Get
                Return Me.DuracaoField
            End Get
            Set
                ' Nullable Equals compares by value. Nothing over Nothing, or 5 over 5, is no
                ' change and raises nothing. 5 over Nothing, or Nothing over 5, stores the value
                ' and notifies.
                If (Me.DuracaoField.Equals(value) <> true) Then
                    Me.DuracaoField = value
                    Me.RaisePropertyChanged("Duracao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Estatuto() As String
            Get
                Return Me.EstatutoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstatutoField, value) <> true) Then
                    Me.EstatutoField = value
                    Me.RaisePropertyChanged("Estatuto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrCargosExecutivos() As Global.System.Nullable(Of Integer)
            Get
                Return Me.NrCargosExecutivosField
            End Get
            Set
                ' Value comparison as for Duracao. 0 and Nothing are different values here, so
                ' switching between them raises the event.
                If (Me.NrCargosExecutivosField.Equals(value) <> true) Then
                    Me.NrCargosExecutivosField = value
                    Me.RaisePropertyChanged("NrCargosExecutivos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrCargosNaoExecutivos() As Global.System.Nullable(Of Integer)
            Get
                Return Me.NrCargosNaoExecutivosField
            End Get
            Set
                ' Same nullable value test. Only a change in HasValue or in the stored integer
                ' notifies.
                If (Me.NrCargosNaoExecutivosField.Equals(value) <> true) Then
                    Me.NrCargosNaoExecutivosField = value
                    Me.RaisePropertyChanged("NrCargosNaoExecutivos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoField, value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on the thread that called the setter, in subscription order.
        ''' VB's RaiseEvent does nothing when no handler is subscribed, so setters behave the same
        ''' with or without listeners.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a derived class can notify for its own properties. The event argument
        ''' carries only the property name, so listeners must read the property again to get the new
        ''' value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape and rules as OrgaoDirecao but without NrCargosNaoExecutivos. An element of that
    ''' name arriving for this contract is not bound to a property and ends up in ExtensionData
    ''' instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OrgaoFiscalizacao", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class OrgaoFiscalizacao
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The serializer rebuilds this store on each read. Assigning Nothing through ExtensionData
        ''' drops the unknown elements from the next write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoDescricaoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoEstatutoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoTipoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescricaoField As String
        
        ''' <summary>
        ''' Nullable so that an absent duration stays Nothing instead of collapsing to 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DuracaoField As Global.System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstatutoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrCargosExecutivosField As Global.System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoDescricao() As String
            Get
                Return Me.CodigoDescricaoField
            End Get
            Set
                ' Reference test, so identical text from a different string instance is still
                ' reported as a change.
                If (Object.ReferenceEquals(Me.CodigoDescricaoField, value) <> true) Then
                    Me.CodigoDescricaoField = value
                    Me.RaisePropertyChanged("CodigoDescricao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoEstatuto() As String
            Get
                Return Me.CodigoEstatutoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoEstatutoField, value) <> true) Then
                    Me.CodigoEstatutoField = value
                    Me.RaisePropertyChanged("CodigoEstatuto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoTipo() As String
            Get
                Return Me.CodigoTipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoTipoField, value) <> true) Then
                    Me.CodigoTipoField = value
                    Me.RaisePropertyChanged("CodigoTipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Descricao() As String
            Get
                Return Me.DescricaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescricaoField, value) <> true) Then
                    Me.DescricaoField = value
                    Me.RaisePropertyChanged("Descricao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Duracao() As Global.System.Nullable(Of Integer)
            Get
                Return Me.DuracaoField
            End Get
            Set
                ' Value comparison on Integer?, so repeating the same duration, or Nothing after
                ' Nothing, raises no event.
                If (Me.DuracaoField.Equals(value) <> true) Then
                    Me.DuracaoField = value
                    Me.RaisePropertyChanged("Duracao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Estatuto() As String
            Get
                Return Me.EstatutoField
            End Get
            Set
                ' Reference comparison as with the other string members of this class.
                If (Object.ReferenceEquals(Me.EstatutoField, value) <> true) Then
                    Me.EstatutoField = value
                    Me.RaisePropertyChanged("Estatuto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrCargosExecutivos() As Global.System.Nullable(Of Integer)
            Get
                Return Me.NrCargosExecutivosField
            End Get
            Set
                ' Value comparison on Integer?. Going from Nothing to 0 is a change and notifies.
                If (Me.NrCargosExecutivosField.Equals(value) <> true) Then
                    Me.NrCargosExecutivosField = value
                    Me.RaisePropertyChanged("NrCargosExecutivos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoField, value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event, so a handler attached to one object hears only that
        ''' object's setters.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only after the backing field has been assigned, never before, so handlers see the
        ''' updated state.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Every data member of this contract is a string, so each setter here decides a change by
    ''' reference identity rather than by text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SituacaoAtividade", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class SituacaoAtividade
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Optional for binary formatters. In XML, an absent element leaves this field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoMotivoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoNomeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MotivoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeField As String
        
        ''' <summary>
        ''' Kept as its own member alongside MotivoField, and the setters update the two
        ''' independently with no coupling between them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OutroMotivoField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoMotivo() As String
            Get
                Return Me.CodigoMotivoField
            End Get
            Set
                ' Reference test: deserializing a new object always yields new string instances,
                ' so copying values across objects fires events even when the text matches.
                If (Object.ReferenceEquals(Me.CodigoMotivoField, value) <> true) Then
                    Me.CodigoMotivoField = value
                    Me.RaisePropertyChanged("CodigoMotivo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoNome() As String
            Get
                Return Me.CodigoNomeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoNomeField, value) <> true) Then
                    Me.CodigoNomeField = value
                    Me.RaisePropertyChanged("CodigoNome")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Motivo() As String
            Get
                Return Me.MotivoField
            End Get
            Set
                ' Setting Motivo does not clear or touch OutroMotivo; the class enforces no rule
                ' between them.
                If (Object.ReferenceEquals(Me.MotivoField, value) <> true) Then
                    Me.MotivoField = value
                    Me.RaisePropertyChanged("Motivo")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OutroMotivo() As String
            Get
                Return Me.OutroMotivoField
            End Get
            Set
                ' Same reference-based change test as the other string members.
                If (Object.ReferenceEquals(Me.OutroMotivoField, value) <> true) Then
                    Me.OutroMotivoField = value
                    Me.RaisePropertyChanged("OutroMotivo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Inherits CampoGenerico instead of Object and declares no ExtensionData, event or
    ''' RaisePropertyChanged of its own. The call in Path's setter therefore resolves to the base
    ''' class, so notification behaviour comes from there. DataContractSerializer writes the base
    ''' type's members before Path.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ContasNacionais", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class ContasNacionais
        Inherits Pessoal.SIOEPublicWebService.CampoGenerico
        
        ''' <summary>
        ''' The only field this class adds. OptionalField keeps older binary streams without it
        ''' readable.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PathField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Path() As String
            Get
                Return Me.PathField
            End Get
            Set
                ' Reference comparison. Nothing over Nothing is silent, and any different string
                ' instance notifies with "Path".
                If (Object.ReferenceEquals(Me.PathField, value) <> true) Then
                    Me.PathField = value
                    Me.RaisePropertyChanged("Path")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Contract with three string members and the same extension-data and notification scheme as
    ''' the classes above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Vinculacao", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class Vinculacao
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoTipoField As String
        
        ''' <summary>
        ''' Stored as plain text with no parsing or validation, so whatever string the response
        ''' carries is kept as is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LinkField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoTipo() As String
            Get
                Return Me.CodigoTipoField
            End Get
            Set
                ' Reference test: reassigning the same instance is ignored, and any other string,
                ' including equal text, notifies.
                If (Object.ReferenceEquals(Me.CodigoTipoField, value) <> true) Then
                    Me.CodigoTipoField = value
                    Me.RaisePropertyChanged("CodigoTipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Link() As String
            Get
                Return Me.LinkField
            End Get
            Set
                ' Link is not checked for format before it is stored and announced.
                If (Object.ReferenceEquals(Me.LinkField, value) <> true) Then
                    Me.LinkField = value
                    Me.RaisePropertyChanged("Link")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoField, value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract mixing string members with one non-nullable Boolean, so its setters use both
    ''' reference and value change tests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Contacto", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class Contacto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoTipoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoUtilizacaoField As String
        
        ''' <summary>
        ''' Boolean, not Nullable: if the response omits Principal, the field keeps the default
        ''' False, so an absent value and an explicit False cannot be told apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrincipalField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UtilizacaoField As String
        
        ''' <summary>
        ''' The payload string. Its meaning is not checked against CodigoTipo or Tipo anywhere in
        ''' this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoTipo() As String
            Get
                Return Me.CodigoTipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoTipoField, value) <> true) Then
                    Me.CodigoTipoField = value
                    Me.RaisePropertyChanged("CodigoTipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoUtilizacao() As String
            Get
                Return Me.CodigoUtilizacaoField
            End Get
            Set
                ' Reference comparison, consistent with the other string setters in this class.
                If (Object.ReferenceEquals(Me.CodigoUtilizacaoField, value) <> true) Then
                    Me.CodigoUtilizacaoField = value
                    Me.RaisePropertyChanged("CodigoUtilizacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Principal() As Boolean
            Get
                Return Me.PrincipalField
            End Get
            Set
                ' Boolean.Equals compares values, so setting False over False is ignored. Only a
                ' real flip from False to True or back raises "Principal".
                If (Me.PrincipalField.Equals(value) <> true) Then
                    Me.PrincipalField = value
                    Me.RaisePropertyChanged("Principal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoField, value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Utilizacao() As String
            Get
                Return Me.UtilizacaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UtilizacaoField, value) <> true) Then
                    Me.UtilizacaoField = value
                    Me.RaisePropertyChanged("Utilizacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As String
            Get
                Return Me.ValorField
            End Get
            Set
                ' Reference test: an edited copy of the same text is still a new instance and
                ' notifies.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners attached here are per instance. Contacto objects in a list notify separately.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all six setters of this class. Passing a name that matches no property would
        ''' notify listeners about a property that does not exist.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
