Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table ComunicacaoFalta of the Pessoal database.</summary>
    Public Class ComunicacaoFalta
        Inherits ActiveRecord(Of ComunicacaoFalta)

        ''' <summary>
        ''' The constructor arguments name the database and the table, then the key column, and then
        ''' the key again at the head of the column list. The eleven names after it must match the
        ''' Columns constants character for character, because every property below reads and writes
        ''' a value by looking up that string.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "ComunicacaoFalta", "PK_ComunicacaoFalta", "PK_ComunicacaoFalta", "Autorizacao", "DataAutorizacao", "ObservacoesAutorizacao", "DiaFalta", "Tempos", "SegFaltaDia", "NumDias", "Observacoes", "EntregouPlano", "Horas", "MeioDia")

        ''' <summary>
        ''' The ActiveRecord base class gets the table definition through this override. Returning
        ''' the one shared Schema means all instances of this class describe the same table.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' No load call is made here, so the instance starts as an empty record whose columns are
        ''' filled through the property setters.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' LoadByKey fills the record from the row whose primary key equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' LoadByParam fills the record from a row whose columnName column holds value. Pass a
        ''' Columns constant so the name matches the schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' The constants hold the column names that every getter and setter passes to the base
        ''' class. The key has a constant here, but no typed property is declared for it below.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const PK_ComunicacaoFalta As String = "PK_ComunicacaoFalta"
            Public Const Autorizacao As String = "Autorizacao"
            Public Const DataAutorizacao As String = "DataAutorizacao"
            Public Const ObservacoesAutorizacao As String = "ObservacoesAutorizacao"
            Public Const DiaFalta As String = "DiaFalta"
            Public Const Tempos As String = "Tempos"
            Public Const SegFaltaDia As String = "SegFaltaDia"
            Public Const NumDias As String = "NumDias"
            Public Const Observacoes As String = "Observacoes"
            Public Const EntregouPlano As String = "EntregouPlano"
            Public Const Horas As String = "Horas"
            Public Const MeioDia As String = "MeioDia"
        End Class

        ''' <summary>
        ''' Each property here is a thin pass-through. The getter converts the stored value to the
        ''' declared type with GetColumnValue, and the setter hands the new value to SetColumnValue
        ''' under the same column name.
        ''' </summary>
        Public Property Autorizacao As String
            Get
                Return GetColumnValue(Of String)(Columns.Autorizacao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Autorizacao, value)
            End Set
        End Property

        ''' <summary>
        ''' DataAutorizacao and DiaFalta are Date, which is a value type, and this class declares no
        ''' HasValue companion for any column. The typed getter is therefore the only view of these
        ''' dates that this class offers.
        ''' </summary>
        Public Property DataAutorizacao As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DataAutorizacao)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataAutorizacao, value)
            End Set
        End Property

        Public Property ObservacoesAutorizacao As String
            Get
                Return GetColumnValue(Of String)(Columns.ObservacoesAutorizacao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ObservacoesAutorizacao, value)
            End Set
        End Property

        Public Property DiaFalta As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DiaFalta)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DiaFalta, value)
            End Set
        End Property

        ''' <summary>
        ''' Tempos and NumDias are whole numbers. Horas below is Decimal, so a fractional amount
        ''' fits only there.
        ''' </summary>
        Public Property Tempos As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Tempos)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Tempos, value)
            End Set
        End Property

        ''' <summary>
        ''' SegFaltaDia, EntregouPlano and MeioDia are plain Boolean flags, passed through without
        ''' any check against one another.
        ''' </summary>
        Public Property SegFaltaDia As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.SegFaltaDia)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.SegFaltaDia, value)
            End Set
        End Property

        Public Property NumDias As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.NumDias)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.NumDias, value)
            End Set
        End Property

        Public Property Observacoes As String
            Get
                Return GetColumnValue(Of String)(Columns.Observacoes)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Observacoes, value)
            End Set
        End Property

        Public Property EntregouPlano As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.EntregouPlano)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.EntregouPlano, value)
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps base-ten fractions exactly, so 1.5 read back is 1.5 with no binary
        ''' rounding.
        ''' </summary>
        Public Property Horas As Decimal
            Get
                Return GetColumnValue(Of Decimal)(Columns.Horas)
            End Get
            Set(value As Decimal)
                SetColumnValue(Columns.Horas, value)
            End Set
        End Property

        Public Property MeioDia As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.MeioDia)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.MeioDia, value)
            End Set
        End Property

    End Class

End Namespace
