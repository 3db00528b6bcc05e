Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Dre of the Pessoal database.</summary>
    Public Class Dre
        Inherits ActiveRecord(Of Dre)

        ''' <summary>
        ''' The arguments name the database and the table Dre, then the key Pk_Dre twice, then its
        ''' single data column "Dre".
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Dre", "Pk_Dre", "Pk_Dre", "Dre")

        ''' <summary>
        ''' The shared Schema is returned so that all Dre records use one table definition.
        ''' </summary>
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
            Public Const Pk_Dre As String = "Pk_Dre"
            ''' <summary>
            ''' DreX holds the column name "Dre".
            ''' </summary>
            Public Const DreX As String = "Dre"
        End Class

        ''' <summary>
        ''' The DreX property reads and writes the column "Dre".
        ''' </summary>
        Public Property DreX As String
            Get
                Return GetColumnValue(Of String)(Columns.DreX)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DreX, value)
            End Set
        End Property

    End Class

End Namespace
