Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Faltas_Desconta_TempoServico of the Pessoal database.</summary>
    Public Class FaltasDescontaTempoServico
        Inherits ActiveRecord(Of FaltasDescontaTempoServico)

        ''' <summary>
        ''' Shared by every instance through GetSchema. After the database and table names,
        ''' Pk_FaltaDescontaTempoServico appears twice, then Fk_Falta and seven Boolean columns,
        ''' matching the constants in Columns one for one.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Faltas_Desconta_TempoServico", "Pk_FaltaDescontaTempoServico", "Pk_FaltaDescontaTempoServico", "Fk_Falta", "Antig30Mais", "AntigTotal", "Prog30Mais", "ProgTotal", "Conc30Mais", "ConcTotal", "AposentTotal")

        ''' <summary>
        ''' Returns the single shared Schema, so every row of this type uses the same column list.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Delegates to the base LoadByKey, which compares key with Pk_FaltaDescontaTempoServico,
        ''' the key column named in Schema.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads by one column, e.g. New FaltasDescontaTempoServico(Columns.Fk_Falta, 7) looks for
        ''' the row whose Fk_Falta is 7. Use a Columns constant so the name matches Schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Const strings are copied into callers at compile time, so renaming a value here also
        ''' needs Schema edited and callers rebuilt.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_FaltaDescontaTempoServico As String = "Pk_FaltaDescontaTempoServico"
            Public Const Fk_Falta As String = "Fk_Falta"
            Public Const Antig30Mais As String = "Antig30Mais"
            Public Const AntigTotal As String = "AntigTotal"
            Public Const Prog30Mais As String = "Prog30Mais"
            Public Const ProgTotal As String = "ProgTotal"
            Public Const Conc30Mais As String = "Conc30Mais"
            Public Const ConcTotal As String = "ConcTotal"
            Public Const AposentTotal As String = "AposentTotal"
        End Class

        Public Property Pk_FaltaDescontaTempoServico As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FaltaDescontaTempoServico)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_FaltaDescontaTempoServico, value)
            End Set
        End Property

        ''' <summary>
        ''' The Integer type matches Falta.Pk_Falta, so a Falta key can be stored here directly.
        ''' </summary>
        Public Property Fk_Falta As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Falta)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Falta, value)
            End Set
        End Property

        ''' <summary>
        ''' The flags come in pairs sharing a prefix, a 30Mais and a Total flag each for Antig, Prog
        ''' and Conc. Adding a pair means a Schema entry, a constant and a property for each flag.
        ''' </summary>
        Public Property Antig30Mais As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Antig30Mais)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Antig30Mais, value)
            End Set
        End Property

        Public Property AntigTotal As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.AntigTotal)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.AntigTotal, value)
            End Set
        End Property

        Public Property Prog30Mais As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Prog30Mais)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Prog30Mais, value)
            End Set
        End Property

        Public Property ProgTotal As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ProgTotal)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.ProgTotal, value)
            End Set
        End Property

        Public Property Conc30Mais As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Conc30Mais)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Conc30Mais, value)
            End Set
        End Property

        Public Property ConcTotal As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ConcTotal)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.ConcTotal, value)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the pairs above, this is the only flag with the Aposent prefix, and it has no
        ''' 30Mais partner.
        ''' </summary>
        Public Property AposentTotal As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.AposentTotal)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.AposentTotal, value)
            End Set
        End Property

    End Class

End Namespace
