Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table TabelaSubsidioFamiliar of the Pessoal database.</summary>
    Public Class TabelaSubsidioFamiliar
        Inherits ActiveRecord(Of TabelaSubsidioFamiliar)

        ''' <summary>
        ''' Shared through GetSchema; the column names listed here are the ones the read-only
        ''' properties below pass as literals.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "TabelaSubsidioFamiliar", "Pk_TabelaSubsidioFamiliar", "Pk_TabelaSubsidioFamiliar", "Limite_Inferior", "Limite_Superior", "Ate12_Meses", "Entre12e36Meses", "Maior12_Meses")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        Public ReadOnly Property LimiteInferior As Double
            Get
                ' The property name drops the underscore of the column name Limite_Inferior; the
                ' literal must keep it.
                Return GetColumnValue(Of Double)("Limite_Inferior")
            End Get
        End Property

        Public ReadOnly Property LimiteSuperior As Double
            Get
                Return GetColumnValue(Of Double)("Limite_Superior")
            End Get
        End Property

        ''' <summary>
        ''' Column Ate12_Meses has an underscore, unlike the property name.
        ''' </summary>
        Public ReadOnly Property Ate12Meses As Double
            Get
                Return GetColumnValue(Of Double)("Ate12_Meses")
            End Get
        End Property

        Public ReadOnly Property Entre12e36Meses As Double
            Get
                ' Here the column name and the property name are the same.
                Return GetColumnValue(Of Double)("Entre12e36Meses")
            End Get
        End Property

        Public ReadOnly Property Maior12Meses As Double
            Get
                ' Column Maior12_Meses, with an underscore, unlike the property Maior12Meses.
                Return GetColumnValue(Of Double)("Maior12_Meses")
            End Get
        End Property
    End Class

End Namespace
