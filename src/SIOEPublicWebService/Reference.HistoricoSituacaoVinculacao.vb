' Defines the data-contract classes used to exchange history records and legislation entries with
' a web service through WCF's DataContractSerializer, which maps each class to XML by its contract
' Name and Namespace. Five of the classes share one shape: a Valor of a given type plus the
' nullable dates DtInicio and DtFim that bound it. Legislacao holds string fields plus one
' nullable publication date. Every class keeps unknown incoming elements in ExtensionData so they
' survive a read-then-write round trip. Every property setter raises PropertyChanged only when its
' check finds the new value different from the stored one.
Option Strict Off
Option Explicit On


Namespace SIOEPublicWebService
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
	 System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfOrigembCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Res"& _ 
	"ponse"),  _
	 System.SerializableAttribute()>  _
	Partial Public Class CampoHistoricoOfOrigembCEzT6sd
		Inherits Object
		Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' The DataContract Name and Namespace above must match the service's XML exactly, or
		''' deserialization fails to map elements to this class. The field is excluded from classic
		''' runtime serialization, which the Serializable attribute enables, because
		''' ExtensionDataObject is only meaningful to the data-contract serializer.
		''' </summary>
		<System.NonSerializedAttribute()>  _
		Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
		
		''' <summary>
		''' OptionalField lets a binary stream written without this field still deserialize, leaving
		''' the field at its default value, here Nothing.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtFimField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtInicioField As System.Nullable(Of Date)
		
		''' <summary>
		''' Valor is the recorded value itself, and DtInicio and DtFim bound the period it applies
		''' to; any of the three can be missing after deserialization.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private ValorField As Origem
		
		''' <summary>
		''' Browsable(false) hides this property from designer property grids. The serializer fills
		''' it with elements it could not map and writes them back on serialization; the setter
		''' stores without raising PropertyChanged.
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
		''' DataMember without a Name uses the property name as the XML element name, and with no
		''' Order the serializer writes members alphabetically, so renaming a property changes both
		''' the element name and its position in the XML.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property DtFim() As System.Nullable(Of Date)
			Get
				Return Me.DtFimField
			End Get
			Set
				' Nullable equality treats two missing values as equal and compares dates by value
				' otherwise: with DtFim Nothing, assigning Nothing raises nothing; assigning a
				' date raises once, and assigning the same date again raises nothing.
				If (Me.DtFimField.Equals(value) <> true) Then
					Me.DtFimField = value
					' The field is written before the event is raised, so handlers that read DtFim
					' already see the new value.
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
		Public Property Valor() As Origem
			Get
				Return Me.ValorField
			End Get
			Set
				' ReferenceEquals compares identity, not content: assigning the object already
				' held raises nothing, while a distinct object with equal content still replaces
				' the field and raises the event.
				If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
					Me.ValorField = value
					Me.RaisePropertyChanged("Valor")
				End If
			End Set
		End Property
		
		''' <summary>
		''' Raised by each setter with the exact property name as a string, so binding clients that
		''' look properties up by name depend on those literals matching the property names.
		''' </summary>
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			' RaiseEvent does nothing when no handler is attached, so setters work without any
			' subscriber.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
	 System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfPlanoIgualdadebCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Res"& _ 
	"ponse"),  _
	 System.SerializableAttribute()>  _
	Partial Public Class CampoHistoricoOfPlanoIgualdadebCEzT6sd
		Inherits Object
		Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' Same layout and change rules as the Origem variant above; only the contract Name and the
		''' type of Valor differ, so a change to one of these history classes usually has to be
		''' repeated in the others.
		''' </summary>
		<System.NonSerializedAttribute()>  _
		Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtFimField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtInicioField As System.Nullable(Of Date)
		
		''' <summary>
		''' Holds the PlanoIgualdade value for the dated period given by DtInicio and DtFim.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private ValorField As PlanoIgualdade
		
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
				' Missing-equals-missing, so clearing an already cleared end date raises no event;
				' a first assignment from Nothing to a date raises once.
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
		Public Property Valor() As PlanoIgualdade
			Get
				Return Me.ValorField
			End Get
			Set
				' Identity check: reassigning the held PlanoIgualdade instance is silent, and any
				' other instance, even one with equal content, raises PropertyChanged for Valor.
				If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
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
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
	 System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfRecursosHumanosbCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Res"& _ 
	"ponse"),  _
	 System.SerializableAttribute()>  _
	Partial Public Class CampoHistoricoOfRecursosHumanosbCEzT6sd
		Inherits Object
		Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' Third history class with the same members; Valor here is of type RecursosHumanos, and
		''' the contract Name must stay as written to match the service.
		''' </summary>
		<System.NonSerializedAttribute()>  _
		Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtFimField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtInicioField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private ValorField As RecursosHumanos
		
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
				' The check uses nullable equality, so a repeated identical date or a repeated
				' Nothing leaves the field and listeners untouched.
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
		Public Property Valor() As RecursosHumanos
			Get
				Return Me.ValorField
			End Get
			Set
				' A different RecursosHumanos instance always raises the event, even when it
				' carries the same data as the stored one.
				If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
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
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
	 System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfSituacaoAtividadebCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Res"& _ 
	"ponse"),  _
	 System.SerializableAttribute()>  _
	Partial Public Class CampoHistoricoOfSituacaoAtividadebCEzT6sd
		Inherits Object
		Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' Fourth history class, pairing a SituacaoAtividade value with its start and end dates;
		''' ExtensionData keeps unmapped elements so the record can be sent back without losing
		''' them.
		''' </summary>
		<System.NonSerializedAttribute()>  _
		Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtFimField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtInicioField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private ValorField As SituacaoAtividade
		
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
				' Same rule as the other DtFim setters: only a real change of value, or a change
				' between Nothing and a date, raises PropertyChanged.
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
		Public Property Valor() As SituacaoAtividade
			Get
				Return Me.ValorField
			End Get
			Set
				' Setting Valor to Nothing when it is already Nothing raises nothing, because
				' ReferenceEquals treats two Nothing references as the same.
				If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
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
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
	 System.Runtime.Serialization.DataContractAttribute(Name:="CampoHistoricoOfVinculacaobCEzT6sd", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Res"& _ 
	"ponse"),  _
	 System.SerializableAttribute()>  _
	Partial Public Class CampoHistoricoOfVinculacaobCEzT6sd
		Inherits Object
		Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' Fifth history class, with Valor of type Vinculacao; apart from that type and the
		''' contract Name it behaves exactly like the other four.
		''' </summary>
		<System.NonSerializedAttribute()>  _
		Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtFimField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtInicioField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private ValorField As Vinculacao
		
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
				' Example: if DtFim already holds a date and the same date arrives again, Equals
				' reports true and no event fires; if a later date arrives, the field updates and
				' one event fires.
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
		Public Property Valor() As Vinculacao
			Get
				Return Me.ValorField
			End Get
			Set
				' The identity test means a freshly deserialized Vinculacao always counts as a
				' change, since it is a new object.
				If (Object.ReferenceEquals(Me.ValorField, value) <> true) Then
					Me.ValorField = value
					Me.RaisePropertyChanged("Valor")
				End If
			End Set
		End Property
		
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			' The event sender is this instance, so a handler shared across several history
			' records can tell which one changed.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
	 System.Runtime.Serialization.DataContractAttribute(Name:="Legislacao", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Resp"& _ 
	"onse"),  _
	 System.SerializableAttribute()>  _
	Partial Public Class Legislacao
		Inherits Object
		Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' Describes a legislation entry: free-text and code strings plus one nullable publication
		''' date, all optional on the wire. The contract Namespace is split differently in the
		''' source, but the concatenated string is the same as in the history classes.
		''' </summary>
		<System.NonSerializedAttribute()>  _
		Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
		
		''' <summary>
		''' Every string field is optional, so any of them may be Nothing after deserialization when
		''' the service omits the element.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private AmbitoField As String
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private CodigoAmbitoField As String
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private CodigoTipoField As String
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DescricaoField As String
		
		''' <summary>
		''' The only non-string member; Nothing means the publication date was absent from the
		''' message.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private DtPublicacaoField As System.Nullable(Of Date)
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private NumeroField As String
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private TipoField As String
		
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private URLField As String
		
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
		Public Property Ambito() As String
			Get
				Return Me.AmbitoField
			End Get
			Set
				' String setters compare references, not text: a Nothing to Nothing assignment is
				' silent, an empty string replacing Nothing raises the event, and a separately
				' built string with the same text may also raise it.
				If (Object.ReferenceEquals(Me.AmbitoField, value) <> true) Then
					Me.AmbitoField = value
					Me.RaisePropertyChanged("Ambito")
				End If
			End Set
		End Property
		
		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property CodigoAmbito() As String
			Get
				Return Me.CodigoAmbitoField
			End Get
			Set
				If (Object.ReferenceEquals(Me.CodigoAmbitoField, value) <> true) Then
					Me.CodigoAmbitoField = value
					Me.RaisePropertyChanged("CodigoAmbito")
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
		Public Property DtPublicacao() As System.Nullable(Of Date)
			Get
				Return Me.DtPublicacaoField
			End Get
			Set
				' Nullable equality here, unlike the string properties, so the same date assigned
				' twice raises PropertyChanged only once.
				If (Me.DtPublicacaoField.Equals(value) <> true) Then
					Me.DtPublicacaoField = value
					Me.RaisePropertyChanged("DtPublicacao")
				End If
			End Set
		End Property
		
		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property Numero() As String
			Get
				Return Me.NumeroField
			End Get
			Set
				If (Object.ReferenceEquals(Me.NumeroField, value) <> true) Then
					Me.NumeroField = value
					Me.RaisePropertyChanged("Numero")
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
		Public Property URL() As String
			Get
				Return Me.URLField
			End Get
			Set
				' URL is stored as an unvalidated string; the setter only checks identity before
				' storing and notifying.
				If (Object.ReferenceEquals(Me.URLField, value) <> true) Then
					Me.URLField = value
					Me.RaisePropertyChanged("URL")
				End If
			End Set
		End Property
		
		''' <summary>
		''' Subscribers receive one notification per changed property, raised after the field
		''' assignment and named by the literals in the setters above.
		''' </summary>
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			' A new PropertyChangedEventArgs is built on each raise and passed to every attached
			' handler in turn.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
End Namespace
