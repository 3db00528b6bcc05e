Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalEstagio of the Pessoal database.</summary>
    Public Class PessoalEstagio
        Inherits ActiveRecord(Of PessoalEstagio)

        ''' <summary>
        ''' Shared description of PessoalEstagio listing only the key Pk_PessoalEstagio, given
        ''' twice.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalEstagio", "Pk_PessoalEstagio", "Pk_PessoalEstagio")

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
        ''' Loads the row whose Pk_PessoalEstagio equals key.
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
            Public Const Pk_PessoalEstagio As String = "Pk_PessoalEstagio"
        End Class

        ''' <summary>
        ''' The key is the only typed property, read and written by column name.
        ''' </summary>
        Public Property Pk_PessoalEstagio As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalEstagio)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalEstagio, value)
            End Set
        End Property

    End Class

End Namespace
