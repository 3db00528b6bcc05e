Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Descontos of the Pessoal database.</summary>
    Public Class Desconto
        Inherits ActiveRecord(Of Desconto)

        ''' <summary>
        ''' The arguments name the database and the table Descontos, then the key PK_Desconto twice,
        ''' then four column names. These must match the Columns constants used by the properties.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Descontos", "PK_Desconto", "PK_Desconto", "Desconto", "Descricao", "TipoDesconto", "ValorDescontar")

        ''' <summary>
        ''' Returning the shared Schema gives the base class one table definition for every Desconto
        ''' instance.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' LoadByKey fills the record from the row whose PK_Desconto equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' LoadByParam fills the record from a row matching value in columnName. Pass a Columns
        ''' constant.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' The constant DescontoX holds the column name "Desconto". Code and column names differ
        ''' here, so refer to the column through this constant rather than through the property
        ''' name.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const PK_Desconto As String = "PK_Desconto"
            Public Const DescontoX As String = "Desconto"
            Public Const Descricao As String = "Descricao"
            Public Const TipoDesconto As String = "TipoDesconto"
            Public Const ValorDescontar As String = "ValorDescontar"
        End Class

        ''' <summary>
        ''' The DescontoX property reads and writes the column "Desconto".
        ''' </summary>
        Public Property DescontoX As String
            Get
                Return GetColumnValue(Of String)(Columns.DescontoX)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescontoX, value)
            End Set
        End Property

        Public Property Descricao As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        Public Property TipoDesconto As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoDesconto)
            End Get
            Set(value As String)
                SetColumnValue(Columns.TipoDesconto, value)
            End Set
        End Property

        ''' <summary>
        ''' ValorDescontar is Decimal, so an amount such as 12.35 is kept exactly.
        ''' </summary>
        Public Property ValorDescontar As Decimal
            Get
                Return GetColumnValue(Of Decimal)(Columns.ValorDescontar)
            End Get
            Set(value As Decimal)
                SetColumnValue(Columns.ValorDescontar, value)
            End Set
        End Property

    End Class

End Namespace
