Imports SubSonic

Namespace Global.InovarDal.DALIDENT

    ''' <summary>A row of the table Professor of the Ident database.</summary>
    Public Class Professor
        Inherits ActiveRecord(Of Professor)

        ''' <summary>
        ''' Maps rows of the Professor table of the Ident database as a SubSonic ActiveRecord. It
        ''' shares one schema and offers constructors for a new row, a key or a column value. It
        ''' exposes the name as a property.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Ident", "Professor", "Pk_Professor", "Pk_Professor", "Nome")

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

        ''' <summary>
        ''' These constants must match the names given to Schema, because lookups and the Nome
        ''' property go through them.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_Professor As String = "Pk_Professor"
            Public Const Nome As String = "Nome"
        End Class

        ''' <summary>
        ''' Resolves the key column from the shared Schema by its constant.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorColumn As TableSchema.TableColumn
            Get
                Return Schema.GetColumn(Columns.Pk_Professor)
            End Get
        End Property

        Public Property Nome As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

    End Class

End Namespace
