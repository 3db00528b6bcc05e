' Declares six serializable record classes, each pairing private backing fields with public
' properties that the DataContractSerializer reads and writes under the contract names and XML
' namespace set in its attributes. Every property setter compares the incoming value with the
' stored one and stores it only when they differ. It then raises PropertyChanged through the
' class's own RaisePropertyChanged, so listeners see each real change once. Each class also keeps
' an ExtensionData bag where the serializer places XML elements it cannot map, and writes them
' back on the next serialization. The classes share no state and need no call order; Option Strict
' Off allows late binding and implicit narrowing conversions in this file, while Option Explicit
' On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Namespace SIOEWebService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PostosTrabalhoNaoOcupados", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Partial Public Class PostosTrabalhoNaoOcupados
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming XML elements that match no data member, so a record that is read and sent
        ''' back keeps them. NonSerialized excludes the bag from the classic Serializable formatter
        ''' path, which the class also supports, so only the data-contract path sees it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the Serializable formatters accept a stream that lacks this field,
        ''' leaving it at its default (Nothing for a String) instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        ''' <summary>
        ''' A plain Long, so a count that was never set reads as 0 rather than Nothing;
        ''' MudancaSituacaoTrabalhadores declares the same member as Nullable(Of Long) and can tell
        ''' an absent count from zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrPostosField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MotivoField As String
        
        ''' <summary>
        ''' Browsable(False) hides the bag from property grids and designers. The serializer fills
        ''' it on read and replays its content on write; callers normally never touch it.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Stored without a notification, because the bag is serializer state and not a
                ' data member.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Members with no Order are written first, in ordinal alphabetical order, so this class
        ''' emits Cargo, Carreira, Categoria, NrPostos and then Motivo, which carries Order 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cargo() As String
            Get
                Return Me.CargoField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. A different String object holding
                ' the same characters is still stored and raises PropertyChanged, while assigning
                ' the very same instance, or Nothing over Nothing, does nothing.
                If (Object.ReferenceEquals(Me.CargoField, value) <> true) Then
                    ' The field is updated before the event fires, so a handler that reads Cargo
                    ' already sees the new value.
                    Me.CargoField = value
                    Me.RaisePropertyChanged("Cargo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Carreira() As String
            Get
                Return Me.CarreiraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CarreiraField, value) <> true) Then
                    Me.CarreiraField = value
                    Me.RaisePropertyChanged("Carreira")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Categoria() As String
            Get
                Return Me.CategoriaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoriaField, value) <> true) Then
                    Me.CategoriaField = value
                    Me.RaisePropertyChanged("Categoria")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrPostos() As Long
            Get
                Return Me.NrPostosField
            End Get
            Set
                ' Long.Equals compares by value, so assigning 5 over 5 raises no event. With the
                ' default DataMember settings a count left at 0 is still emitted as 0.
                If (Me.NrPostosField.Equals(value) <> true) Then
                    Me.NrPostosField = value
                    Me.RaisePropertyChanged("NrPostos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 puts Motivo after the four unordered members. Changing or dropping it moves the
        ''' element in the XML, which matters to any peer that expects a fixed element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property Motivo() As String
            Get
                Return Me.MotivoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoField, value) <> true) Then
                    Me.MotivoField = value
                    Me.RaisePropertyChanged("Motivo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on the thread that called the setter, before the setter
        ''' returns.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in this class uses this method. It is Protected, so a subclass can raise
        ''' notifications for its own properties under the same name-based convention.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field Visual Basic creates for the
            ' PropertyChanged event. Copying it to a local first means a handler removed on
            ' another thread between the test and the call cannot leave Nothing to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the notification is skipped, so
            ' setters cost only the comparison when nothing listens.
            If (Not (propertyChanged) Is Nothing) Then
                ' The argument carries only the name string each setter passes in. Those literals
                ' must match the property names exactly, or handlers that filter by name will miss
                ' the change.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MudancaSituacaoTrabalhadores", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Partial Public Class MudancaSituacaoTrabalhadores
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same contract shape as PostosTrabalhoNaoOcupados, except that NrPostos is nullable;
        ''' unknown incoming elements still land here.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        ''' <summary>
        ''' Nullable(Of Long) defaults to Nothing, so a record never given a count serializes
        ''' NrPostos as a nil element rather than as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrPostosField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MotivoField As String
        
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
        Public Property Carreira() As String
            Get
                Return Me.CarreiraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CarreiraField, value) <> true) Then
                    Me.CarreiraField = value
                    Me.RaisePropertyChanged("Carreira")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Categoria() As String
            Get
                Return Me.CategoriaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoriaField, value) <> true) Then
                    Me.CategoriaField = value
                    Me.RaisePropertyChanged("Categoria")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The wire order is Cargo, Carreira, Categoria, NrPostos, then Motivo (Order 4), matching
        ''' PostosTrabalhoNaoOcupados.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrPostos() As System.Nullable(Of Long)
            Get
                Return Me.NrPostosField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and treats Nothing and 0 as
                ' different. Setting 0 on a fresh instance raises the event; setting Nothing again
                ' does not.
                If (Me.NrPostosField.Equals(value) <> true) Then
                    Me.NrPostosField = value
                    Me.RaisePropertyChanged("NrPostos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property Motivo() As String
            Get
                Return Me.MotivoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoField, value) <> true) Then
                    ' As with Cargo, only a different String instance counts as a change, even
                    ' when the text is identical.
                    Me.MotivoField = value
                    Me.RaisePropertyChanged("Motivo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same snapshot-then-test pattern as the other classes, so removing a handler
            ' concurrently cannot leave Nothing to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PotencialMaximoAnual", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Partial Public Class PotencialMaximoAnual
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The third contract carries three strings and one Decimal and has no ordered members.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        ''' <summary>
        ''' Decimal keeps fractional values such as 1.5 that a Long member could not hold. It is 0
        ''' until set and is still written out at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrHorasField As Decimal
        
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
        ''' No member here sets Order, so all four elements go out alphabetically: Cargo, Carreira,
        ''' Categoria, NrHoras.
        ''' </summary>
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
        Public Property Carreira() As String
            Get
                Return Me.CarreiraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CarreiraField, value) <> true) Then
                    Me.CarreiraField = value
                    Me.RaisePropertyChanged("Carreira")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Categoria() As String
            Get
                Return Me.CategoriaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoriaField, value) <> true) Then
                    Me.CategoriaField = value
                    Me.RaisePropertyChanged("Categoria")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrHoras() As Decimal
            Get
                Return Me.NrHorasField
            End Get
            Set
                ' Decimal.Equals ignores scale. After 7.5 is stored, assigning 7.50 counts as no
                ' change: the stored 7.5 keeps its scale and no event fires.
                If (Me.NrHorasField.Equals(value) <> true) Then
                    Me.NrHorasField = value
                    Me.RaisePropertyChanged("NrHoras")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The local copy guards against a handler being removed between the Nothing test and
            ' the invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="HorasNaoTrabalhadas", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Partial Public Class HorasNaoTrabalhadas
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The widest contract: four strings followed by four Decimal values, each of which carries
        ''' an explicit Order.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        ''' <summary>
        ''' MotivoAusencia has no Order, so it is written with the other unordered strings, after
        ''' Categoria by alphabetical rule and before the Order 4 to 7 members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MotivoAusenciaField As String
        
        ''' <summary>
        ''' The four Decimal fields are independent. The class keeps no total of them, and the
        ''' setters accept any value, including negatives.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasAusenciaRemuneradasHomensField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasAusenciaRemuneradasMulheresField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasAusenciaNaoRemuneradasHomensField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasAusenciaNaoRemuneradasMulheresField As Decimal
        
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
        Public Property Carreira() As String
            Get
                Return Me.CarreiraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CarreiraField, value) <> true) Then
                    Me.CarreiraField = value
                    Me.RaisePropertyChanged("Carreira")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Categoria() As String
            Get
                Return Me.CategoriaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoriaField, value) <> true) Then
                    Me.CategoriaField = value
                    Me.RaisePropertyChanged("Categoria")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MotivoAusencia() As String
            Get
                Return Me.MotivoAusenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoAusenciaField, value) <> true) Then
                    Me.MotivoAusenciaField = value
                    Me.RaisePropertyChanged("MotivoAusencia")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 4 to 7 fix the last four elements as RemuneradasHomens, RemuneradasMulheres,
        ''' NaoRemuneradasHomens and NaoRemuneradasMulheres. Alphabetically the NaoRemuneradas names
        ''' would come first, so removing these values would reorder the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property HorasAusenciaRemuneradasHomens() As Decimal
            Get
                Return Me.HorasAusenciaRemuneradasHomensField
            End Get
            Set
                ' The field starts at 0, so assigning 0 to a fresh instance raises no event.
                ' Assigning 3.25 stores it and notifies once.
                If (Me.HorasAusenciaRemuneradasHomensField.Equals(value) <> true) Then
                    Me.HorasAusenciaRemuneradasHomensField = value
                    Me.RaisePropertyChanged("HorasAusenciaRemuneradasHomens")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property HorasAusenciaRemuneradasMulheres() As Decimal
            Get
                Return Me.HorasAusenciaRemuneradasMulheresField
            End Get
            Set
                If (Me.HorasAusenciaRemuneradasMulheresField.Equals(value) <> true) Then
                    Me.HorasAusenciaRemuneradasMulheresField = value
                    Me.RaisePropertyChanged("HorasAusenciaRemuneradasMulheres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Property HorasAusenciaNaoRemuneradasHomens() As Decimal
            Get
                Return Me.HorasAusenciaNaoRemuneradasHomensField
            End Get
            Set
                If (Me.HorasAusenciaNaoRemuneradasHomensField.Equals(value) <> true) Then
                    Me.HorasAusenciaNaoRemuneradasHomensField = value
                    Me.RaisePropertyChanged("HorasAusenciaNaoRemuneradasHomens")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 7 makes this the last element of the contract; a new member meant to follow it
        ''' would need Order 8 or higher.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Property HorasAusenciaNaoRemuneradasMulheres() As Decimal
            Get
                Return Me.HorasAusenciaNaoRemuneradasMulheresField
            End Get
            Set
                If (Me.HorasAusenciaNaoRemuneradasMulheresField.Equals(value) <> true) Then
                    Me.HorasAusenciaNaoRemuneradasMulheresField = value
                    Me.RaisePropertyChanged("HorasAusenciaNaoRemuneradasMulheres")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each class has its own copy of this helper; changing the pattern in one class does
            ' not affect the others.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TempoTrabalhoSuplementar", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Partial Public Class TempoTrabalhoSuplementar
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Four strings and two nullable whole-number members, so either number can be absent
        ''' independently of the other.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        ''' <summary>
        ''' ModalidadePrestacao is unordered like the three strings before it and is placed by name,
        ''' after Categoria.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModalidadePrestacaoField As String
        
        ''' <summary>
        ''' Nullable Long allows whole numbers only, unlike the Decimal values in
        ''' HorasNaoTrabalhadas, and is Nothing when not supplied; it serializes as nil in that
        ''' case.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasHomensField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasMulheresField As System.Nullable(Of Long)
        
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
        Public Property Carreira() As String
            Get
                Return Me.CarreiraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CarreiraField, value) <> true) Then
                    Me.CarreiraField = value
                    Me.RaisePropertyChanged("Carreira")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Categoria() As String
            Get
                Return Me.CategoriaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoriaField, value) <> true) Then
                    Me.CategoriaField = value
                    Me.RaisePropertyChanged("Categoria")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModalidadePrestacao() As String
            Get
                Return Me.ModalidadePrestacaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ModalidadePrestacaoField, value) <> true) Then
                    Me.ModalidadePrestacaoField = value
                    Me.RaisePropertyChanged("ModalidadePrestacao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 4 and 5 place HorasHomens then HorasMulheres after the unordered strings, giving
        ''' Cargo, Carreira, Categoria, ModalidadePrestacao, HorasHomens, HorasMulheres.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property HorasHomens() As System.Nullable(Of Long)
            Get
                Return Me.HorasHomensField
            End Get
            Set
                ' Going from Nothing to 0 is a change and raises the event; assigning 0 again is
                ' not, and neither is Nothing over Nothing.
                If (Me.HorasHomensField.Equals(value) <> true) Then
                    Me.HorasHomensField = value
                    Me.RaisePropertyChanged("HorasHomens")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property HorasMulheres() As System.Nullable(Of Long)
            Get
                Return Me.HorasMulheresField
            End Get
            Set
                ' The two hour members notify independently, so setting both produces two events,
                ' one per name.
                If (Me.HorasMulheresField.Equals(value) <> true) Then
                    Me.HorasMulheresField = value
                    Me.RaisePropertyChanged("HorasMulheres")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers see the sender as this instance, so one handler can serve many records by
            ' inspecting the sender.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SuplementoRemuneratorio", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Partial Public Class SuplementoRemuneratorio
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The smallest contract: one String and one Decimal with no Order values, so Tipo is
        ''' written before Valor by the alphabetical rule.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        ''' <summary>
        ''' Decimal keeps base-10 amounts such as 0.10 exact, where Double would not. It is 0 when
        ''' unset and is still serialized.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Decimal
        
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
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                ' Reference comparison again: reassigning the same String instance is ignored,
                ' while an equal copy still notifies.
                If (Object.ReferenceEquals(Me.TipoField, value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As Decimal
            Get
                Return Me.ValorField
            End Get
            Set
                ' As in the other classes, equality ignores scale, so 12.5 followed by 12.50
                ' leaves 12.5 stored and raises nothing.
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Snapshotting the delegate keeps the Nothing test and the call consistent even if
            ' subscriptions change concurrently.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
