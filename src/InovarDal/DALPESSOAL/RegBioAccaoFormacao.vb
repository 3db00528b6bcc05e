Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table RegBioAccaoFormacao of the Pessoal database.</summary>
    Public Class RegBioAccaoFormacao
        Inherits ActiveRecord(Of RegBioAccaoFormacao)

        ''' <summary>
        ''' Shared description of RegBioAccaoFormacao listing only the key Pk_RegBioAccaoFormacao,
        ''' given twice, with no data columns.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "RegBioAccaoFormacao", "Pk_RegBioAccaoFormacao", "Pk_RegBioAccaoFormacao")

        ''' <summary>
        ''' Returns the shared Schema for all instances.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Empty record; nothing is read.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads the row whose Pk_RegBioAccaoFormacao equals key.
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

        Public NotInheritable Class Columns
            Public Const Pk_RegBioAccaoFormacao As String = "Pk_RegBioAccaoFormacao"
        End Class

        ''' <summary>
        ''' The key is the only typed property, read and written by column name.
        ''' </summary>
        Public Property Pk_RegBioAccaoFormacao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RegBioAccaoFormacao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_RegBioAccaoFormacao, value)
            End Set
        End Property

    End Class

End Namespace
