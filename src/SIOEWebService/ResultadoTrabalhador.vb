' Defines a data contract for one worker result in a service response. It holds entity code and
' designation, a state with its date, NIF, name and a new-worker flag. Each setter assigns and
' then raises PropertyChanged only when the incoming value differs from the stored one. Value-type
' members (DataEstado, NovoTrabalhador) are compared with Equals. String members are compared by
' reference, so an equal string held in a different instance still counts as a change.
' ExtensionData retains elements that the contract does not declare, carrying them through a
' deserialize-then-serialize round trip.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization
Imports System.ComponentModel

Namespace SIOEWebService
    <Serializable()>
    <DebuggerStepThrough()>
    <GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="ResultadoTrabalhador", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class ResultadoTrabalhador
        Implements IExtensibleDataObject, INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization. The data contract
        ''' serializer accesses it only through the ExtensionData property.
        ''' </summary>
        <NonSerialized()>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Each OptionalField here lets binary deserialization accept streams without that field,
        ''' leaving Nothing, False or the default Date.
        ''' </summary>
        <OptionalField()>
        Private CodigoSIOEEntidadeField As String

        <OptionalField()>
        Private DataEstadoField As Date

        <OptionalField()>
        Private DesignacaoEntidadeField As String

        <OptionalField()>
        Private EstadoField As String

        <OptionalField()>
        Private NIFField As String

        <OptionalField()>
        Private NomeField As String

        <OptionalField()>
        Private NovoTrabalhadorField As Boolean

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized under the property name, CodigoSIOEEntidade, in the response namespace
        ''' declared on the class.
        ''' </summary>
        <DataMember()>
        Public Property CodigoSIOEEntidade() As String
            Get
                Return Me.CodigoSIOEEntidadeField
            End Get
            Set
                ' Reference comparison: setting a distinct string with the same text still
                ' notifies. Setting the identical instance, or Nothing over Nothing, does not.
                If (Object.ReferenceEquals(Me.CodigoSIOEEntidadeField, value) <> True) Then
                    Me.CodigoSIOEEntidadeField = value
                    Me.RaisePropertyChanged("CodigoSIOEEntidade")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property DataEstado() As Date
            Get
                Return Me.DataEstadoField
            End Get
            Set
                ' Value comparison on Date; an unchanged timestamp produces no PropertyChanged.
                If (Me.DataEstadoField.Equals(value) <> True) Then
                    Me.DataEstadoField = value
                    Me.RaisePropertyChanged("DataEstado")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property DesignacaoEntidade() As String
            Get
                Return Me.DesignacaoEntidadeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DesignacaoEntidadeField, value) <> True) Then
                    Me.DesignacaoEntidadeField = value
                    Me.RaisePropertyChanged("DesignacaoEntidade")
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

        ''' <summary>
        ''' NIF is kept as a string, so the service's text form is preserved as received without
        ''' numeric conversion.
        ''' </summary>
        <DataMember()>
        Public Property NIF() As String
            Get
                Return Me.NIFField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NIFField, value) <> True) Then
                    Me.NIFField = value
                    Me.RaisePropertyChanged("NIF")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property Nome() As String
            Get
                Return Me.NomeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeField, value) <> True) Then
                    Me.NomeField = value
                    Me.RaisePropertyChanged("Nome")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property NovoTrabalhador() As Boolean
            Get
                Return Me.NovoTrabalhadorField
            End Get
            Set
                ' Notifies only when the flag actually flips between True and False.
                If (Me.NovoTrabalhadorField.Equals(value) <> True) Then
                    Me.NovoTrabalhadorField = value
                    Me.RaisePropertyChanged("NovoTrabalhador")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter funnels through here with its own property name. RaiseEvent is skipped
        ''' silently when no listener is subscribed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
