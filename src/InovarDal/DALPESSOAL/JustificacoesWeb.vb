Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table JustificacoesWeb of the Pessoal database.</summary>
    Public Class JustificacoesWeb
        Inherits ActiveRecord(Of JustificacoesWeb)

        ''' <summary>
        ''' Shared description of JustificacoesWeb. The key Pk_JustificacaoWeb fills the third and
        ''' fourth positions, and the six data columns follow in the order of the Columns constants.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "JustificacoesWeb", "Pk_JustificacaoWeb", "Pk_JustificacaoWeb", "Id_FaltaFuncionario", "Convencao", "NumConvencao", "CedulaMedico", "CentroSaudeCodigo", "CentroSaudeDescricao")

        ''' <summary>
        ''' Hands the shared Schema to the inherited record machinery, so all instances describe one
        ''' table.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Empty record; nothing is read from the database.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads the row whose Pk_JustificacaoWeb equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads a row matched on columnName; use a Columns constant so the name matches Schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Names used by the properties; each must match a string in Schema. Pk_JustificacaoWeb has
        ''' no typed property, so the key is addressed only through this constant.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_JustificacaoWeb As String = "Pk_JustificacaoWeb"
            Public Const Id_FaltaFuncionario As String = "Id_FaltaFuncionario"
            Public Const Convencao As String = "Convencao"
            Public Const NumConvencao As String = "NumConvencao"
            Public Const CedulaMedico As String = "CedulaMedico"
            Public Const CentroSaudeCodigo As String = "CentroSaudeCodigo"
            Public Const CentroSaudeDescricao As String = "CentroSaudeDescricao"
        End Class

        ''' <summary>
        ''' Stored as a plain Integer through SetColumnValue, with no check on the value and no
        ''' HasValue companion.
        ''' </summary>
        Public Property Id_FaltaFuncionario As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_FaltaFuncionario)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_FaltaFuncionario, value)
            End Set
        End Property

        ''' <summary>
        ''' Convencao is an Integer, while NumConvencao below is a String; keep the two types in
        ''' mind when copying between them.
        ''' </summary>
        Public Property Convencao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Convencao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Convencao, value)
            End Set
        End Property

        ''' <summary>
        ''' NumConvencao, CedulaMedico, CentroSaudeCodigo and CentroSaudeDescricao are strings, so
        ''' values such as codes with leading zeros are kept exactly as given.
        ''' </summary>
        Public Property NumConvencao As String
            Get
                Return GetColumnValue(Of String)(Columns.NumConvencao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NumConvencao, value)
            End Set
        End Property

        Public Property CedulaMedico As String
            Get
                Return GetColumnValue(Of String)(Columns.CedulaMedico)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CedulaMedico, value)
            End Set
        End Property

        Public Property CentroSaudeCodigo As String
            Get
                Return GetColumnValue(Of String)(Columns.CentroSaudeCodigo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CentroSaudeCodigo, value)
            End Set
        End Property

        Public Property CentroSaudeDescricao As String
            Get
                Return GetColumnValue(Of String)(Columns.CentroSaudeDescricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CentroSaudeDescricao, value)
            End Set
        End Property

    End Class

End Namespace
