' Holds a personal document's metadata along with the recipient's NIF and a numeric type. The Id
' is fixed by the constructor, and the extension is read from the Url.
Imports System.Runtime.CompilerServices

Public Class DocumentoPrivado
    Private _Id As Integer

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Me.Id = id
    End Sub

    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Private Set(value As Integer)
            _Id = value
        End Set
    End Property

    Public Property Emissor As String
    Public Property DataSubmissao As Date
    Public Property Titulo As String
    Public Property Url As String
    Public Property NifDestinatario As Integer
    Public Property Tipo As Integer

    Public ReadOnly Property ExtensaoFicheiro As String
        Get
            ' The text after the last dot is returned. For example, "x/rel.docx" gives "docx",
            ' while a Url with no dot is returned unchanged.
            Dim s As String() = Split(Url, ".")
            Return Array.FindLast(Of String)(s, Function() True)
        End Get
    End Property

End Class
