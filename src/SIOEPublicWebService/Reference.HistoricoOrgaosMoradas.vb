' Defines the data contracts for one web service response namespace: five dated history entries
' and one flat record. Each CampoHistorico class pairs a value of a single type (Legislacao, Link,
' Mapeamento, Morada or OrgaoDirecao) with optional start and end dates. The serializer fills
' private backing fields through the public properties. Each setter compares the old and new value
' and, only on a difference, stores it and calls RaisePropertyChanged, which notifies bound
' listeners. Elements the classes have no member for are kept in ExtensionData so the object can
' be written back unchanged. The classes share no state, and no call order is required.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization

Namespace SIOEPublicWebService
    
    ''' <summary>
    ''' The serializer matches XML against the DataContract Name and Namespace, not the VB class
    ''' name. Renaming the class is harmless, but editing either string stops this entry from
    ''' deserializing. The Namespace is two literals joined with &amp; and must stay one unbroken
    ''' URI. Serializable also admits the formatter-based serializers, and DebuggerStepThrough makes
    ''' the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfLegislacaobCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re"& _ 
        "sponse")>  _
    Public Class CampoHistoricoOfLegislacaobCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds received elements that match no data member, so serializing the object again
        ''' reproduces them. NonSerialized drops it when the type goes through the Serializable
        ''' formatter path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization succeed when a stream lacks this
        ''' field. Nothing here means the end date was absent or nil in the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The Legislacao value that DtInicio and DtFim date. It is a reference and is Nothing when
        ''' the message omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Legislacao
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids and designers. The setter stores without
        ''' comparing and raises no PropertyChanged, so bindings never see it change.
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
        ''' With no explicit Name or Order, the XML element is named after the property and members
        ''' go out alphabetically (DtFim, DtInicio, Valor). Renaming this property therefore changes
        ''' the element it reads and writes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtFim() As System.Nullable(Of Date)
            Get
                Return Me.DtFimField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and otherwise compares the
                ' dates. Setting Nothing over Nothing, or the same date twice, does nothing.
                ' Nothing to a date, a date to Nothing, or one date to another stores the value
                ' and raises the event once.
                If (Me.DtFimField.Equals(value) <> true) Then
                    Me.DtFimField = value
                    ' The literal must match the property name exactly, because listeners filter
                    ' on it. Renaming DtFim without updating this string silently stops their
                    ' updates.
                    Me.RaisePropertyChanged("DtFim")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtInicio() As System.Nullable(Of Date)
            Get
                Return Me.DtInicioField
            End Get
            Set
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As Legislacao
            Get
                Return Me.ValorField
            End Get
            Set
                ' The comparison is by reference only. A different Legislacao instance with
                ' identical contents still raises the event, and changing fields inside the
                ' current instance raises nothing here.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden field, PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly. It stays Nothing until a handler is attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter calls this after storing the field, so a handler that reads the property
        ''' back sees the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the check and the call cannot leave a Nothing delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is this instance, and the args carry only the property name, not the
                ' old or new value. Handlers run synchronously on the setter's thread before the
                ' setter returns.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as the Legislacao entry, but under the contract name CampoHistoricoOfLinkbCEzT6sd
    ''' in the same namespace. The serializer uses this class only where the incoming schema names
    ''' that contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfLinkbCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re"& _ 
        "sponse")>  _
    Public Class CampoHistoricoOfLinkbCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The dated value here is a Link. Like both dates it is optional, so readers must allow
        ''' for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Link
        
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
        Public Property DtFim() As System.Nullable(Of Date)
            Get
                Return Me.DtFimField
            End Get
            Set
                ' For example, with DtFim at Nothing, assigning a date raises "DtFim" once.
                ' Assigning that same date again finds Equals true and changes nothing.
                If (Me.DtFimField.Equals(value) <> true) Then
                    Me.DtFimField = value
                    Me.RaisePropertyChanged("DtFim")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtInicio() As System.Nullable(Of Date)
            Get
                Return Me.DtInicioField
            End Get
            Set
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As Link
            Get
                Return Me.ValorField
            End Get
            Set
                ' ReferenceEquals(Nothing, Nothing) is True, so clearing an already empty Valor
                ' raises no event.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the backing field once so the Nothing check and the call use the same
            ' delegate.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Differs from the other CampoHistorico classes only in its contract name and in Valor being a
    ''' Mapeamento. Nothing is shared among them, so an edit to one class must be repeated in each
    ''' of the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfMapeamentobCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re"& _ 
        "sponse")>  _
    Public Class CampoHistoricoOfMapeamentobCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives elements the service sends for this contract that this class has no property
        ''' for. They are kept, not discarded.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Mapeamento
        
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
        ''' DataMember without IsRequired allows the element to be missing. The property then keeps
        ''' its default of Nothing instead of failing the read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtFim() As System.Nullable(Of Date)
            Get
                Return Me.DtFimField
            End Get
            Set
                If (Me.DtFimField.Equals(value) <> true) Then
                    Me.DtFimField = value
                    Me.RaisePropertyChanged("DtFim")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtInicio() As System.Nullable(Of Date)
            Get
                Return Me.DtInicioField
            End Get
            Set
                ' DtInicio and DtFim are never checked against each other, so a start after the
                ' end is stored as given.
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As Mapeamento
            Get
                Return Me.ValorField
            End Get
            Set
                ' Assigning the same Mapeamento instance again returns without storing or
                ' notifying.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications for properties it adds. The
        ''' backing fields stay private.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike the CampoHistorico classes, this contract is a flat record: text fields, three
    ''' optional dates and one Boolean. Members are written in ordinal order, which puts CV before
    ''' Cargo because uppercase V sorts before lowercase a.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MembroOrgao", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re"& _ 
        "sponse")>  _
    Public Class MembroOrgao
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' String fields default to Nothing, which is what an absent element leaves. Nothing and
        ''' empty text are therefore distinct states here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CVField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoCargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoNivelGrauField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' DtTermo is a third nullable date alongside DtInicio and DtFim, and Nothing also means it
        ''' was absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtTermoField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NivelGrauField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeField As String
        
        ''' <summary>
        ''' A Boolean cannot be Nothing, so an absent element leaves False. Callers cannot tell a
        ''' missing flag from an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponsavelField As Boolean
        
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
        Public Property CV() As String
            Get
                Return Me.CVField
            End Get
            Set
                ' String setters compare references, not text. A new String instance with the same
                ' characters counts as a change and raises the event. Reassigning the same
                ' instance, or Nothing over Nothing, does not.
                If (Object.ReferenceEquals(Me.CVField, value) <> true) Then
                    Me.CVField = value
                    Me.RaisePropertyChanged("CV")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cargo() As String
            Get
                Return Me.CargoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CargoField, value) <> true) Then
                    Me.CargoField = value
                    Me.RaisePropertyChanged("Cargo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoCargo() As String
            Get
                Return Me.CodigoCargoField
            End Get
            Set
                ' CodigoCargo and Cargo are set and notified independently. Nothing keeps a code
                ' and its text consistent.
                If (Object.ReferenceEquals(Me.CodigoCargoField, value) <> true) Then
                    Me.CodigoCargoField = value
                    Me.RaisePropertyChanged("CodigoCargo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoNivelGrau() As String
            Get
                Return Me.CodigoNivelGrauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoNivelGrauField, value) <> true) Then
                    Me.CodigoNivelGrauField = value
                    Me.RaisePropertyChanged("CodigoNivelGrau")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtFim() As System.Nullable(Of Date)
            Get
                Return Me.DtFimField
            End Get
            Set
                If (Me.DtFimField.Equals(value) <> true) Then
                    Me.DtFimField = value
                    Me.RaisePropertyChanged("DtFim")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtInicio() As System.Nullable(Of Date)
            Get
                Return Me.DtInicioField
            End Get
            Set
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtTermo() As System.Nullable(Of Date)
            Get
                Return Me.DtTermoField
            End Get
            Set
                ' Same Nullable rule as DtFim: moving DtTermo from a date to Nothing raises
                ' "DtTermo" once.
                If (Me.DtTermoField.Equals(value) <> true) Then
                    Me.DtTermoField = value
                    Me.RaisePropertyChanged("DtTermo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NivelGrau() As String
            Get
                Return Me.NivelGrauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NivelGrauField, value) <> true) Then
                    Me.NivelGrauField = value
                    Me.RaisePropertyChanged("NivelGrau")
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
        Public Property Responsavel() As Boolean
            Get
                Return Me.ResponsavelField
            End Get
            Set
                ' Boolean Equals compares values, so setting True twice raises "Responsavel" only
                ' on the first assignment.
                If (Me.ResponsavelField.Equals(value) <> true) Then
                    Me.ResponsavelField = value
                    Me.RaisePropertyChanged("Responsavel")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each property's event reaches the same handler list, so one subscriber sees all ten
            ' property names.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' History entry whose dated value is a Morada. Several values over time would come as separate
    ''' instances, each with its own dates. Nothing in the class orders them or checks that their
    ''' periods do not overlap.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfMoradabCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re"& _ 
        "sponse")>  _
    Public Class CampoHistoricoOfMoradabCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The Morada value is held by reference, so edits made through another reference to the
        ''' same object show up here without any notification.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Morada
        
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
        Public Property DtFim() As System.Nullable(Of Date)
            Get
                Return Me.DtFimField
            End Get
            Set
                ' An unchanged date leaves both the field and the listeners untouched.
                If (Me.DtFimField.Equals(value) <> true) Then
                    Me.DtFimField = value
                    Me.RaisePropertyChanged("DtFim")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtInicio() As System.Nullable(Of Date)
            Get
                Return Me.DtInicioField
            End Get
            Set
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As Morada
            Get
                Return Me.ValorField
            End Get
            Set
                ' Assigning a new Morada object raises "Valor" even if its contents equal the old
                ' one's.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With no subscribers the local is Nothing, and the setter just stores the value.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' History entry whose dated value is an OrgaoDirecao, under its own contract name. Changing
    ''' that string, or the namespace URI pieces, breaks matching with the service's XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfOrgaoDirecaobCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re"& _ 
        "sponse")>  _
    Public Class CampoHistoricoOfOrgaoDirecaobCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The OrgaoDirecao instance this entry dates. It is Nothing when omitted, and reading its
        ''' members without a check fails on such entries.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As OrgaoDirecao
        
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
        Public Property DtFim() As System.Nullable(Of Date)
            Get
                Return Me.DtFimField
            End Get
            Set
                ' A Nothing end date compares equal only to another Nothing. Any real date differs
                ' and is stored.
                If (Me.DtFimField.Equals(value) <> true) Then
                    Me.DtFimField = value
                    Me.RaisePropertyChanged("DtFim")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtInicio() As System.Nullable(Of Date)
            Get
                Return Me.DtInicioField
            End Get
            Set
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As OrgaoDirecao
            Get
                Return Me.ValorField
            End Get
            Set
                ' Reference comparison here means a replaced OrgaoDirecao always notifies, while
                ' in-place edits to it never do.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The local copy keeps this invocation on the handler list as it stood when the setter
            ' ran.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
