Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Orgao of the Pessoal database.</summary>
    Public Class Orgao
        Inherits ActiveRecord(Of Orgao)

        ''' <summary>
        ''' Shared description of Orgao: the key Pk_Orgao is given twice, then the single Nome_Orgao
        ''' column.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Orgao", "Pk_Orgao", "Pk_Orgao", "Nome_Orgao")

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
        ''' Loads the row whose Pk_Orgao equals key.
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
            Public Const Pk_Orgao As String = "Pk_Orgao"
            Public Const Nome_Orgao As String = "Nome_Orgao"
        End Class

        ''' <summary>
        ''' Only data column. The key has no typed property and is addressed through
        ''' Columns.Pk_Orgao.
        ''' </summary>
        Public Property Nome_Orgao As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome_Orgao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nome_Orgao, value)
            End Set
        End Property

    End Class

End Namespace
