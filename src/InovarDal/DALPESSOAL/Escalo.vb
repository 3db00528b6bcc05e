Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Escaloes of the Pessoal database.</summary>
    Public Class Escalo
        Inherits ActiveRecord(Of Escalo)

        ''' <summary>
        ''' The schema lists only the key Pk_Escalao, so this class declares no data columns and no
        ''' typed properties.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Escaloes", "Pk_Escalao", "Pk_Escalao")

        ''' <summary>
        ''' The base class gets the shared definition here.
        ''' </summary>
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

        ''' <summary>
        ''' The only constant here is the key name.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_Escalao As String = "Pk_Escalao"
        End Class

    End Class

End Namespace
