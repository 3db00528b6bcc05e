' Defines a data contract for a reference period: opening and closing dates, a reference-date
' string, description, state and an exceptional flag. Each setter stores a value only when it
' differs from the current one, then calls RaisePropertyChanged. Because of this, listeners get
' one PropertyChanged notification per actual change and none for a repeated assignment. Members
' the serializer does not recognise are kept through ExtensionData, so reading and re-writing an
' instance preserves them.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization
Imports System.ComponentModel

Namespace SIOEWebService
    <Serializable()>
    <DebuggerStepThrough()>
    <GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="PeriodoReferencia", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class PeriodoReferencia
        Implements IExtensibleDataObject, INotifyPropertyChanged

        ''' <summary>
        ''' Excluded from binary serialization under the Serializable attribute. The data contract
        ''' serializer reaches this value through the IExtensibleDataObject.ExtensionData property.
        ''' </summary>
        <NonSerialized()>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when a stream lacks this field,
        ''' leaving the default Date value.
        ''' </summary>
        <OptionalField()>
        Private DataAberturaField As Date

        <OptionalField()>
        Private DataEncerramentoField As Date

        <OptionalField()>
        Private DataReferenciaField As String

        <OptionalField()>
        Private DescricaoField As String

        <OptionalField()>
        Private EstadoField As String

        <OptionalField()>
        Private ExcecionalField As Boolean

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' DataMember with no name serializes the property under its own name, DataAbertura, in the
        ''' contract namespace above.
        ''' </summary>
        <DataMember()>
        Public Property DataAbertura() As Date
            Get
                Return Me.DataAberturaField
            End Get
            Set
                ' Dates compare by value, so assigning the same instant again raises no event.
                If (Me.DataAberturaField.Equals(value) <> True) Then
                    Me.DataAberturaField = value
                    Me.RaisePropertyChanged("DataAbertura")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property DataEncerramento() As Date
            Get
                Return Me.DataEncerramentoField
            End Get
            Set
                If (Me.DataEncerramentoField.Equals(value) <> True) Then
                    Me.DataEncerramentoField = value
                    Me.RaisePropertyChanged("DataEncerramento")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                ' Strings compare by reference here, not by content. Assigning an equal but
                ' separate string instance still stores it and raises PropertyChanged, while
                ' Nothing replacing Nothing does not.
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> True) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property Descricao() As String
            Get
                Return Me.DescricaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescricaoField, value) <> True) Then
                    Me.DescricaoField = value
                    Me.RaisePropertyChanged("Descricao")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property Estado() As String
            Get
                Return Me.EstadoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstadoField, value) <> True) Then
                    Me.EstadoField = value
                    Me.RaisePropertyChanged("Estado")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property Excecional() As Boolean
            Get
                Return Me.ExcecionalField
            End Get
            Set
                ' Boolean compares by value, so only a true/false flip notifies listeners.
                If (Me.ExcecionalField.Equals(value) <> True) Then
                    Me.ExcecionalField = value
                    Me.RaisePropertyChanged("Excecional")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Shared by every setter. RaiseEvent does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
