Imports SubSonic

Namespace Global.InovarDal.DALIMAGENS

    ''' <summary>A row of the table LogotiposRelatoriosPessoal of the Imagens database.</summary>
    Public Class LogotiposRelatoriosPessoal
        Inherits ActiveRecord(Of LogotiposRelatoriosPessoal)

        ''' <summary>
        ''' Maps rows of LogotiposRelatoriosPessoal in the Imagens database as a SubSonic
        ''' ActiveRecord. Each row ties a school key to binary logo content and a Boolean flag. The
        ''' schema is built once and shared. Constructors start a new row, load by key or load by a
        ''' column value. The typed properties go through the column-name constants.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Imagens", "LogotiposRelatoriosPessoal", "Pk_LogotiposRelatoriosPessoal", "Pk_LogotiposRelatoriosPessoal", "Fk_Escola", "LogotipoEscola", "LogotipoEscolaDireita")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        Public NotInheritable Class Columns
            Public Const Pk_LogotiposRelatoriosPessoal As String = "Pk_LogotiposRelatoriosPessoal"
            Public Const Fk_Escola As String = "Fk_Escola"
            Public Const LogotipoEscola As String = "LogotipoEscola"
            Public Const LogotipoEscolaDireita As String = "LogotipoEscolaDireita"
        End Class

        ''' <summary>
        ''' The school key as an Integer, read and written under the Fk_Escola column name.
        ''' </summary>
        Public Property Fk_Escola As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Escola)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' The column's content is held as a byte array.
        ''' </summary>
        Public Property LogotipoEscola As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.LogotipoEscola)
            End Get
            Set(value As Byte())
                SetColumnValue(Columns.LogotipoEscola, value)
            End Set
        End Property

        ''' <summary>
        ''' Read and written as a Boolean under its column name.
        ''' </summary>
        Public Property LogotipoEscolaDireita As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.LogotipoEscolaDireita)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.LogotipoEscolaDireita, value)
            End Set
        End Property

    End Class

End Namespace
