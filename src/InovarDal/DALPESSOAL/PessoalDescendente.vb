Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalDescendentes of the Pessoal database.</summary>
    Public Class PessoalDescendente
        Inherits ActiveRecord(Of PessoalDescendente)

        ''' <summary>
        ''' The table name is the plural PessoalDescendentes while the class is singular; this
        ''' string is what maps to the database. Only the key is listed, given twice.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalDescendentes", "Pk_PessoalDescendentes", "Pk_PessoalDescendentes")

        ''' <summary>
        ''' Returns the shared Schema for all instances.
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
        ''' Loads the row whose Pk_PessoalDescendentes equals key.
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
            Public Const Pk_PessoalDescendentes As String = "Pk_PessoalDescendentes"
        End Class

        ''' <summary>
        ''' The key is the only typed property, read and written by column name.
        ''' </summary>
        Public Property Pk_PessoalDescendentes As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalDescendentes)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalDescendentes, value)
            End Set
        End Property

    End Class

End Namespace
