' Defines serializable data-contract classes in the service's XML namespace that carry optional
' decimal amounts, counts, strings and arrays of other contract types. Each class keeps its values
' in private backing fields and exposes them through DataMember properties whose setters store a
' value and raise PropertyChanged only when it differs from the stored one. Each class also keeps
' unrecognised XML elements in ExtensionData, so they survive a read-modify-write round trip. The
' classes share no state and need no call order: an instance is built or deserialized, its
' properties are set, and the serializer writes members in the sequence their DataMember Order
' values fix.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SIOEWebService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EncargosFormacaoProfissional", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class EncargosFormacaoProfissional
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the DataContractSerializer read but could not map to a member, so writing
        ''' the object back emits them again. NonSerialized excludes it when the class is serialized
        ''' field by field through its Serializable attribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization of a stream lacking this field succeed,
        ''' leaving it Nothing. The matching DataMember is not required either, so an absent XML
        ''' element leaves HasValue False rather than giving zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemuneracaoHorasFormacaoField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RestanteFinanciamentoEntidadeEmpregadoraField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FinanciamentoUEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OutroFinanciamentoField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Reads and writes only the field. Unlike the data properties it raises no
        ''' PropertyChanged, and Browsable(false) hides it from designer property grids.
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
        ''' With no Order, this member and RestanteFinanciamentoEntidadeEmpregadora are written
        ''' before the ordered ones, alphabetically among themselves. The element sequence is
        ''' therefore RemuneracaoHorasFormacao, RestanteFinanciamentoEntidadeEmpregadora,
        ''' FinanciamentoUE, OutroFinanciamento.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RemuneracaoHorasFormacao() As System.Nullable(Of Decimal)
            Get
                Return Me.RemuneracaoHorasFormacaoField
            End Get
            Set
                ' Nullable.Equals treats two Nothing values as equal and compares decimals by
                ' numeric value. Setting 1.00 while 1.0 is stored is skipped: the field keeps 1.0
                ' with its old scale and no event fires. Going from Nothing to 0 does fire,
                ' because HasValue differs.
                If (Me.RemuneracaoHorasFormacaoField.Equals(value) <> true) Then
                    Me.RemuneracaoHorasFormacaoField = value
                    ' Raised only after the field is assigned, so a handler that reads the
                    ' property back sees the new value.
                    Me.RaisePropertyChanged("RemuneracaoHorasFormacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RestanteFinanciamentoEntidadeEmpregadora() As System.Nullable(Of Decimal)
            Get
                Return Me.RestanteFinanciamentoEntidadeEmpregadoraField
            End Get
            Set
                If (Me.RestanteFinanciamentoEntidadeEmpregadoraField.Equals(value) <> true) Then
                    Me.RestanteFinanciamentoEntidadeEmpregadoraField = value
                    Me.RaisePropertyChanged("RestanteFinanciamentoEntidadeEmpregadora")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 with no member at Order 1 is accepted, since only relative order counts.
        ''' FinanciamentoUE follows the two unordered members and precedes OutroFinanciamento at
        ''' Order 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property FinanciamentoUE() As System.Nullable(Of Decimal)
            Get
                Return Me.FinanciamentoUEField
            End Get
            Set
                If (Me.FinanciamentoUEField.Equals(value) <> true) Then
                    Me.FinanciamentoUEField = value
                    Me.RaisePropertyChanged("FinanciamentoUE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 makes this the last element of the contract. Its field still ends up Nothing
        ''' when the element is omitted from a received message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property OutroFinanciamento() As System.Nullable(Of Decimal)
            Get
                Return Me.OutroFinanciamentoField
            End Get
            Set
                If (Me.OutroFinanciamentoField.Equals(value) <> true) Then
                    Me.OutroFinanciamentoField = value
                    Me.RaisePropertyChanged("OutroFinanciamento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declared in each class rather than inherited, so each contract type raises its own
        ''' event. Handlers run synchronously inside the setter that changed the value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived types can signal changes. RaiseEvent does nothing when no handler
        ''' is attached, so no null check is needed. Each setter passes its property name as a
        ''' literal, which must be kept in step if a property is renamed, or listeners will receive
        ''' the wrong name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SegurancaESaude", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class SegurancaESaude
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrganizacaoServicosSegurancaSaudeField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrganizacaoEspacosTrabalhoField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AquisicaoBensEquipamentosField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FormacaoInformacaoConsultaField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OutroFinanciamentoField As System.Nullable(Of Decimal)
        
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
        ''' The only unordered member of this class, so it is written first.
        ''' OrganizacaoEspacosTrabalho, AquisicaoBensEquipamentos, FormacaoInformacaoConsulta and
        ''' OutroFinanciamento follow at Orders 1 to 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrganizacaoServicosSegurancaSaude() As System.Nullable(Of Decimal)
            Get
                Return Me.OrganizacaoServicosSegurancaSaudeField
            End Get
            Set
                If (Me.OrganizacaoServicosSegurancaSaudeField.Equals(value) <> true) Then
                    Me.OrganizacaoServicosSegurancaSaudeField = value
                    Me.RaisePropertyChanged("OrganizacaoServicosSegurancaSaude")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property OrganizacaoEspacosTrabalho() As System.Nullable(Of Decimal)
            Get
                Return Me.OrganizacaoEspacosTrabalhoField
            End Get
            Set
                If (Me.OrganizacaoEspacosTrabalhoField.Equals(value) <> true) Then
                    Me.OrganizacaoEspacosTrabalhoField = value
                    Me.RaisePropertyChanged("OrganizacaoEspacosTrabalho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property AquisicaoBensEquipamentos() As System.Nullable(Of Decimal)
            Get
                Return Me.AquisicaoBensEquipamentosField
            End Get
            Set
                If (Me.AquisicaoBensEquipamentosField.Equals(value) <> true) Then
                    Me.AquisicaoBensEquipamentosField = value
                    Me.RaisePropertyChanged("AquisicaoBensEquipamentos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property FormacaoInformacaoConsulta() As System.Nullable(Of Decimal)
            Get
                Return Me.FormacaoInformacaoConsultaField
            End Get
            Set
                If (Me.FormacaoInformacaoConsultaField.Equals(value) <> true) Then
                    Me.FormacaoInformacaoConsultaField = value
                    Me.RaisePropertyChanged("FormacaoInformacaoConsulta")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Shares its name with EncargosFormacaoProfissional.OutroFinanciamento, but the two belong
        ''' to separate contracts with their own fields and events. Here it is the last element, at
        ''' Order 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property OutroFinanciamento() As System.Nullable(Of Decimal)
            Get
                Return Me.OutroFinanciamentoField
            End Get
            Set
                ' Setting Nothing when the field is already Nothing changes nothing and raises
                ' nothing. Every Nullable(Of Decimal) setter in the file uses this same
                ' comparison.
                If (Me.OutroFinanciamentoField.Equals(value) <> true) Then
                    Me.OutroFinanciamentoField = value
                    Me.RaisePropertyChanged("OutroFinanciamento")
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
     System.Runtime.Serialization.DataContractAttribute(Name:="EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpreg"& _ 
        "adora", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadora
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The contract name above is split across two string literals joined with &amp;. The
        ''' compiler folds them into one constant equal to the class name, and that joined text is
        ''' the name used in the XML.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each of the three array fields is Nothing when its element is absent. Callers must tell
        ''' that apart from an empty array, which is what an empty element deserializes to.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubsidiosDoencaField() As SubsidioDoenca
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PensoesField() As Pensao
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OutrasPrestacoesField() As OutraPrestacao
        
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
        ''' Unordered, so this array is written first, followed by Pensoes at Order 1 and
        ''' OutrasPrestacoes at Order 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubsidiosDoenca() As SubsidioDoenca()
            Get
                Return Me.SubsidiosDoencaField
            End Get
            Set
                ' Arrays are compared by reference. Assigning a different array with identical
                ' contents still raises PropertyChanged, while replacing elements inside the
                ' stored array changes the data with no notification. To have an element edit
                ' reported, assign a new array.
                If (Object.ReferenceEquals(Me.SubsidiosDoencaField, value) <> true) Then
                    Me.SubsidiosDoencaField = value
                    Me.RaisePropertyChanged("SubsidiosDoenca")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property Pensoes() As Pensao()
            Get
                Return Me.PensoesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PensoesField, value) <> true) Then
                    Me.PensoesField = value
                    Me.RaisePropertyChanged("Pensoes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property OutrasPrestacoes() As OutraPrestacao()
            Get
                Return Me.OutrasPrestacoesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OutrasPrestacoesField, value) <> true) Then
                    Me.OutrasPrestacoesField = value
                    Me.RaisePropertyChanged("OutrasPrestacoes")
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
     System.Runtime.Serialization.DataContractAttribute(Name:="EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpr"& _ 
        "egadora", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadora
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same shape as
        ''' EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadora, with
        ''' identical member names, types and ordering. It remains a separate type with its own
        ''' contract name, joined from two literals in the same way.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubsidiosDoencaField() As SubsidioDoenca
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PensoesField() As Pensao
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OutrasPrestacoesField() As OutraPrestacao
        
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
        Public Property SubsidiosDoenca() As SubsidioDoenca()
            Get
                Return Me.SubsidiosDoencaField
            End Get
            Set
                ' Assigning the very same array instance again is a no-op. Assigning Nothing over
                ' an array raises the event, because the references differ.
                If (Object.ReferenceEquals(Me.SubsidiosDoencaField, value) <> true) Then
                    Me.SubsidiosDoencaField = value
                    Me.RaisePropertyChanged("SubsidiosDoenca")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property Pensoes() As Pensao()
            Get
                Return Me.PensoesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PensoesField, value) <> true) Then
                    Me.PensoesField = value
                    Me.RaisePropertyChanged("Pensoes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property OutrasPrestacoes() As OutraPrestacao()
            Get
                Return Me.OutrasPrestacoesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OutrasPrestacoesField, value) <> true) Then
                    Me.OutrasPrestacoesField = value
                    Me.RaisePropertyChanged("OutrasPrestacoes")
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
     System.Runtime.Serialization.DataContractAttribute(Name:="ProcessosDisciplinares", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ProcessosDisciplinares
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Counts are held as Nullable(Of Decimal) rather than an integer type, so a fractional
        ''' value in a received message deserializes without error. Nothing means the element was
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProcessosTransitadosAnoAnteriorField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProcessosInstauradosAnoField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProcessosTransitadosAnoSeguinteField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The only reference-typed data member of this class. Its setter compares by reference,
        ''' while the three count setters compare by value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DecisaoProcessoDisciplinarField() As DecisaoProcessoDisciplinar
        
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
        ''' Written first as the only unordered member, followed by ProcessosInstauradosAno (Order
        ''' 1), ProcessosTransitadosAnoSeguinte (Order 2) and DecisaoProcessoDisciplinar (Order 3).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProcessosTransitadosAnoAnterior() As System.Nullable(Of Decimal)
            Get
                Return Me.ProcessosTransitadosAnoAnteriorField
            End Get
            Set
                If (Me.ProcessosTransitadosAnoAnteriorField.Equals(value) <> true) Then
                    Me.ProcessosTransitadosAnoAnteriorField = value
                    Me.RaisePropertyChanged("ProcessosTransitadosAnoAnterior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property ProcessosInstauradosAno() As System.Nullable(Of Decimal)
            Get
                Return Me.ProcessosInstauradosAnoField
            End Get
            Set
                If (Me.ProcessosInstauradosAnoField.Equals(value) <> true) Then
                    Me.ProcessosInstauradosAnoField = value
                    Me.RaisePropertyChanged("ProcessosInstauradosAno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property ProcessosTransitadosAnoSeguinte() As System.Nullable(Of Decimal)
            Get
                Return Me.ProcessosTransitadosAnoSeguinteField
            End Get
            Set
                If (Me.ProcessosTransitadosAnoSeguinteField.Equals(value) <> true) Then
                    Me.ProcessosTransitadosAnoSeguinteField = value
                    Me.RaisePropertyChanged("ProcessosTransitadosAnoSeguinte")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property DecisaoProcessoDisciplinar() As DecisaoProcessoDisciplinar()
            Get
                Return Me.DecisaoProcessoDisciplinarField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DecisaoProcessoDisciplinarField, value) <> true) Then
                    Me.DecisaoProcessoDisciplinarField = value
                    Me.RaisePropertyChanged("DecisaoProcessoDisciplinar")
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
     System.Runtime.Serialization.DataContractAttribute(Name:="PostosTrabalhoPrevistos", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PostosTrabalhoPrevistos
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' String fields default to Nothing. Nothing and an empty string are distinct values, and a
        ''' setter treats a switch between them as a change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        ''' <summary>
        ''' Nullable(Of Long) holds whole numbers only. A received element with a fractional or
        ''' out-of-range value makes deserialization fail rather than being rounded or truncated.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrPostosField As System.Nullable(Of Long)
        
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
        ''' No member of this class has an Order, so all four are written alphabetically: Cargo,
        ''' Carreira, Categoria, NrPostos. A member later given an Order would be written after all
        ''' four.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cargo() As String
            Get
                Return Me.CargoField
            End Get
            Set
                ' Strings are compared by reference, not content. An equal string built at run
                ' time, for example by concatenation or parsing, is stored and raises
                ' PropertyChanged though the text is unchanged. Reassigning the same instance or
                ' an identical interned literal raises nothing.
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
        Public Property NrPostos() As System.Nullable(Of Long)
            Get
                Return Me.NrPostosField
            End Get
            Set
                ' Compared by value: setting 5 over a stored 5 is skipped, while setting Nothing
                ' over 5 fires because HasValue differs.
                If (Me.NrPostosField.Equals(value) <> true) Then
                    Me.NrPostosField = value
                    ' The field is already updated when the event is raised. An exception thrown
                    ' by a handler propagates out of the setter, but the new value stays stored.
                    Me.RaisePropertyChanged("NrPostos")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
