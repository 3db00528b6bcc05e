''' <summary>
''' Holds one category's name, its numeric key and the key of its parent category, where a parent
''' key of 0 makes it a root for the manager. Id can only be set through the constructors that take
''' it. Constructors without an id leave it at 0.
''' </summary>
Public Class Categoria
    Private _Id As Integer

    Public Property Designacao As String

    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Private Set(value As Integer)
            _Id = value
        End Set
    End Property

    Public Property IdSuperCategory As Integer

    Public Sub New()

    End Sub

    Public Sub New(ByVal designacao As String)
        Me.Designacao = designacao
    End Sub

    Public Sub New(ByVal id As Integer, ByVal designacao As String)
        Me.Id = id
        Me.Designacao = designacao
    End Sub

    Public Sub New(ByVal designacao As String, ByVal idSuperCategoria As Integer)
        Me.Designacao = designacao
        Me.IdSuperCategory = idSuperCategoria
    End Sub

    Public Sub New(ByVal id As Integer, ByVal designacao As String, ByVal idSuperCategoria As Integer)
        Me.Id = id
        Me.Designacao = designacao
        Me.IdSuperCategory = idSuperCategoria
    End Sub
End Class
