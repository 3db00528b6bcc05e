Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalHabilitacoes of the Pessoal database.</summary>
    Public Class PessoalHabilitaco
        Inherits ActiveRecord(Of PessoalHabilitaco)

        ''' <summary>
        ''' The table name is PessoalHabilitacoes while the class is PessoalHabilitaco; this string
        ''' is what maps to the database. Only the key is listed, given twice.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalHabilitacoes", "Pk_PessoalHabilitacoes", "Pk_PessoalHabilitacoes")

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
        ''' Loads the row whose Pk_PessoalHabilitacoes equals key.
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
            Public Const Pk_PessoalHabilitacoes As String = "Pk_PessoalHabilitacoes"
        End Class

        ''' <summary>
        ''' The key is the only typed property, read and written by column name.
        ''' </summary>
        Public Property Pk_PessoalHabilitacoes As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalHabilitacoes)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalHabilitacoes, value)
            End Set
        End Property

    End Class

End Namespace
