Imports SubSonic

Namespace Global.InovarDal.DALIMAGENS

    ''' <summary>A row of the table DocumentosPessoal of the Imagens database.</summary>
    Public Class DocumentosPessoal
        Inherits ActiveRecord(Of DocumentosPessoal)

        ''' <summary>
        ''' Maps rows of DocumentosPessoal in the Imagens database as a SubSonic ActiveRecord. Its
        ''' schema lists only the key column, so the key property is all it reads or writes.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Imagens", "DocumentosPessoal", "Pk_DocumentoPessoal", "Pk_DocumentoPessoal")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        Public NotInheritable Class Columns
            Public Const Pk_DocumentoPessoal As String = "Pk_DocumentoPessoal"
        End Class

        ''' <summary>
        ''' The key is settable, so a caller can give a new row its key before it is stored.
        ''' </summary>
        Public Property Pk_DocumentoPessoal As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoPessoal)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_DocumentoPessoal, value)
            End Set
        End Property

    End Class

End Namespace
