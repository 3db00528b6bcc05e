' Defines a data contract for an error returned by the service: a numeric Codigo and a Mensagem
' text, under a different namespace from the response data models. Setters raise PropertyChanged
' only on a real change. Unrecognised elements are held in ExtensionData so they survive
' re-serialization.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization
Imports System.ComponentModel

Namespace SIOEWebService
    <Serializable()>
    <DebuggerStepThrough()>
    <GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="SIOEServiceError", [Namespace]:="https://sioe.dgaep.gov.pt")>
    Public Class SIOEServiceError
        Implements IExtensibleDataObject, INotifyPropertyChanged

        ''' <summary>
        ''' Kept out of binary serialization; the data contract serializer uses the ExtensionData
        ''' property instead.
        ''' </summary>
        <NonSerialized()>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' With OptionalField, binary deserialization leaves Codigo at 0 when the stream omits it.
        ''' </summary>
        <OptionalField()>
        Private CodigoField As Integer

        <OptionalField()>
        Private MensagemField As String

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <DataMember()>
        Public Property Codigo() As Integer
            Get
                Return Me.CodigoField
            End Get
            Set
                ' Integer compared by value: setting 5 over 5 raises nothing.
                If (Me.CodigoField.Equals(value) <> True) Then
                    Me.CodigoField = value
                    Me.RaisePropertyChanged("Codigo")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property Mensagem() As String
            Get
                Return Me.MensagemField
            End Get
            Set
                ' Compared by reference, so an equal message in a new string instance still raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.MensagemField, value) <> True) Then
                    Me.MensagemField = value
                    Me.RaisePropertyChanged("Mensagem")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
