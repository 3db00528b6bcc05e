Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalAvaliacaoDesempenho of the Pessoal database.</summary>
    Public Class PessoalAvaliacaoDesempenho
        Inherits ActiveRecord(Of PessoalAvaliacaoDesempenho)

        ''' <summary>
        ''' Shared description of PessoalAvaliacaoDesempenho listing only the key column
        ''' Pk_PessoalAvalDesempenho, given twice.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalAvaliacaoDesempenho", "Pk_PessoalAvalDesempenho", "Pk_PessoalAvalDesempenho")

        ''' <summary>
        ''' Returns the shared Schema for all instances.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Empty record; nothing is read.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads the row whose Pk_PessoalAvalDesempenho equals key.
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
            Public Const Pk_PessoalAvalDesempenho As String = "Pk_PessoalAvalDesempenho"
        End Class

        ''' <summary>
        ''' The key is exposed as a typed Integer and written through SetColumnValue like any
        ''' column.
        ''' </summary>
        Public Property Pk_PessoalAvalDesempenho As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalAvalDesempenho)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalAvalDesempenho, value)
            End Set
        End Property

    End Class

End Namespace
