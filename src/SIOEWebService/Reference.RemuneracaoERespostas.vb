' Defines the data contracts that DataContractSerializer reads from and writes to a remote web
' service. Each class pairs private backing fields with public properties marked as data members.
' A setter stores a value only when it differs from the current one, then raises PropertyChanged
' through the class's RaisePropertyChanged. Each class also keeps unrecognised XML elements in
' ExtensionData so they survive a read-modify-write cycle. SIOEResponse is the base of the four
' response classes defined here; their setters reuse its protected helper, and their own members
' serialize after the base's members.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization


Namespace SIOEWebService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PosicionamentoRemuneratorio", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PosicionamentoRemuneratorio
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds four optional values. The extension field is marked NonSerialized, so formatters
        ''' that honour SerializableAttribute skip it, while DataContractSerializer fills and reads
        ''' it through the ExtensionData property. DebuggerStepThrough on the class makes the
        ''' debugger step over its members.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter that honours SerializableAttribute read a stream lacking
        ''' this field without error; it mirrors the data member not being IsRequired.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataUltimaAlteracaoRemuneracaoField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' When the element is absent on read, the field keeps its default of 0, so 0 cannot be
        ''' told apart from a missing value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnoUltimaAvaliacaoField As Integer
        
        ''' <summary>
        ''' An absent element leaves False, which cannot be told apart from an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegimePontosField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroPontosAvaliacaoField As Decimal
        
        ''' <summary>
        ''' The serializer assigns this on read with any elements that no data member matched, and
        ''' writes them back on the next write. Browsable(false) hides it from property grids.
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
        ''' No Order means the default position, so this member is written before the Order 1 to 3
        ''' members; the element sequence is DataUltimaAlteracaoRemuneracao, AnoUltimaAvaliacao,
        ''' RegimePontos, NumeroPontosAvaliacao.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataUltimaAlteracaoRemuneracao() As System.Nullable(Of Date)
            Get
                Return Me.DataUltimaAlteracaoRemuneracaoField
            End Get
            Set
                ' Two Nothing values compare equal under Nullable equality, so clearing an already
                ' empty date raises no event. Nothing against a date, or two different dates,
                ' counts as a change.
                If (Me.DataUltimaAlteracaoRemuneracaoField.Equals(value) <> true) Then
                    Me.DataUltimaAlteracaoRemuneracaoField = value
                    ' The event fires after the field is stored, so a handler that reads the
                    ' property sees the new value.
                    Me.RaisePropertyChanged("DataUltimaAlteracaoRemuneracao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places this right after the default-order member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property AnoUltimaAvaliacao() As Integer
            Get
                Return Me.AnoUltimaAvaliacaoField
            End Get
            Set
                ' Integer Equals compares by value, so assigning 2 over a stored 2 stores nothing
                ' and raises no event.
                If (Me.AnoUltimaAvaliacaoField.Equals(value) <> true) Then
                    Me.AnoUltimaAvaliacaoField = value
                    Me.RaisePropertyChanged("AnoUltimaAvaliacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property RegimePontos() As Boolean
            Get
                Return Me.RegimePontosField
            End Get
            Set
                If (Me.RegimePontosField.Equals(value) <> true) Then
                    Me.RegimePontosField = value
                    Me.RaisePropertyChanged("RegimePontos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property NumeroPontosAvaliacao() As Decimal
            Get
                Return Me.NumeroPontosAvaliacaoField
            End Get
            Set
                ' Decimal equality ignores scale. If 1.0 is stored and 1.00 is assigned, Equals is
                ' True and nothing is stored, so the field keeps 1.0, which is the form serialized
                ' later.
                If (Me.NumeroPontosAvaliacaoField.Equals(value) <> true) Then
                    Me.NumeroPontosAvaliacaoField = value
                    Me.RaisePropertyChanged("NumeroPontosAvaliacao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each contract class declares its own event; the response subclasses further down have
        ''' none and use the one on SIOEResponse.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' With no handler attached, RaiseEvent does nothing, so setters call this whether or not
        ''' anyone listens. Handlers run synchronously on the setter's thread.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RegimeDuracaoTrabalho", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RegimeDuracaoTrabalho
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every member of this contract is IsRequired and no field carries OptionalField. On read,
        ''' each of the four elements must be present or DataContractSerializer throws a
        ''' SerializationException.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' String fields start as Nothing. A new instance written without setting them emits nil
        ''' elements, because required members are still written.
        ''' </summary>
        Private RegimeField As String
        
        Private PeriodoNormalTrabalhoSemanalField As Integer
        
        Private DuracaoTempoTrabalhoField As String
        
        Private OrganizacaoTempoTrabalhoField As String
        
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
        ''' Regime has the default order, so it is written first; the rest follow by their Order
        ''' values 1, 2 and 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Regime() As String
            Get
                Return Me.RegimeField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning a different String
                ' instance holding the same text stores it and raises the event; assigning the
                ' very same instance does not.
                If (Object.ReferenceEquals(Me.RegimeField, value) <> true) Then
                    Me.RegimeField = value
                    Me.RaisePropertyChanged("Regime")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An unset Integer is written as 0 rather than omitted, since the member is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property PeriodoNormalTrabalhoSemanal() As Integer
            Get
                Return Me.PeriodoNormalTrabalhoSemanalField
            End Get
            Set
                If (Me.PeriodoNormalTrabalhoSemanalField.Equals(value) <> true) Then
                    Me.PeriodoNormalTrabalhoSemanalField = value
                    Me.RaisePropertyChanged("PeriodoNormalTrabalhoSemanal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property DuracaoTempoTrabalho() As String
            Get
                Return Me.DuracaoTempoTrabalhoField
            End Get
            Set
                ' Same reference rule as Regime; assigning Nothing over Nothing raises no event.
                If (Object.ReferenceEquals(Me.DuracaoTempoTrabalhoField, value) <> true) Then
                    Me.DuracaoTempoTrabalhoField = value
                    Me.RaisePropertyChanged("DuracaoTempoTrabalho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property OrganizacaoTempoTrabalho() As String
            Get
                Return Me.OrganizacaoTempoTrabalhoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrganizacaoTempoTrabalhoField, value) <> true) Then
                    Me.OrganizacaoTempoTrabalhoField = value
                    Me.RaisePropertyChanged("OrganizacaoTempoTrabalho")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from the setters of this class, after each changed value is stored.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RemuneracaoMesReferencia", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RemuneracaoMesReferencia
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Mixes optional and required members. Fields with OptionalField match data members
        ''' without IsRequired, and the six required members must all appear on read.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EscalaoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndiceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NivelRemuneratorioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicaoField As String
        
        ''' <summary>
        ''' Has no OptionalField, matching IsRequired on its data member; a missing element on read
        ''' makes DataContractSerializer throw.
        ''' </summary>
        Private RemuneracaoBaseDevidaField As Decimal
        
        Private RemuneracaoBaseEfetivamentePagaField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MotivoRemuneracaoInferiorField As String
        
        Private NumeroHorasNormaisRemuneradasField As Integer
        
        ''' <summary>
        ''' Optional, so a missing element leaves 0, the same as an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroHorasEfetivamenteTrabalhadasField As Integer
        
        ''' <summary>
        ''' Stays Nothing when the element is absent; becomes an empty array when the element is
        ''' present but has no items.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuplementosField() As Suplemento
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemuneracaoHorasSuplementaresField As Decimal
        
        Private NumeroHorasSuplementaresField As Integer
        
        Private NumeroHorasSuplementaresJustificadasAcrescimosField As Integer
        
        Private NumeroHorasSuplementaresMotivosForcaMaiorField As Integer
        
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
        ''' Six members share the default order and are sorted by name: Escalao, Indice,
        ''' NivelRemuneratorio, Posicao, RemuneracaoBaseDevida, RemuneracaoBaseEfetivamentePaga.
        ''' That sorted run comes before the Order 6 member, so renaming one of these six can change
        ''' the element order on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Escalao() As String
            Get
                Return Me.EscalaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EscalaoField, value) <> true) Then
                    Me.EscalaoField = value
                    Me.RaisePropertyChanged("Escalao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Indice() As String
            Get
                Return Me.IndiceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IndiceField, value) <> true) Then
                    Me.IndiceField = value
                    Me.RaisePropertyChanged("Indice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NivelRemuneratorio() As String
            Get
                Return Me.NivelRemuneratorioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NivelRemuneratorioField, value) <> true) Then
                    Me.NivelRemuneratorioField = value
                    Me.RaisePropertyChanged("NivelRemuneratorio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Posicao() As String
            Get
                Return Me.PosicaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicaoField, value) <> true) Then
                    Me.PosicaoField = value
                    Me.RaisePropertyChanged("Posicao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired on a Decimal means the element is always written, as 0 if never set, and must
        ''' be present on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property RemuneracaoBaseDevida() As Decimal
            Get
                Return Me.RemuneracaoBaseDevidaField
            End Get
            Set
                If (Me.RemuneracaoBaseDevidaField.Equals(value) <> true) Then
                    Me.RemuneracaoBaseDevidaField = value
                    Me.RaisePropertyChanged("RemuneracaoBaseDevida")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Sorts after RemuneracaoBaseDevida by name; both are in the default-order group.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property RemuneracaoBaseEfetivamentePaga() As Decimal
            Get
                Return Me.RemuneracaoBaseEfetivamentePagaField
            End Get
            Set
                If (Me.RemuneracaoBaseEfetivamentePagaField.Equals(value) <> true) Then
                    Me.RemuneracaoBaseEfetivamentePagaField = value
                    Me.RaisePropertyChanged("RemuneracaoBaseEfetivamentePaga")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 6 puts this directly after the six default-order members. It is optional, so it
        ''' may be Nothing after a read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Property MotivoRemuneracaoInferior() As String
            Get
                Return Me.MotivoRemuneracaoInferiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoRemuneracaoInferiorField, value) <> true) Then
                    Me.MotivoRemuneracaoInferiorField = value
                    Me.RaisePropertyChanged("MotivoRemuneracaoInferior")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and ordered 7, so it is the first required element after the optional
        ''' MotivoRemuneracaoInferior.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property NumeroHorasNormaisRemuneradas() As Integer
            Get
                Return Me.NumeroHorasNormaisRemuneradasField
            End Get
            Set
                If (Me.NumeroHorasNormaisRemuneradasField.Equals(value) <> true) Then
                    Me.NumeroHorasNormaisRemuneradasField = value
                    Me.RaisePropertyChanged("NumeroHorasNormaisRemuneradas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public Property NumeroHorasEfetivamenteTrabalhadas() As Integer
            Get
                Return Me.NumeroHorasEfetivamenteTrabalhadasField
            End Get
            Set
                If (Me.NumeroHorasEfetivamenteTrabalhadasField.Equals(value) <> true) Then
                    Me.NumeroHorasEfetivamenteTrabalhadasField = value
                    Me.RaisePropertyChanged("NumeroHorasEfetivamenteTrabalhadas")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The array is held by reference. Changing an item inside the current array raises no
        ''' event, and the caller and this object share the same array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public Property Suplementos() As Suplemento()
            Get
                Return Me.SuplementosField
            End Get
            Set
                ' Assigning a new array with the same items still raises the event, because only
                ' the reference is compared.
                If (Object.ReferenceEquals(Me.SuplementosField, value) <> true) Then
                    Me.SuplementosField = value
                    Me.RaisePropertyChanged("Suplementos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional Decimal; it is 0 after a read where the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public Property RemuneracaoHorasSuplementares() As Decimal
            Get
                Return Me.RemuneracaoHorasSuplementaresField
            End Get
            Set
                If (Me.RemuneracaoHorasSuplementaresField.Equals(value) <> true) Then
                    Me.RemuneracaoHorasSuplementaresField = value
                    Me.RaisePropertyChanged("RemuneracaoHorasSuplementares")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 11 to 13 are all required, so these three counts close the element sequence and
        ''' must all be present on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property NumeroHorasSuplementares() As Integer
            Get
                Return Me.NumeroHorasSuplementaresField
            End Get
            Set
                If (Me.NumeroHorasSuplementaresField.Equals(value) <> true) Then
                    Me.NumeroHorasSuplementaresField = value
                    Me.RaisePropertyChanged("NumeroHorasSuplementares")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property NumeroHorasSuplementaresJustificadasAcrescimos() As Integer
            Get
                Return Me.NumeroHorasSuplementaresJustificadasAcrescimosField
            End Get
            Set
                If (Me.NumeroHorasSuplementaresJustificadasAcrescimosField.Equals(value) <> true) Then
                    Me.NumeroHorasSuplementaresJustificadasAcrescimosField = value
                    Me.RaisePropertyChanged("NumeroHorasSuplementaresJustificadasAcrescimos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property NumeroHorasSuplementaresMotivosForcaMaior() As Integer
            Get
                Return Me.NumeroHorasSuplementaresMotivosForcaMaiorField
            End Get
            Set
                If (Me.NumeroHorasSuplementaresMotivosForcaMaiorField.Equals(value) <> true) Then
                    Me.NumeroHorasSuplementaresMotivosForcaMaiorField = value
                    Me.RaisePropertyChanged("NumeroHorasSuplementaresMotivosForcaMaior")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Suplemento", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Suplemento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Declares no data members, so on read its child elements are kept in ExtensionData and
        ''' written back unchanged on the next write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Same role as in the other contracts: unknown elements read into this object are written
        ''' back on the next write.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SIOEResponse", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ListPeriodosReferenciaFichaTrabalhadorResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SearchFichaTrabalhadorResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetDetalheFichaTrabalhadorResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetAtividadeSocialResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SearchSaidaTrabalhadorResponse)),  _
     System.SerializableAttribute()>  _
    Partial Public Class SIOEResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The KnownType list lets DataContractSerializer accept any of the five listed subclasses,
        ''' resolved from the element's xsi:type, wherever an SIOEResponse is expected. A subclass
        ''' that is not listed fails to deserialize there.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing when the element is absent on read.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrosField() As SIOEServiceError
        
        ''' <summary>
        ''' Optional Boolean, so a missing element reads as False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SucessoField As Boolean
        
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
        ''' Erros and Sucesso both use the default order and are written by name, Erros first, ahead
        ''' of any subclass member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Erros() As SIOEServiceError()
            Get
                Return Me.ErrosField
            End Get
            Set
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
                If (Me.SucessoField.Equals(value) <> true) Then
                    Me.SucessoField = value
                    Me.RaisePropertyChanged("Sucesso")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so the response subclasses can raise this event from their own setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ListPeriodosReferenciaFichaTrabalhadorResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Respo"& _
        "nse"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ListPeriodosReferenciaFichaTrabalhadorResponse
        Inherits SIOEResponse
        
        ''' <summary>
        ''' The base members Erros and Sucesso are written first in the base contract's XML
        ''' namespace. PeriodosReferencia follows in this class's own namespace, which differs from
        ''' the base's.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PeriodosReferenciaField() As PeriodoReferencia
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PeriodosReferencia() As PeriodoReferencia()
            Get
                Return Me.PeriodosReferenciaField
            End Get
            Set
                ' Raises the inherited PropertyChanged through the base's protected helper.
                If (Object.ReferenceEquals(Me.PeriodosReferenciaField, value) <> true) Then
                    Me.PeriodosReferenciaField = value
                    Me.RaisePropertyChanged("PeriodosReferencia")
                End If
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SearchFichaTrabalhadorResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Respo"& _
        "nse"),  _
     System.SerializableAttribute()>  _
    Partial Public Class SearchFichaTrabalhadorResponse
        Inherits SIOEResponse
        
        ''' <summary>
        ''' Like its sibling subclasses, this class declares a contract namespace distinct from its
        ''' base's, so a reader must match both namespaces for one message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultadoTrabalhadorField() As ResultadoTrabalhador
        
        ''' <summary>
        ''' The property shares its name with its element type and holds an array of it; it is
        ''' Nothing when the element is absent on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultadoTrabalhador() As ResultadoTrabalhador()
            Get
                Return Me.ResultadoTrabalhadorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultadoTrabalhadorField, value) <> true) Then
                    Me.ResultadoTrabalhadorField = value
                    Me.RaisePropertyChanged("ResultadoTrabalhador")
                End If
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetDetalheFichaTrabalhadorResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Respo"& _
        "nse"),  _
     System.SerializableAttribute()>  _
    Partial Public Class GetDetalheFichaTrabalhadorResponse
        Inherits SIOEResponse
        
        ''' <summary>
        ''' Both members here are optional, so on read either may be Nothing independently of the
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstadoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FichaTrabalhadorField As FichaTrabalhador
        
        ''' <summary>
        ''' Estado sorts before FichaTrabalhador by name, and both are in the default-order group,
        ''' so Estado is written first after the base members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Estado() As String
            Get
                Return Me.EstadoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstadoField, value) <> true) Then
                    Me.EstadoField = value
                    Me.RaisePropertyChanged("Estado")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FichaTrabalhador() As FichaTrabalhador
            Get
                Return Me.FichaTrabalhadorField
            End Get
            Set
                ' Only the reference is compared, so changing the current FichaTrabalhador in
                ' place raises no event here.
                If (Object.ReferenceEquals(Me.FichaTrabalhadorField, value) <> true) Then
                    Me.FichaTrabalhadorField = value
                    Me.RaisePropertyChanged("FichaTrabalhador")
                End If
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAtividadeSocialResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Respo"& _
        "nse"),  _
     System.SerializableAttribute()>  _
    Partial Public Class GetAtividadeSocialResponse
        Inherits SIOEResponse
        
        ''' <summary>
        ''' Optional; it is Nothing after a read where the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AtividadeSocialField As AtividadeSocial
        
        ''' <summary>
        ''' The property shares its name with its type. The setter compares references, so
        ''' reassigning the same instance raises no event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
End Namespace
