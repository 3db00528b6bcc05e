Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table TabelaAvaliacaoDesempenho of the Pessoal database.</summary>
    Public Class TabelaAvaliacaoDesempenho
        Inherits ActiveRecord(Of TabelaAvaliacaoDesempenho)

        ''' <summary>
        ''' Shared by all instances through GetSchema; it ties the class to the table
        ''' TabelaAvaliacaoDesempenho of the Pessoal database.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "TabelaAvaliacaoDesempenho", "PK_TabelaAvaliacaoDesempenho", "PK_TabelaAvaliacaoDesempenho", "Nota")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads by primary key through the inherited LoadByKey.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads the row where columnName equals value; use the Columns constants so the name
        ''' matches the schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        Public NotInheritable Class Columns
            Public Const PK_TabelaAvaliacaoDesempenho As String = "PK_TabelaAvaliacaoDesempenho"
            Public Const Nota As String = "Nota"
        End Class

        ''' <summary>
        ''' Typed as String, so any conversion of the grade to a number is left to the caller; get
        ''' and set both go through the inherited column store.
        ''' </summary>
        Public Property Nota As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nota, value)
            End Set
        End Property

    End Class

End Namespace
