Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Me_Distrito of the Pessoal database.</summary>
    Public Class Me_Distrito
        Inherits ActiveRecord(Of Me_Distrito)

        ''' <summary>
        ''' Shared description of Me_Distrito: the key Pk_MEDistrito is given twice, then the single
        ''' Distrito column.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Me_Distrito", "Pk_MEDistrito", "Pk_MEDistrito", "Distrito")

        ''' <summary>
        ''' Returns the shared Schema used by every instance.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Empty record with no database read.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads the row whose Pk_MEDistrito equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads a row matched on columnName; use a Columns constant.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        Public NotInheritable Class Columns
            Public Const Pk_MEDistrito As String = "Pk_MEDistrito"
            Public Const Distrito As String = "Distrito"
        End Class

        ''' <summary>
        ''' Only data column. The key is reached through Columns.Pk_MEDistrito, not through a
        ''' property.
        ''' </summary>
        Public Property Distrito As String
            Get
                Return GetColumnValue(Of String)(Columns.Distrito)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Distrito, value)
            End Set
        End Property

    End Class

End Namespace
