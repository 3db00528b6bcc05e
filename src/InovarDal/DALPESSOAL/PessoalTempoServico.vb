Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalTempoServico of the Pessoal database.</summary>
    Public Class PessoalTempoServico
        Inherits ActiveRecord(Of PessoalTempoServico)

        ''' <summary>
        ''' Shared description of PessoalTempoServico. The key PK_PessoalTempoServico fills the
        ''' third and fourth positions, followed by AnoDescricao, DataInicio and DataFim in the
        ''' order of the Columns constants.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalTempoServico", "PK_PessoalTempoServico", "PK_PessoalTempoServico", "AnoDescricao", "DataInicio", "DataFim")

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
        ''' Loads the row whose PK_PessoalTempoServico equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads a row matched on columnName; pass a Columns constant.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Names must match Schema. The key has no typed property and is reached only by this name.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const PK_PessoalTempoServico As String = "PK_PessoalTempoServico"
            Public Const AnoDescricao As String = "AnoDescricao"
            Public Const DataInicio As String = "DataInicio"
            Public Const DataFim As String = "DataFim"
        End Class

        ''' <summary>
        ''' AnoDescricao is a String, not a number, so it is stored as given.
        ''' </summary>
        Public Property AnoDescricao As String
            Get
                Return GetColumnValue(Of String)(Columns.AnoDescricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.AnoDescricao, value)
            End Set
        End Property

        ''' <summary>
        ''' DataInicio has no HasValue companion, so an unset start date cannot be told apart
        ''' through this class.
        ''' </summary>
        Public Property DataInicio As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DataInicio)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataInicio, value)
            End Set
        End Property

        ''' <summary>
        ''' A Date has no null state, so check DataFimHasValue before using this value as an end
        ''' date.
        ''' </summary>
        Public Property DataFim As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DataFim)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataFim, value)
            End Set
        End Property

        ''' <summary>
        ''' Negates IsNull to report whether DataFim is set. The setter passes the flag to
        ''' SetHasValue, letting callers clear the end date without inventing a placeholder.
        ''' </summary>
        Public Property DataFimHasValue As Boolean
            Get
                Return Not IsNull(Columns.DataFim)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.DataFim, value)
            End Set
        End Property

    End Class

End Namespace
