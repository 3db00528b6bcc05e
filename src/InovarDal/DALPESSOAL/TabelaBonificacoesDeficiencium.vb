Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table TabelaBonificacoesDeficiencia of the Pessoal database.</summary>
    Public Class TabelaBonificacoesDeficiencium
        Inherits ActiveRecord(Of TabelaBonificacoesDeficiencium)

        ''' <summary>
        ''' The class name differs from the table name: this schema maps the class to the table
        ''' TabelaBonificacoesDeficiencia.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "TabelaBonificacoesDeficiencia", "PK_TabelaBonifDef", "PK_TabelaBonifDef", "Valor")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        Public Sub New(key As Object)
            ' Loads by primary key; this class has no constructor that loads by another column.
            LoadByKey(key)
        End Sub

        Public ReadOnly Property Valor As Double
            Get
                ' With no Columns class here, the literal must match the column name given in
                ' Schema.
                Return GetColumnValue(Of Double)("Valor")
            End Get
        End Property
    End Class

End Namespace
