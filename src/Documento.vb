' Holds a school document's metadata, including its number, issuer, submission date, title, Url
' and category. The Id is set only through a constructor. The file extension is taken from the
' Url.
Imports System.Runtime.CompilerServices

Public Class Documento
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

    Public Property Numero As Integer
    Public Property Emissor As String
    Public Property DataSubmissao As Date
    Public Property Titulo As String
    Public Property Url As String
    Public Property Categoria As Categoria

    Public ReadOnly Property ExtensaoFicheiro As String
        Get
            ' The always-true predicate makes FindLast return the last segment. For example,
            ' "docs/a.pdf" gives "pdf", and a Url without a dot gives the whole Url.
            Dim s As String() = Split(Url, ".")
            Return Array.FindLast(Of String)(s, Function() True)
        End Get
    End Property

End Class
