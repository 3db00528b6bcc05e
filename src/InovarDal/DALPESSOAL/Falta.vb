Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Faltas of the Pessoal database.</summary>
    Public Class Falta
        Inherits ActiveRecord(Of Falta)

        ''' <summary>
        ''' Shared by every Falta instance through GetSchema. It names the Pessoal database and the
        ''' Faltas table, then Pk_Falta twice, then the other seven column names, which must stay
        ''' spelled exactly like the constants in Columns because every property reads and writes by
        ''' those strings.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Faltas", "Pk_Falta", "Pk_Falta", "Letra", "Descr", "Cor", "Artigo", "DiasUteis", "Antigas", "CodME")

        ''' <summary>
        ''' Returns the one shared Schema instead of building a schema per row, so all Falta records
        ''' agree on table and column names.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Leaves the record without a loaded row, so the caller fills the properties.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Delegates to the base LoadByKey, which matches key against the key column named in
        ''' Schema, here Pk_Falta.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads by any single column, e.g. New Falta(Falta.Columns.Letra, "F") matches rows on
        ''' Letra. Pass a Columns constant so the name matches Schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Const values are compiled into calling code, so changing one here means rebuilding its
        ''' callers and editing the same name in Schema.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_Falta As String = "Pk_Falta"
            Public Const Letra As String = "Letra"
            Public Const Descr As String = "Descr"
            Public Const Cor As String = "Cor"
            Public Const Artigo As String = "Artigo"
            Public Const DiasUteis As String = "DiasUteis"
            Public Const Antigas As String = "Antigas"
            Public Const CodME As String = "CodME"
        End Class

        ''' <summary>
        ''' The Integer type matches the Fk_Falta properties of FaltasDescontaTempoServico and
        ''' FaltasDescontaVencimento, so this value can be assigned to them without conversion.
        ''' </summary>
        Public Property Pk_Falta As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Falta)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Falta, value)
            End Set
        End Property

        Public Property Letra As String
            Get
                Return GetColumnValue(Of String)(Columns.Letra)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Letra, value)
            End Set
        End Property

        Public Property Descr As String
            Get
                Return GetColumnValue(Of String)(Columns.Descr)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Descr, value)
            End Set
        End Property

        Public Property Cor As String
            Get
                Return GetColumnValue(Of String)(Columns.Cor)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Cor, value)
            End Set
        End Property

        Public Property Artigo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Artigo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Artigo, value)
            End Set
        End Property

        Public Property DiasUteis As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.DiasUteis)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.DiasUteis, value)
            End Set
        End Property

        Public Property Antigas As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Antigas)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Antigas, value)
            End Set
        End Property

        Public Property CodME As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.CodME)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.CodME, value)
            End Set
        End Property

    End Class

End Namespace
