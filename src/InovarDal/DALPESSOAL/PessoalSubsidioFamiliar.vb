Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalSubsidioFamiliar of the Pessoal database.</summary>
    Public Class PessoalSubsidioFamiliar
        Inherits ActiveRecord(Of PessoalSubsidioFamiliar)

        ''' <summary>
        ''' Shared description of PessoalSubsidioFamiliar listing only the key
        ''' Pk_PessoalSubsidioFamiliar, given twice, with no data columns.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalSubsidioFamiliar", "Pk_PessoalSubsidioFamiliar", "Pk_PessoalSubsidioFamiliar")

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
        ''' Loads the row whose Pk_PessoalSubsidioFamiliar equals key.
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
            Public Const Pk_PessoalSubsidioFamiliar As String = "Pk_PessoalSubsidioFamiliar"
        End Class

        ''' <summary>
        ''' The key is exposed as a typed Integer and written through SetColumnValue like any
        ''' column.
        ''' </summary>
        Public Property Pk_PessoalSubsidioFamiliar As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalSubsidioFamiliar)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalSubsidioFamiliar, value)
            End Set
        End Property

    End Class

End Namespace
