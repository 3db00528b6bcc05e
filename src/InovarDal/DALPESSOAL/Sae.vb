Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Sae of the Pessoal database.</summary>
    Public Class Sae
        Inherits ActiveRecord(Of Sae)

        ''' <summary>
        ''' GetSchema returns this one shared object, so every Sae instance reads and writes through
        ''' the same description of the table Sae in the Pessoal database.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Sae", "Pk_Sae", "Pk_Sae", "Nome_Sae")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Fills the record from the row whose primary key equals key, through the inherited
        ''' LoadByKey.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Fills the record from the row where columnName equals value; pass a name from Columns so
        ''' it matches the schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        Public NotInheritable Class Columns
            Public Const Pk_Sae As String = "Pk_Sae"
            Public Const Nome_Sae As String = "Nome_Sae"
        End Class

        ''' <summary>
        ''' Kept in the inherited column store rather than a field, so the value read is the one
        ''' loaded or last set.
        ''' </summary>
        Public Property Nome_Sae As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome_Sae)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nome_Sae, value)
            End Set
        End Property

    End Class

End Namespace
