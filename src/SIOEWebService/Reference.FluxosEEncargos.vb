' Defines data-contract classes for overtime hours, temporary staff counts, hiring and leaving
' flows, employer economic figures and personnel charges, exchanged with a remote service through
' the DataContractSerializer. Each class holds its values in private backing fields and exposes
' them through properties marked as data members. Each setter stores a new value only when it
' differs from the current one, then raises PropertyChanged so that bound views or other listeners
' see the change. Unknown XML elements received from the service are kept in ExtensionData and
' written back on the next serialization, so a round trip does not lose newer fields. The classes
' share no state, and their properties can be set in any order.
Option Strict On
Option Explicit On


Namespace SIOEWebService
    
    ''' <summary>
    ''' XML contract for overtime data: the contract Name and Namespace must match the service
    ''' schema exactly, or the serializer will not recognize the element. Serializable also lets
    ''' field-based formatters persist the private fields, so renaming a field changes that format
    ''' as well.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TrabalhoSuplementar", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class TrabalhoSuplementar
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of field-based (Serializable) formatting, so
        ''' it only survives DataContractSerializer round trips.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization succeed when an older stream lacks this
        ''' field, leaving it at its default (False here).
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasAdicionaisField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RelacaoNominalField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Holds the array reference as given. Nothing and an empty array are different states, and
        ''' both pass straight through the getter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasSuplementaresField() As TempoTrabalhoSuplementar
        
        ''' <summary>
        ''' The serializer fills this with elements it could not map to a data member and writes
        ''' them back out unchanged. Clearing or replacing it drops those unknown elements from the
        ''' next request.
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
        ''' A plain Boolean, not nullable, so it always has a value and is always serialized, False
        ''' when never set. With no Order it belongs to the default group, which is written before
        ''' any member that has an explicit Order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HorasAdicionais() As Boolean
            Get
                Return Me.HorasAdicionaisField
            End Get
            Set
                ' Boolean.Equals short-circuits redundant assignments: setting True when the field
                ' is already True neither stores nor raises, so listeners only hear about real
                ' changes.
                If (Me.HorasAdicionaisField.Equals(value) <> true) Then
                    Me.HorasAdicionaisField = value
                    Me.RaisePropertyChanged("HorasAdicionais")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable, so "not provided" (Nothing) is distinct from 0. The serializer emits Nothing
        ''' as a nil element, because EmitDefaultValue is left at its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RelacaoNominal() As System.Nullable(Of Long)
            Get
                Return Me.RelacaoNominalField
            End Get
            Set
                ' Nullable.Equals treats two Nothing values as equal and compares the underlying
                ' Long otherwise. For example, 7 to 7 is skipped, 7 to Nothing raises the event,
                ' and Nothing to Nothing is skipped.
                If (Me.RelacaoNominalField.Equals(value) <> true) Then
                    Me.RelacaoNominalField = value
                    Me.RaisePropertyChanged("RelacaoNominal")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places this after the two unordered members, which are sorted alphabetically, so
        ''' the XML sequence is HorasAdicionais, RelacaoNominal, HorasSuplementares. Changing Order
        ''' or a property name changes the element sequence or name the service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=2)>  _
        Public Property HorasSuplementares() As TempoTrabalhoSuplementar()
            Get
                Return Me.HorasSuplementaresField
            End Get
            Set
                ' Arrays are compared by reference only. Mutating elements of the current array
                ' and assigning it again raises nothing, while assigning a new array with
                ' identical contents does raise.
                If (Object.ReferenceEquals(Me.HorasSuplementaresField, value) <> true) Then
                    Me.HorasSuplementaresField = value
                    Me.RaisePropertyChanged("HorasSuplementares")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The only notification channel. Each setter raises it after the new value is stored, so
        ''' handlers reading the property see the updated value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter in this class. The name passed in must match the property name
        ''' exactly, because binding listeners match on that string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden backing delegate of the event. Copying it to a
            ' local means a handler removed on another thread between the check and the call
            ' cannot leave a null delegate to invoke.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                ' Sends Me as the sender, so a listener subscribed to several instances can tell
                ' which object changed.
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' XML contract for temporary worker headcounts, with the same notification and extension-data
    ''' pattern as the overtime class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TrabalhadoresTemporarios", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class TrabalhadoresTemporarios
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept out of field-based formatting; only the data-contract serializer carries unknown
        ''' elements through this field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' None of the three members declares an Order, so all are serialized alphabetically:
        ''' "Em1Janeiro" precedes "Em31Dezembro" because the character 1 sorts before 3, and
        ''' MediaAno comes last.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Em1JaneiroField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Em31DezembroField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' A Long, so it holds whole numbers only. Under Option Strict a Double average must be
        ''' converted explicitly, and CLng rounds half to even, so 2.5 is stored as 2 and 3.5 as 4.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MediaAnoField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Same round-trip store as in the other classes. Each instance has its own store, so
        ''' copying property values to a new instance does not carry unknown elements across.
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
        Public Property Em1Janeiro() As System.Nullable(Of Long)
            Get
                Return Me.Em1JaneiroField
            End Get
            Set
                ' Unchanged values are ignored. A headcount already at 12 that is set to 12 again
                ' raises nothing.
                If (Me.Em1JaneiroField.Equals(value) <> true) Then
                    Me.Em1JaneiroField = value
                    Me.RaisePropertyChanged("Em1Janeiro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Em31Dezembro() As System.Nullable(Of Long)
            Get
                Return Me.Em31DezembroField
            End Get
            Set
                ' Setting Nothing over a stored number counts as a change and raises the event.
                ' Setting Nothing over Nothing does not.
                If (Me.Em31DezembroField.Equals(value) <> true) Then
                    Me.Em31DezembroField = value
                    Me.RaisePropertyChanged("Em31Dezembro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MediaAno() As System.Nullable(Of Long)
            Get
                Return Me.MediaAnoField
            End Get
            Set
                If (Me.MediaAnoField.Equals(value) <> true) Then
                    Me.MediaAnoField = value
                    Me.RaisePropertyChanged("MediaAno")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every class carries its own copy of this helper, with no shared base. A change to
        ''' notification behavior has to be repeated in each class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' XML contract for entries and exits split by sex, with four optional counts.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FluxoEntradasSaidas", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class FluxoEntradasSaidas
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All four counters are nullable. Nothing means the value was not reported, which is kept
        ''' distinct from a reported zero when serialized.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntradaMulheresField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntradaHomensField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SaidaMulheresField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SaidaHomensField As System.Nullable(Of Long)
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order this member comes first. It is followed by EntradaHomens, SaidaMulheres
        ''' and SaidaHomens by their Order values 1, 2 and 3, giving a fixed female-then-male,
        ''' entry-then-exit sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntradaMulheres() As System.Nullable(Of Long)
            Get
                Return Me.EntradaMulheresField
            End Get
            Set
                If (Me.EntradaMulheresField.Equals(value) <> true) Then
                    Me.EntradaMulheresField = value
                    Me.RaisePropertyChanged("EntradaMulheres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=1)>  _
        Public Property EntradaHomens() As System.Nullable(Of Long)
            Get
                Return Me.EntradaHomensField
            End Get
            Set
                ' No bounds are checked, so negative counts are stored and serialized as given.
                If (Me.EntradaHomensField.Equals(value) <> true) Then
                    Me.EntradaHomensField = value
                    Me.RaisePropertyChanged("EntradaHomens")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 must stay between the entry members and SaidaHomens. Swapping numbers reorders
        ''' the XML and may stop the service from matching elements in the expected sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=2)>  _
        Public Property SaidaMulheres() As System.Nullable(Of Long)
            Get
                Return Me.SaidaMulheresField
            End Get
            Set
                If (Me.SaidaMulheresField.Equals(value) <> true) Then
                    Me.SaidaMulheresField = value
                    Me.RaisePropertyChanged("SaidaMulheres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=3)>  _
        Public Property SaidaHomens() As System.Nullable(Of Long)
            Get
                Return Me.SaidaHomensField
            End Get
            Set
                ' The last member of this contract. Its Order of 3 is the highest in the class.
                If (Me.SaidaHomensField.Equals(value) <> true) Then
                    Me.SaidaHomensField = value
                    Me.RaisePropertyChanged("SaidaHomens")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Identical helper to the other classes. The event reaches only handlers attached to this
        ''' instance.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' XML contract for an employer's economic indicators: monetary amounts as Decimal, reference
    ''' years as Integer, and capital split percentages. Members carry Order values from 1 to 13,
    ''' with VolumeDeNegocios unordered and therefore written first.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DadosEconomicosEntidadeEmpregadora", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class DadosEconomicosEntidadeEmpregadora
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Decimal avoids binary floating-point rounding for monetary amounts, so values such as
        ''' 0.1 are stored exactly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VolumeDeNegociosField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The year of the turnover figure. It is independent of VolumeDeNegocios, so either can be
        ''' set without the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnoDoVolumeDeNegociosField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CapitalSocialTotalField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The three percentage split fields are stored as given. No range check or check that they
        ''' total 100 takes place in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReparticaoPercentualCapitalSocialPrivadoNacionalField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReparticaoPercentualCapitalSocialPublicoNacionalField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReparticaoPercentualCapitalSocialEstrangeiroField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Added value, paired with AnoVAB for its year. As with the turnover pair, neither value
        ''' requires the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VABField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnoVABField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustoPessoalField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmortizacoesField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProvisoesField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustosFinanceirosField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IRSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultadoLiquidoField As System.Nullable(Of Decimal)
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal equality compares numeric value and ignores scale. Setting 1.00 when 1.0 is
        ''' stored is treated as no change: the field keeps 1.0 and no event is raised, which can
        ''' affect the trailing zeros sent on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VolumeDeNegocios() As System.Nullable(Of Decimal)
            Get
                Return Me.VolumeDeNegociosField
            End Get
            Set
                If (Me.VolumeDeNegociosField.Equals(value) <> true) Then
                    Me.VolumeDeNegociosField = value
                    Me.RaisePropertyChanged("VolumeDeNegocios")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 follows the unordered VolumeDeNegocios. Order values in this class then increase
        ''' by one per member, through ResultadoLiquido at 13.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=1)>  _
        Public Property AnoDoVolumeDeNegocios() As System.Nullable(Of Integer)
            Get
                Return Me.AnoDoVolumeDeNegociosField
            End Get
            Set
                ' Integer years compare by value. Setting 2020 over Nothing raises the event,
                ' while setting 2020 over 2020 does not.
                If (Me.AnoDoVolumeDeNegociosField.Equals(value) <> true) Then
                    Me.AnoDoVolumeDeNegociosField = value
                    Me.RaisePropertyChanged("AnoDoVolumeDeNegocios")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=2)>  _
        Public Property CapitalSocialTotal() As System.Nullable(Of Decimal)
            Get
                Return Me.CapitalSocialTotalField
            End Get
            Set
                If (Me.CapitalSocialTotalField.Equals(value) <> true) Then
                    Me.CapitalSocialTotalField = value
                    Me.RaisePropertyChanged("CapitalSocialTotal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=3)>  _
        Public Property ReparticaoPercentualCapitalSocialPrivadoNacional() As System.Nullable(Of Decimal)
            Get
                Return Me.ReparticaoPercentualCapitalSocialPrivadoNacionalField
            End Get
            Set
                If (Me.ReparticaoPercentualCapitalSocialPrivadoNacionalField.Equals(value) <> true) Then
                    Me.ReparticaoPercentualCapitalSocialPrivadoNacionalField = value
                    Me.RaisePropertyChanged("ReparticaoPercentualCapitalSocialPrivadoNacional")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=4)>  _
        Public Property ReparticaoPercentualCapitalSocialPublicoNacional() As System.Nullable(Of Decimal)
            Get
                Return Me.ReparticaoPercentualCapitalSocialPublicoNacionalField
            End Get
            Set
                If (Me.ReparticaoPercentualCapitalSocialPublicoNacionalField.Equals(value) <> true) Then
                    Me.ReparticaoPercentualCapitalSocialPublicoNacionalField = value
                    Me.RaisePropertyChanged("ReparticaoPercentualCapitalSocialPublicoNacional")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=5)>  _
        Public Property ReparticaoPercentualCapitalSocialEstrangeiro() As System.Nullable(Of Decimal)
            Get
                Return Me.ReparticaoPercentualCapitalSocialEstrangeiroField
            End Get
            Set
                If (Me.ReparticaoPercentualCapitalSocialEstrangeiroField.Equals(value) <> true) Then
                    Me.ReparticaoPercentualCapitalSocialEstrangeiroField = value
                    Me.RaisePropertyChanged("ReparticaoPercentualCapitalSocialEstrangeiro")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 6 places VAB right after the three percentage members and before its year, AnoVAB,
        ''' at 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=6)>  _
        Public Property VAB() As System.Nullable(Of Decimal)
            Get
                Return Me.VABField
            End Get
            Set
                If (Me.VABField.Equals(value) <> true) Then
                    Me.VABField = value
                    Me.RaisePropertyChanged("VAB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=7)>  _
        Public Property AnoVAB() As System.Nullable(Of Integer)
            Get
                Return Me.AnoVABField
            End Get
            Set
                If (Me.AnoVABField.Equals(value) <> true) Then
                    Me.AnoVABField = value
                    Me.RaisePropertyChanged("AnoVAB")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The personnel cost total is independent of the EncargosPessoal class. Nothing here links
        ''' or reconciles the two.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=8)>  _
        Public Property CustoPessoal() As System.Nullable(Of Decimal)
            Get
                Return Me.CustoPessoalField
            End Get
            Set
                If (Me.CustoPessoalField.Equals(value) <> true) Then
                    Me.CustoPessoalField = value
                    Me.RaisePropertyChanged("CustoPessoal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=9)>  _
        Public Property Amortizacoes() As System.Nullable(Of Decimal)
            Get
                Return Me.AmortizacoesField
            End Get
            Set
                If (Me.AmortizacoesField.Equals(value) <> true) Then
                    Me.AmortizacoesField = value
                    Me.RaisePropertyChanged("Amortizacoes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=10)>  _
        Public Property Provisoes() As System.Nullable(Of Decimal)
            Get
                Return Me.ProvisoesField
            End Get
            Set
                If (Me.ProvisoesField.Equals(value) <> true) Then
                    Me.ProvisoesField = value
                    Me.RaisePropertyChanged("Provisoes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=11)>  _
        Public Property CustosFinanceiros() As System.Nullable(Of Decimal)
            Get
                Return Me.CustosFinanceirosField
            End Get
            Set
                If (Me.CustosFinanceirosField.Equals(value) <> true) Then
                    Me.CustosFinanceirosField = value
                    Me.RaisePropertyChanged("CustosFinanceiros")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as supplied. Negative and zero amounts are accepted without checks.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=12)>  _
        Public Property IRS() As System.Nullable(Of Decimal)
            Get
                Return Me.IRSField
            End Get
            Set
                If (Me.IRSField.Equals(value) <> true) Then
                    Me.IRSField = value
                    Me.RaisePropertyChanged("IRS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 13 makes this the final element of the contract. A new member added after it needs
        ''' a higher Order to stay last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=13)>  _
        Public Property ResultadoLiquido() As System.Nullable(Of Decimal)
            Get
                Return Me.ResultadoLiquidoField
            End Get
            Set
                If (Me.ResultadoLiquidoField.Equals(value) <> true) Then
                    Me.ResultadoLiquidoField = value
                    Me.RaisePropertyChanged("ResultadoLiquido")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raised only after a real change, following the value comparison in each setter above.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' XML contract for personnel charges: four optional amounts followed by three arrays of detail
    ''' records, supplements, social pensions and social benefits.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EncargosPessoal", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class EncargosPessoal
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from field-based formatting, as in the other classes.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nullable Decimal amounts distinguish "not reported" (Nothing) from a reported 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemuneracaoBaseField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubsidioFeriasNatalField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PremiosDesempenhoField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OutrosPremiosField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The three array fields may each be Nothing, empty, or populated, and the class does not
        ''' normalize one state into another.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuplementosRemuneratoriosField() As SuplementoRemuneratorio
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PensoesSociaisField() As PensaoSocial
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeneficiosSociaisField() As BeneficioSocial
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RemuneracaoBase and SubsidioFeriasNatal have no Order, so they are serialized first in
        ''' alphabetical order (R before S), ahead of PremiosDesempenho.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RemuneracaoBase() As System.Nullable(Of Decimal)
            Get
                Return Me.RemuneracaoBaseField
            End Get
            Set
                If (Me.RemuneracaoBaseField.Equals(value) <> true) Then
                    Me.RemuneracaoBaseField = value
                    Me.RaisePropertyChanged("RemuneracaoBase")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubsidioFeriasNatal() As System.Nullable(Of Decimal)
            Get
                Return Me.SubsidioFeriasNatalField
            End Get
            Set
                If (Me.SubsidioFeriasNatalField.Equals(value) <> true) Then
                    Me.SubsidioFeriasNatalField = value
                    Me.RaisePropertyChanged("SubsidioFeriasNatal")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 with no member at Order 1 is allowed. Order values only fix relative sequence
        ''' and need not be contiguous.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=2)>  _
        Public Property PremiosDesempenho() As System.Nullable(Of Decimal)
            Get
                Return Me.PremiosDesempenhoField
            End Get
            Set
                If (Me.PremiosDesempenhoField.Equals(value) <> true) Then
                    Me.PremiosDesempenhoField = value
                    Me.RaisePropertyChanged("PremiosDesempenho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=3)>  _
        Public Property OutrosPremios() As System.Nullable(Of Decimal)
            Get
                Return Me.OutrosPremiosField
            End Get
            Set
                If (Me.OutrosPremiosField.Equals(value) <> true) Then
                    Me.OutrosPremiosField = value
                    Me.RaisePropertyChanged("OutrosPremios")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Array members follow the scalar amounts, in Order values 4, 5 and 6.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=4)>  _
        Public Property SuplementosRemuneratorios() As SuplementoRemuneratorio()
            Get
                Return Me.SuplementosRemuneratoriosField
            End Get
            Set
                ' Reference comparison: reassigning the same array after editing its elements
                ' raises nothing, so callers who mutate in place must notify listeners some other
                ' way or assign a new array.
                If (Object.ReferenceEquals(Me.SuplementosRemuneratoriosField, value) <> true) Then
                    Me.SuplementosRemuneratoriosField = value
                    Me.RaisePropertyChanged("SuplementosRemuneratorios")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=5)>  _
        Public Property PensoesSociais() As PensaoSocial()
            Get
                Return Me.PensoesSociaisField
            End Get
            Set
                ' Assigning Nothing over an existing array is a different reference, so it stores
                ' Nothing and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.PensoesSociaisField, value) <> true) Then
                    Me.PensoesSociaisField = value
                    Me.RaisePropertyChanged("PensoesSociais")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute([Order]:=6)>  _
        Public Property BeneficiosSociais() As BeneficioSocial()
            Get
                Return Me.BeneficiosSociaisField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BeneficiosSociaisField, value) <> true) Then
                    Me.BeneficiosSociaisField = value
                    Me.RaisePropertyChanged("BeneficiosSociais")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same null-safe pattern as the other classes: the handler is copied locally before
        ''' invocation.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
