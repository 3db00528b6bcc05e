Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalAulasObservadas of the Pessoal database.</summary>
    Public Class PessoalAulasObservada
        Inherits ActiveRecord(Of PessoalAulasObservada)

        ''' <summary>
        ''' The table name is the plural PessoalAulasObservadas while the class is singular; the
        ''' string here is what maps to the database. Only the key column is listed, given twice.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalAulasObservadas", "Pk_PessoalAulasObservada", "Pk_PessoalAulasObservada")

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
        ''' Loads the row whose Pk_PessoalAulasObservada equals key.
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
            Public Const Pk_PessoalAulasObservada As String = "Pk_PessoalAulasObservada"
        End Class

        ''' <summary>
        ''' Here the key is exposed as a typed Integer, and its setter writes through SetColumnValue
        ''' like any other column.
        ''' </summary>
        Public Property Pk_PessoalAulasObservada As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalAulasObservada)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalAulasObservada, value)
            End Set
        End Property

    End Class

End Namespace
