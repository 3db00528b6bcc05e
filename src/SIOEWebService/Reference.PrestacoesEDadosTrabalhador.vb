' Declares serializable data contracts in the service's contract namespace. There are five benefit
' entries, each pairing a Tipo or CodigoOrigem string with a Valor amount, plus a decision-type
' count and DadosTrabalhador, a worker record with nested DadosMorada, HabilitacoesLiterarias,
' ProtecaoSocial and Seniority members. Every class follows one pattern: private backing fields,
' public properties marked for DataContractSerializer, and an ExtensionData slot that keeps
' unrecognised elements across a read-then-write round trip. Setters store a value and raise
' PropertyChanged only when the new value differs from the stored one. No state is shared between
' instances or classes, and no call order is enforced.
Option Strict On
Option Explicit On


Namespace SIOEWebService
    
    ''' <summary>
    ''' Contract for a Tipo string plus an amount. The DataContract name fixes the XML type name
    ''' independently of the VB class name, so renaming the class leaves the wire format unchanged.
    ''' SerializableAttribute also lets the runtime formatters that honour NonSerialized and
    ''' OptionalField process the type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PensaoSocial", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class PensaoSocial
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from Serializable-based formatting. DataContractSerializer fills this field
        ''' through the ExtensionData property instead, so it only matters for data-contract round
        ''' trips.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter reading Serializable payloads accept a stream that lacks
        ''' this field, leaving it at its default instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        ''' <summary>
        ''' Plain Decimal, so a message without a Valor element deserializes as 0, and an absent
        ''' amount cannot be told apart from a real zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As Decimal
        
        ''' <summary>
        ''' On deserialization the serializer stores here any elements it does not map to a
        ''' DataMember, and on serialization it writes them back, so extra fields in a payload
        ''' survive a pass through this type. Browsable(false) hides it from property grids, and its
        ''' setter raises no change event.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                ' Compares references, not contents. Assigning a different String instance with
                ' the same characters still replaces the field and raises PropertyChanged.
                ' Assigning the very same instance, or Nothing when the field is already Nothing,
                ' changes nothing.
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
                ' Decimal.Equals compares numeric value and ignores scale. If 1.0 is stored,
                ' assigning 1.00 counts as no change: the field keeps 1.0, no event fires, and a
                ' later serialization still writes 1.0.
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by the property setters after the field is updated, with the property name as
        ''' argument. Changes to ExtensionData are not reported.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a derived class can report its own properties. With no subscriber attached
        ''' the RaiseEvent statement does nothing, so setters behave the same when nobody listens,
        ''' including while the serializer populates a fresh instance through them.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape and comparison rules as PensaoSocial but published under its own contract name,
    ''' so the two stay distinct element types on the wire and one can change without affecting the
    ''' other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BeneficioSocial", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class BeneficioSocial
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        ''' <summary>
        ''' Also a non-nullable Decimal: an omitted amount reads back as 0, exactly as in
        ''' PensaoSocial.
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
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Entry keyed by CodigoOrigem rather than Tipo. Unlike PensaoSocial its amount is nullable, so
    ''' callers must check Valor.HasValue before using the number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SubsidioDoenca", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class SubsidioDoenca
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoOrigemField As String
        
        ''' <summary>
        ''' Nullable so that an absent or nil Valor element deserializes to Nothing, keeping an
        ''' unreported amount distinct from an amount of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As System.Nullable(Of Decimal)
        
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
        Public Property CodigoOrigem() As String
            Get
                Return Me.CodigoOrigemField
            End Get
            Set
                ' Same reference rule as the other string setters: equal text in a new String
                ' instance still counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.CodigoOrigemField, value) <> true) Then
                    Me.CodigoOrigemField = value
                    Me.RaisePropertyChanged("CodigoOrigem")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As System.Nullable(Of Decimal)
            Get
                Return Me.ValorField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and Nothing versus any number
                ' as different. Going from Nothing to 0 raises the event, while going from 5.0 to
                ' 5.00 does not, because the wrapped Decimal comparison ignores scale.
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout as SubsidioDoenca under the contract name Pensao: an origin code plus an
    ''' optional amount, with identical change-detection rules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Pensao", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class Pensao
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoOrigemField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As System.Nullable(Of Decimal)
        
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
        Public Property CodigoOrigem() As String
            Get
                Return Me.CodigoOrigemField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoOrigemField, value) <> true) Then
                    Me.CodigoOrigemField = value
                    Me.RaisePropertyChanged("CodigoOrigem")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As System.Nullable(Of Decimal)
            Get
                Return Me.ValorField
            End Get
            Set
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Another origin-code and nullable-amount pair, published under the contract name
    ''' OutraPrestacao. Its members behave exactly like those of Pensao.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OutraPrestacao", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class OutraPrestacao
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoOrigemField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorField As System.Nullable(Of Decimal)
        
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
        Public Property CodigoOrigem() As String
            Get
                Return Me.CodigoOrigemField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoOrigemField, value) <> true) Then
                    Me.CodigoOrigemField = value
                    Me.RaisePropertyChanged("CodigoOrigem")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valor() As System.Nullable(Of Decimal)
            Get
                Return Me.ValorField
            End Get
            Set
                If (Me.ValorField.Equals(value) <> true) Then
                    Me.ValorField = value
                    Me.RaisePropertyChanged("Valor")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a decision type string with a count. Serialization writes TipoDecisao first and
    ''' NrProcessos after it, because members without an Order precede ordered ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DecisaoProcessoDisciplinar", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class DecisaoProcessoDisciplinar
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDecisaoField As String
        
        ''' <summary>
        ''' Held as a nullable Decimal, so Nothing means no count was supplied; the type itself
        ''' places no whole-number restriction on the value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrProcessosField As System.Nullable(Of Decimal)
        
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
        Public Property TipoDecisao() As String
            Get
                Return Me.TipoDecisaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDecisaoField, value) <> true) Then
                    Me.TipoDecisaoField = value
                    Me.RaisePropertyChanged("TipoDecisao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places this element after TipoDecisao, which has the default order.
        ''' DataContractSerializer reads elements in that sequence, so a payload with the two
        ''' swapped would not populate both.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property NrProcessos() As System.Nullable(Of Decimal)
            Get
                Return Me.NrProcessosField
            End Get
            Set
                If (Me.NrProcessosField.Equals(value) <> true) Then
                    Me.NrProcessosField = value
                    Me.RaisePropertyChanged("NrProcessos")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Worker record whose first twelve DataMember properties are required on input, including the
    ''' nested Morada, HabilitacoesLiterarias and ProtecaoSocial members. Only the thirteenth,
    ''' Seniority, may be omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DadosTrabalhador", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class DadosTrabalhador
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike SeniorityField, these backing fields carry no OptionalField attribute, matching
        ''' the required status of their properties. NIF is an Integer, so it defaults to 0 and does
        ''' not keep leading zeros.
        ''' </summary>
        Private NIFField As Integer
        
        Private NomeField As String
        
        Private SexoField As String
        
        Private NacionalidadeField As String
        
        ''' <summary>
        ''' Date fields default to Date.MinValue when never set. Since IsRequired does not block
        ''' writing, that value is still serialized if a caller forgets to assign it.
        ''' </summary>
        Private DataNascimentoField As Date
        
        Private TipoDocumentoIdentificacaoField As String
        
        Private NumeroDocumentoIdentificacaoField As String
        
        Private DataEntradaField As Date
        
        Private MotivoEntradaField As String
        
        Private MoradaField As DadosMorada
        
        Private HabilitacoesLiterariasField As HabilitacoesLiterarias
        
        Private ProtecaoSocialField As ProtecaoSocial
        
        ''' <summary>
        ''' The record's only optional field: OptionalField here for Serializable streams and a
        ''' non-required DataMember on its property, so payloads without it still load and leave it
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SeniorityField As Seniority
        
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
        ''' IsRequired makes DataContractSerializer throw a SerializationException when reading a
        ''' message that lacks a NIF element. Having no Order, it is written with Nome and Sexo
        ''' ahead of the ordered members, sorted alphabetically as NIF, Nome, Sexo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property NIF() As Integer
            Get
                Return Me.NIFField
            End Get
            Set
                If (Me.NIFField.Equals(value) <> true) Then
                    Me.NIFField = value
                    Me.RaisePropertyChanged("NIF")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Nome() As String
            Get
                Return Me.NomeField
            End Get
            Set
                ' The setter accepts Nothing. IsRequired only checks that the element exists on
                ' input, and a Nothing value is written out as a nil element rather than rejected.
                If (Object.ReferenceEquals(Me.NomeField, value) <> true) Then
                    Me.NomeField = value
                    Me.RaisePropertyChanged("Nome")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Sexo() As String
            Get
                Return Me.SexoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SexoField, value) <> true) Then
                    Me.SexoField = value
                    Me.RaisePropertyChanged("Sexo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordered members follow the three unordered ones, ascending from 3 to 12. The numbers
        ''' need not be contiguous; only their relative values fix the element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Nacionalidade() As String
            Get
                Return Me.NacionalidadeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NacionalidadeField, value) <> true) Then
                    Me.NacionalidadeField = value
                    Me.RaisePropertyChanged("Nacionalidade")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property DataNascimento() As Date
            Get
                Return Me.DataNascimentoField
            End Get
            Set
                ' DateTime.Equals compares ticks and ignores Kind. Assigning the same tick value
                ' tagged with a different Kind counts as no change and leaves the old Kind stored.
                If (Me.DataNascimentoField.Equals(value) <> true) Then
                    Me.DataNascimentoField = value
                    Me.RaisePropertyChanged("DataNascimento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property TipoDocumentoIdentificacao() As String
            Get
                Return Me.TipoDocumentoIdentificacaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDocumentoIdentificacaoField, value) <> true) Then
                    Me.TipoDocumentoIdentificacaoField = value
                    Me.RaisePropertyChanged("TipoDocumentoIdentificacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property NumeroDocumentoIdentificacao() As String
            Get
                Return Me.NumeroDocumentoIdentificacaoField
            End Get
            Set
                ' Held as a String, so a document number such as one with leading zeros or letters
                ' is kept exactly as given, unlike the numeric NIF.
                If (Object.ReferenceEquals(Me.NumeroDocumentoIdentificacaoField, value) <> true) Then
                    Me.NumeroDocumentoIdentificacaoField = value
                    Me.RaisePropertyChanged("NumeroDocumentoIdentificacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property DataEntrada() As Date
            Get
                Return Me.DataEntradaField
            End Get
            Set
                If (Me.DataEntradaField.Equals(value) <> true) Then
                    Me.DataEntradaField = value
                    Me.RaisePropertyChanged("DataEntrada")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property MotivoEntrada() As String
            Get
                Return Me.MotivoEntradaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoEntradaField, value) <> true) Then
                    Me.MotivoEntradaField = value
                    Me.RaisePropertyChanged("MotivoEntrada")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Morada() As DadosMorada
            Get
                Return Me.MoradaField
            End Get
            Set
                ' Change detection is by ReferenceEquals on the assigned value. This record raises
                ' PropertyChanged only through its own setters, never for edits made inside the
                ' nested object's members.
                If (Object.ReferenceEquals(Me.MoradaField, value) <> true) Then
                    Me.MoradaField = value
                    Me.RaisePropertyChanged("Morada")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property HabilitacoesLiterarias() As HabilitacoesLiterarias
            Get
                Return Me.HabilitacoesLiterariasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HabilitacoesLiterariasField, value) <> true) Then
                    Me.HabilitacoesLiterariasField = value
                    Me.RaisePropertyChanged("HabilitacoesLiterarias")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property ProtecaoSocial() As ProtecaoSocial
            Get
                Return Me.ProtecaoSocialField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProtecaoSocialField, value) <> true) Then
                    Me.ProtecaoSocialField = value
                    Me.RaisePropertyChanged("ProtecaoSocial")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 12 makes Seniority the last element. Without IsRequired a message may omit it,
        ''' leaving the property Nothing, so readers must check for Nothing before using it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12)>  _
        Public Property Seniority() As Seniority
            Get
                Return Me.SeniorityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SeniorityField, value) <> true) Then
                    Me.SeniorityField = value
                    Me.RaisePropertyChanged("Seniority")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter above calls this with a literal property name, so renaming a property
        ''' without updating its string would report the old name to any bound listener.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
