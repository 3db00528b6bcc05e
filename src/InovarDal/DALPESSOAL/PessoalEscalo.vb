Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalEscaloes of the Pessoal database.</summary>
    Public Class PessoalEscalo
        Inherits ActiveRecord(Of PessoalEscalo)

        ''' <summary>
        ''' The table name is PessoalEscaloes while the class is PessoalEscalo; this string is what
        ''' maps to the database. The key fills the third and fourth positions, followed by
        ''' IDFuncionario, DataAlteracao and DataPrevista in the order of the Columns constants.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalEscaloes", "Pk_PessoalEscaloes", "Pk_PessoalEscaloes", "IDFuncionario", "DataAlteracao", "DataPrevista")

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
        ''' Loads the row whose Pk_PessoalEscaloes equals key.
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

        Public NotInheritable Class Columns
            Public Const Pk_PessoalEscaloes As String = "Pk_PessoalEscaloes"
            Public Const IDFuncionario As String = "IDFuncionario"
            Public Const DataAlteracao As String = "DataAlteracao"
            Public Const DataPrevista As String = "DataPrevista"
        End Class

        ''' <summary>
        ''' Unlike several tables in this namespace, the key is exposed here as a typed Integer.
        ''' </summary>
        Public Property Pk_PessoalEscaloes As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalEscaloes)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalEscaloes, value)
            End Set
        End Property

        ''' <summary>
        ''' Plain Integer with no HasValue companion.
        ''' </summary>
        Public Property IDFuncionario As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.IDFuncionario)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.IDFuncionario, value)
            End Set
        End Property

        ''' <summary>
        ''' A Date has no null state, so check DataAlteracaoHasValue before trusting this value.
        ''' </summary>
        Public Property DataAlteracao As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DataAlteracao)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataAlteracao, value)
            End Set
        End Property

        ''' <summary>
        ''' Negates IsNull to report whether DataAlteracao is set. The setter passes the flag to
        ''' SetHasValue, so the column can be marked unset without choosing a placeholder date.
        ''' </summary>
        Public Property DataAlteracaoHasValue As Boolean
            Get
                Return Not IsNull(Columns.DataAlteracao)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.DataAlteracao, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as DataAlteracao: read DataPrevistaHasValue first when an absent date
        ''' matters.
        ''' </summary>
        Public Property DataPrevista As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DataPrevista)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataPrevista, value)
            End Set
        End Property

        ''' <summary>
        ''' Null check and set-or-unset switch for DataPrevista, mirroring DataAlteracaoHasValue.
        ''' </summary>
        Public Property DataPrevistaHasValue As Boolean
            Get
                Return Not IsNull(Columns.DataPrevista)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.DataPrevista, value)
            End Set
        End Property

    End Class

End Namespace
