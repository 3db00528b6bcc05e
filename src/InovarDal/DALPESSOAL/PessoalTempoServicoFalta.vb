Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalTempoServicoFaltas of the Pessoal database.</summary>
    Public Class PessoalTempoServicoFalta
        Inherits ActiveRecord(Of PessoalTempoServicoFalta)

        ''' <summary>
        ''' The table name is PessoalTempoServicoFaltas while the class is singular. Only the key is
        ''' listed, given twice.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalTempoServicoFaltas", "PK_PessoalTempoServicoFaltas", "PK_PessoalTempoServicoFaltas")

        ''' <summary>
        ''' Returns the shared Schema for all instances.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Empty record with no database read.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_PessoalTempoServicoFaltas equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads a row matched on columnName; use a Columns constant.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' This class declares no typed property, so the key is addressed only through this name.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const PK_PessoalTempoServicoFaltas As String = "PK_PessoalTempoServicoFaltas"
        End Class

    End Class

End Namespace
