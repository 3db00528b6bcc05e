' Defines a search response that adds an array of SaidaTrabalhador entries to the members
' inherited from SIOEResponse. The setter notifies through the RaisePropertyChanged it inherits.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace SIOEWebService
    <Serializable()>
    <DebuggerStepThrough()>
    <GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="SearchSaidaTrabalhadorResponse", [Namespace]:="https://sioe.dgaep.gov.pt")>
    Public Class SearchSaidaTrabalhadorResponse
        Inherits SIOEResponse

        <OptionalField()>
        Private SaidasTrabalhadoresField() As SaidaTrabalhador

        <DataMember>
        Public Property SaidasTrabalhadores() As SaidaTrabalhador()
            Get
                Return Me.SaidasTrabalhadoresField
            End Get
            Set
                ' The array is compared by reference: assigning a new array notifies, but changing
                ' elements inside the current array does not.
                If (Object.ReferenceEquals(Me.SaidasTrabalhadoresField, value) <> True) Then
                    Me.SaidasTrabalhadoresField = value
                    Me.RaisePropertyChanged("SaidasTrabalhadores")
                End If
            End Set
        End Property
    End Class
End Namespace
