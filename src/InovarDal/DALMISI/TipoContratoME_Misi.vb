Imports SubSonic

Namespace Global.InovarDal.DALMISI

    ''' <summary>A row of the table TipoContratoME_Misi of the Misi database.</summary>
    Public Class TipoContratoME_Misi
        Inherits ActiveRecord(Of TipoContratoME_Misi)

        ''' <summary>
        ''' Maps rows of TipoContratoME_Misi in the Misi database as a SubSonic ActiveRecord. It
        ''' shares one schema, loads rows by key or column value, and exposes the description.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Misi", "TipoContratoME_Misi", "Pk_TipoContratoME", "Pk_TipoContratoME", "Descricao")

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
            Public Const Pk_TipoContratoME As String = "Pk_TipoContratoME"
            Public Const Descricao As String = "Descricao"
        End Class

        ''' <summary>
        ''' Read and written as a String under the Descricao column name.
        ''' </summary>
        Public Property Descricao As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

    End Class

End Namespace
