Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table TabelaRubrica of the Pessoal database.</summary>
    Public Class TabelaRubrica
        Inherits ActiveRecord(Of TabelaRubrica)

        ''' <summary>
        ''' Shared by all instances through GetSchema; it names the table TabelaRubrica of the
        ''' Pessoal database and its columns, which must match the Columns constants and the
        ''' properties below.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "TabelaRubrica", "Pk_TabelaRubrica", "Pk_TabelaRubrica", "ClassificacaoEconomica", "Designacao", "CodigoInterno", "TipoAbono", "Retroactivo", "Docente")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        Public Sub New(key As Object)
            ' Loads the row whose primary key equals key, through the inherited LoadByKey.
            LoadByKey(key)
        End Sub

        Public Sub New(columnName As String, value As Object)
            ' Loads the row where columnName equals value; pass one of the Columns constants so
            ' the lookup uses a column the schema knows.
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Column names as constants, used by every property below and usable with the (columnName,
        ''' value) constructor, so each name is written once.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_TabelaRubrica As String = "Pk_TabelaRubrica"
            Public Const ClassificacaoEconomica As String = "ClassificacaoEconomica"
            Public Const Designacao As String = "Designacao"
            Public Const CodigoInterno As String = "CodigoInterno"
            Public Const TipoAbono As String = "TipoAbono"
            Public Const Retroactivo As String = "Retroactivo"
            Public Const Docente As String = "Docente"
        End Class

        ''' <summary>
        ''' Unlike the other record classes, the key is exposed with a setter, so code can set it
        ''' directly through the column store.
        ''' </summary>
        Public Property Pk_TabelaRubrica As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TabelaRubrica)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_TabelaRubrica, value)
            End Set
        End Property

        ''' <summary>
        ''' Get and set go through the inherited column store, so the value is the one loaded or
        ''' last set.
        ''' </summary>
        Public Property ClassificacaoEconomica As String
            Get
                Return GetColumnValue(Of String)(Columns.ClassificacaoEconomica)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ClassificacaoEconomica, value)
            End Set
        End Property

        Public Property Designacao As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property

        Public Property CodigoInterno As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoInterno)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CodigoInterno, value)
            End Set
        End Property

        ''' <summary>
        ''' Stored as an Integer; what each number means is not decided in this class.
        ''' </summary>
        Public Property TipoAbono As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.TipoAbono)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.TipoAbono, value)
            End Set
        End Property

        ''' <summary>
        ''' Read through GetColumnValue(Of Boolean), so the column's value is converted to Boolean
        ''' when read.
        ''' </summary>
        Public Property Retroactivo As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Retroactivo)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Retroactivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Read as Boolean in the same way as Retroactivo.
        ''' </summary>
        Public Property Docente As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Docente)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Docente, value)
            End Set
        End Property

    End Class

End Namespace
