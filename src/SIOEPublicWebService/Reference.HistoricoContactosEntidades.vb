' Defines the data-contract types that carry a service's response data, each exchanged by the
' DataContractSerializer under the contract name and namespace in its attribute. The
' CampoHistorico classes share one shape: a Valor paired with nullable DtInicio and DtFim dates,
' with Valor typed as CorpoGovernamental, String, Long, Contacto or Entidade. Data and Entidade
' are plain records, and Entidade also serves as the Valor of CampoHistoricoOfEntidadebCEzT6sd.
' Every class keeps unrecognised XML in ExtensionData so it survives a read and a later write.
' Every setter raises PropertyChanged only when its comparison finds a change: Equals for nullable
' dates and Long, ReferenceEquals for strings and objects.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


Namespace SIOEPublicWebService
    
    ''' <summary>
    ''' Holds a CorpoGovernamental value together with the dates that bound it. The DataContract
    ''' name must match the name the service sends exactly, including its suffix, or the serializer
    ''' will not bind the element to this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfCorpoGovernamentalbCEzT6sd", [Namespace]:="http://schemas.datacon"& _ 
        "tract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class CampoHistoricoOfCorpoGovernamentalbCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized so the binary formatter skips it. The data-contract serializer
        ''' fills it instead through the IExtensibleDataObject property below.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the binary formatter read a stream that lacks this field, leaving it
        ''' at its default (Nothing for a nullable date).
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As CorpoGovernamental
        
        ''' <summary>
        ''' The serializer stores here any elements it finds but cannot map to a member, then writes
        ''' them back out on serialization. Replacing or clearing it drops that data. Unlike the
        ''' data members, it raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sits on the property, so the serializer reads and writes through the getter
        ''' and setter, and the XML element is named after the property. A deserialized instance has
        ''' no subscribers yet, so no events fire while it is being filled.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DtFim() As System.Nullable(Of Date)
            Get
                Return Me.DtFimField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal, and Nothing against any date
                ' as different. Setting the same date twice raises one event; clearing a set date
                ' raises another.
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
                ' Same rule as DtFim: only a real change of value, including to or from Nothing,
                ' stores it and notifies.
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Valor is compared by reference, so assigning a different CorpoGovernamental instance
        ''' raises the event even when its contents match the old one. Reassigning the same instance
        ''' raises nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As CorpoGovernamental
            Get
                Return Me.ValorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The compiler keeps the subscriber list in the hidden field PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copying the delegate to a local first means a handler removed on another thread between
        ''' the check and the call cannot leave a Nothing to invoke. The name passed must match the
        ''' property name exactly, or bindings listening for that property will not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' A record with three strings and one nullable date, Valor. Its string setters compare by
    ''' reference and its date setter by value, so the two kinds notify under different conditions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Data", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.Faced"& _ 
        "WS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class Data
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization. The data-contract serializer uses the ExtensionData
        ''' property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The four OptionalField fields all start as Nothing. Each stays Nothing when its element
        ''' is absent from the incoming data.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoTipoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotasField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Round-trips elements this contract does not declare, so a newer service reply loses
        ''' nothing when the object is written back.
        ''' </summary>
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
                ' String comparison here is by reference, not by text. Two equal strings built
                ' separately are distinct objects, so assigning one over the other still raises
                ' CodigoTipo. The same object reassigned raises nothing.
                If (Object.ReferenceEquals(Me.CodigoTipoField, value) <> true) Then
                    Me.CodigoTipoField = value
                    Me.RaisePropertyChanged("CodigoTipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Notas() As String
            Get
                Return Me.NotasField
            End Get
            Set
                ' Same reference rule as CodigoTipo. Setting Nothing over Nothing raises no event.
                If (Object.ReferenceEquals(Me.NotasField, value) <> true) Then
                    Me.NotasField = value
                    Me.RaisePropertyChanged("Notas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                ' Same reference rule. Tipo and CodigoTipo are independent fields, and nothing
                ' here keeps them consistent.
                If (Object.ReferenceEquals(Me.TipoField, value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the string members, Valor is a nullable date and is compared by value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As System.Nullable(Of Date)
            Get
                Return Me.ValorField
            End Get
            Set
                ' Example: with Valor at Nothing, setting a date raises Valor once. Setting that
                ' same date again raises nothing, because Nullable Equals compares the dates.
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as in the other classes. The local copy guards the call against the
        ''' subscriber list emptying between check and invoke.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' A record of two strings. Besides being used on its own, it is the Valor carried by
    ''' CampoHistoricoOfEntidadebCEzT6sd, so a change to that nesting must keep this contract name
    ''' intact.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Entidade", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.Faced"& _ 
        "WS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class Entidade
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Both string fields start as Nothing and remain so when the element is missing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DesignacaoField As String
        
        ''' <summary>
        ''' Holds unknown elements between read and write. It is separate from the two declared
        ''' strings.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                ' Reference comparison: a new string with identical text still counts as a change
                ' and raises the event.
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Designacao() As String
            Get
                Return Me.DesignacaoField
            End Get
            Set
                ' Same reference rule as the other string member.
                If (Object.ReferenceEquals(Me.DesignacaoField, value) <> true) Then
                    Me.DesignacaoField = value
                    Me.RaisePropertyChanged("Designacao")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Invoked only from the two setters above, with the property name as text.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The CampoHistorico shape with a String Valor, so all three members may be Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfstring", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataMod"& _ 
        "el.Response"),  _
     System.SerializableAttribute()>  _
    Public Class CampoHistoricoOfstring
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Nothing until set or deserialized. OptionalField keeps it Nothing when the stored stream
        ''' omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As String
        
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
                ' Nullable Equals: Nothing to Nothing is no change, and Nothing to a date is a
                ' change.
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
        Public Property Valor() As String
            Get
                Return Me.ValorField
            End Get
            Set
                ' String Valor goes by reference, so equal text from a different string object
                ' still notifies.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises PropertyChanged for DtFim, DtInicio or Valor. Nothing happens when no handler is
        ''' attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The CampoHistorico shape with a Long Valor. Unlike its siblings, Valor cannot be Nothing, so
    ''' a missing value reads as 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOflong", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedW"& _ 
        "S.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class CampoHistoricoOflong
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Starts at 0. When the element is absent on deserialization it stays 0, which the data
        ''' cannot tell apart from a real 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Long
        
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
                ' Value comparison of nullable dates, as in the other CampoHistorico classes.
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
        Public Property Valor() As Long
            Get
                Return Me.ValorField
            End Get
            Set
                ' Long.Equals compares by value. On a fresh instance, setting Valor to 0 raises
                ' nothing since the field is already 0, while setting 5 raises once.
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared notification path for the three setters in this class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The CampoHistorico shape with a Contacto Valor, compared by reference in its setter.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfContactobCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.We"& _ 
        "b.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class CampoHistoricoOfContactobCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Holds a reference to a Contacto object. Changes made inside that object do not pass
        ''' through this class and raise no event here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Contacto
        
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
                ' Change detection on the end date follows the same Nullable Equals rule as
                ' elsewhere.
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
        Public Property Valor() As Contacto
            Get
                Return Me.ValorField
            End Get
            Set
                ' Only assigning a different Contacto instance, or Nothing in place of one, raises
                ' Valor.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the handler before testing it, so a concurrent unsubscribe cannot cause the call
        ''' to hit Nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The CampoHistorico shape whose Valor is the Entidade record defined above in this namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfEntidadebCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.We"& _ 
        "b.FacedWS.DataModel.Response"),  _
     System.SerializableAttribute()>  _
    Public Class CampoHistoricoOfEntidadebCEzT6sd
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtFimField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtInicioField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Holds an Entidade reference. Edits to that Entidade raise its own PropertyChanged, not
        ''' this class's.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Entidade
        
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
                ' As in the sibling classes, only a change in the nullable end date raises DtFim.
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
                ' Same nullable-date rule for the start date. Nothing here checks that DtInicio
                ' falls before DtFim.
                If (Me.DtInicioField.Equals(value) <> true) Then
                    Me.DtInicioField = value
                    Me.RaisePropertyChanged("DtInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As Entidade
            Get
                Return Me.ValorField
            End Get
            Set
                ' Reference comparison: replacing the Entidade with an equal copy still raises
                ' Valor.
                If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises PropertyChanged for DtFim, DtInicio or Valor when at least one handler is
        ''' attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
