' Defines six data-contract classes that the DataContractSerializer maps to and from XML elements
' in one shared namespace, each holding a few date, string, numeric or boolean values. None of the
' classes references another, so each can be built, sent or read on its own. Each class keeps
' incoming elements it does not recognise in ExtensionData, so reading and then writing an object
' does not drop them. Each property setter raises PropertyChanged only when the stored value
' changes. Elements are written in each member's Order, with members that have no Order written
' first, and a member marked IsRequired must be present on read or deserialization fails.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization

Namespace SIOEWebService
    
    ''' <summary>
    ''' Stores years and months as strings and a nullable date. Nothing here parses or checks that
    ''' the strings are numeric, so any text, including Nothing, is stored and sent as it is. All
    ''' three members are IsRequired, so an incoming element lacking any of them fails to
    ''' deserialize. DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Seniority", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class Seniority
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements from incoming XML that match no data member, so they are written back on
        ''' the next serialization. NonSerialized keeps this field out of the binary formatter
        ''' stream that SerializableAttribute enables.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private seniorityYearsField As String
        
        Private seniorityMonthsField As String
        
        ''' <summary>
        ''' Nullable, so a nil element can be read. IsRequired still demands that the element
        ''' appear, but it may carry no value.
        ''' </summary>
        Private seniorityDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The serializer assigns this while reading and reads it back while writing; the setter
        ''' stores whatever it is given without a change check or event.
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
        ''' No Order is given, so this member takes the default and is written before the Order 1
        ''' and Order 2 members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property seniorityYears() As String
            Get
                Return Me.seniorityYearsField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning an equal string
                ' held in a different instance still counts as a change and raises
                ' PropertyChanged, while assigning the very same instance does nothing.
                If (Object.ReferenceEquals(Me.seniorityYearsField, value) <> true) Then
                    Me.seniorityYearsField = value
                    ' Raised after the field is stored, so a handler that reads seniorityYears
                    ' already sees the new value.
                    Me.RaisePropertyChanged("seniorityYears")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property seniorityMonths() As String
            Get
                Return Me.seniorityMonthsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.seniorityMonthsField, value) <> true) Then
                    Me.seniorityMonthsField = value
                    Me.RaisePropertyChanged("seniorityMonths")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 makes this the last of the three elements written. Because EmitDefaultValue
        ''' keeps its default, a Nothing value is written as a nil element rather than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property seniorityDate() As System.Nullable(Of Date)
            Get
                Return Me.seniorityDateField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and compares dates by value.
                ' So Nothing to Nothing is silent, while Nothing to a date, or one date to a
                ' different one, raises the event.
                If (Me.seniorityDateField.Equals(value) <> true) Then
                    Me.seniorityDateField = value
                    Me.RaisePropertyChanged("seniorityDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by every setter in the class. No subscriber is needed, because RaiseEvent does
        ''' nothing when the event has no handlers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so subclasses can raise the event for their own properties. The name passed
        ''' in is not checked against any real property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' DataInicioSituacao and SituacaoProfissao are required on read, while DataFimSituacao and
    ''' TipoContrato may be absent. The OptionalField marks on the backing fields of the two
    ''' optional members give the binary formatter the same tolerance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SituacaoEntidadeOrigem", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class SituacaoEntidadeOrigem
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DataInicioSituacaoField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' OptionalField lets a binary stream written without this field still deserialize, leaving
        ''' the value Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataFimSituacaoField As System.Nullable(Of Date)
        
        Private SituacaoProfissaoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoContratoField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired matters on reading: an incoming element without DataInicioSituacao throws,
        ''' but a nil value is accepted because the type is nullable.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataInicioSituacao() As System.Nullable(Of Date)
            Get
                Return Me.DataInicioSituacaoField
            End Get
            Set
                If (Me.DataInicioSituacaoField.Equals(value) <> true) Then
                    Me.DataInicioSituacaoField = value
                    Me.RaisePropertyChanged("DataInicioSituacao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Not required, so a missing element leaves the property Nothing. A Nothing value is still
        ''' written as a nil element, because EmitDefaultValue is left on.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property DataFimSituacao() As System.Nullable(Of Date)
            Get
                Return Me.DataFimSituacaoField
            End Get
            Set
                If (Me.DataFimSituacaoField.Equals(value) <> true) Then
                    Me.DataFimSituacaoField = value
                    Me.RaisePropertyChanged("DataFimSituacao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required text in the third position. If it is Nothing, it is sent as nil rather than
        ''' omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property SituacaoProfissao() As String
            Get
                Return Me.SituacaoProfissaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SituacaoProfissaoField, value) <> true) Then
                    Me.SituacaoProfissaoField = value
                    Me.RaisePropertyChanged("SituacaoProfissao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property TipoContrato() As String
            Get
                Return Me.TipoContratoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoContratoField, value) <> true) Then
                    Me.TipoContratoField = value
                    Me.RaisePropertyChanged("TipoContrato")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Only DataInicio is required. Cargo, Carreira, Categoria and RemuneracaoBaseCategoria may be
    ''' missing on read, and their backing fields are marked OptionalField to match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CategoriaProfissionalOrigem", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class CategoriaProfissionalOrigem
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DataInicioField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CargoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        ''' <summary>
        ''' A plain Double, so an absent element leaves 0.0, which cannot be told apart from a real
        ''' zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemuneracaoBaseCategoriaField As Double
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataInicio() As System.Nullable(Of Date)
            Get
                Return Me.DataInicioField
            End Get
            Set
                If (Me.DataInicioField.Equals(value) <> true) Then
                    Me.DataInicioField = value
                    Me.RaisePropertyChanged("DataInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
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
        ''' Order 4 puts this member last. The written sequence is DataInicio, Cargo, Carreira,
        ''' Categoria, then RemuneracaoBaseCategoria.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property RemuneracaoBaseCategoria() As Double
            Get
                Return Me.RemuneracaoBaseCategoriaField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises the
                ' event only once. Likewise, setting 1.5 and then 1.5 again raises nothing the
                ' second time.
                If (Me.RemuneracaoBaseCategoriaField.Equals(value) <> true) Then
                    Me.RemuneracaoBaseCategoriaField = value
                    Me.RaisePropertyChanged("RemuneracaoBaseCategoria")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike Seniority, years and months are Integers here. Incoming text that is not a valid
    ''' integer therefore fails deserialization instead of being stored. Only DataAtualizacao is
    ''' required.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AntiguidadeCarreiraOrigem", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class AntiguidadeCarreiraOrigem
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Anos and Meses default to 0 and are always written, since EmitDefaultValue is left on. A
        ''' missing element on read leaves the value at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnosField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MesesField As Integer
        
        ''' <summary>
        ''' A non-nullable Date, so if it is never set it holds Date.MinValue, and that value is
        ''' still serialized.
        ''' </summary>
        Private DataAtualizacaoField As Date
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Neither Anos nor Meses has an Order, so both are written first in alphabetical order:
        ''' Anos, then Meses, then DataAtualizacao at Order 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Anos() As Integer
            Get
                Return Me.AnosField
            End Get
            Set
                ' Integer Equals compares by value. Setting 3 when the field already holds 3 is
                ' silent, while setting 4 raises PropertyChanged.
                If (Me.AnosField.Equals(value) <> true) Then
                    Me.AnosField = value
                    Me.RaisePropertyChanged("Anos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Meses() As Integer
            Get
                Return Me.MesesField
            End Get
            Set
                If (Me.MesesField.Equals(value) <> true) Then
                    Me.MesesField = value
                    Me.RaisePropertyChanged("Meses")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 with no member at Order 1 is allowed, because only the relative order of the
        ''' numbers matters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property DataAtualizacao() As Date
            Get
                Return Me.DataAtualizacaoField
            End Get
            Set
                ' Date.Equals compares ticks only. Two values with the same ticks but a different
                ' Kind count as equal, so the assignment is skipped and no event is raised.
                If (Me.DataAtualizacaoField.Equals(value) <> true) Then
                    Me.DataAtualizacaoField = value
                    Me.RaisePropertyChanged("DataAtualizacao")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Only ProfissaoCPP is required on read. IRCT, AplicabilidadeIRCT and remoteWorkRegime may be
    ''' absent, and their backing fields carry OptionalField for the binary formatter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SituacaoProfissionalExercicioFuncoes", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class SituacaoProfissionalExercicioFuncoes
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IRCTField As String
        
        ''' <summary>
        ''' A missing element leaves this False, so after deserialization an absent value and an
        ''' explicit false look the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AplicabilidadeIRCTField As Boolean
        
        Private ProfissaoCPPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private remoteWorkRegimeField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the default order, so IRCT is written first, ahead of AplicabilidadeIRCT at 1,
        ''' ProfissaoCPP at 2 and remoteWorkRegime at 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IRCT() As String
            Get
                Return Me.IRCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IRCTField, value) <> true) Then
                    Me.IRCTField = value
                    Me.RaisePropertyChanged("IRCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property AplicabilidadeIRCT() As Boolean
            Get
                Return Me.AplicabilidadeIRCTField
            End Get
            Set
                ' Only a flip between True and False raises PropertyChanged; assigning the current
                ' value does nothing.
                If (Me.AplicabilidadeIRCTField.Equals(value) <> true) Then
                    Me.AplicabilidadeIRCTField = value
                    Me.RaisePropertyChanged("AplicabilidadeIRCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property ProfissaoCPP() As String
            Get
                Return Me.ProfissaoCPPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProfissaoCPPField, value) <> true) Then
                    Me.ProfissaoCPPField = value
                    Me.RaisePropertyChanged("ProfissaoCPP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property remoteWorkRegime() As String
            Get
                Return Me.remoteWorkRegimeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.remoteWorkRegimeField, value) <> true) Then
                    Me.remoteWorkRegimeField = value
                    Me.RaisePropertyChanged("remoteWorkRegime")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike CategoriaProfissionalOrigem, DataInicio here is a non-nullable Date, and Cargo and
    ''' Carreira are also required. An incoming element must carry DataInicio, Cargo and Carreira,
    ''' and only Categoria may be missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CategoriaProfissionalExercicioFuncoes", [Namespace]:="https://sioe.dgaep.gov.pt")>  _
    Public Class CategoriaProfissionalExercicioFuncoes
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Non-nullable. A missing element fails on read, and an instance whose DataInicio was
        ''' never set sends Date.MinValue.
        ''' </summary>
        Private DataInicioField As Date
        
        ''' <summary>
        ''' Required, yet as a String it may still be Nothing. In that case it is written as a nil
        ''' element, and an incoming nil is accepted.
        ''' </summary>
        Private CargoField As String
        
        Private CarreiraField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required and given no Order, so it leads the written sequence ahead of Cargo at 1,
        ''' Carreira at 2 and Categoria at 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataInicio() As Date
            Get
                Return Me.DataInicioField
            End Get
            Set
                If (Me.DataInicioField.Equals(value) <> true) Then
                    Me.DataInicioField = value
                    Me.RaisePropertyChanged("DataInicio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property Categoria() As String
            Get
                Return Me.CategoriaField
            End Get
            Set
                ' Uses the same reference comparison as the other string setters. Assigning a
                ' distinct string instance with the same text still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.CategoriaField, value) <> true) Then
                    Me.CategoriaField = value
                    Me.RaisePropertyChanged("Categoria")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds a new PropertyChangedEventArgs on each call. Handlers run synchronously on the
        ''' caller's thread before the setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
