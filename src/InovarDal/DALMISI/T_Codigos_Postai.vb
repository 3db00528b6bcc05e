Imports SubSonic

Namespace Global.InovarDal.DALMISI

    ''' <summary>A row of the table T_Codigos_Postais of the Misi database.</summary>
    Public Class T_Codigos_Postai
        Inherits ActiveRecord(Of T_Codigos_Postai)

        ''' <summary>
        ''' Maps rows of T_Codigos_Postais in the Misi database as a SubSonic ActiveRecord; the
        ''' table name comes from Schema, not from the class name. The three text columns are
        ''' exposed as String properties. The constructors start a new row or load one by key or by
        ''' a column value.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Misi", "T_Codigos_Postais", "Id_Codigo_Postal", "Id_Codigo_Postal", "Codigo", "CP3", "Localidade")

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
        ''' Every property and lookup uses these strings, so they must match the names given to
        ''' Schema exactly.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Id_Codigo_Postal As String = "Id_Codigo_Postal"
            Public Const Codigo As String = "Codigo"
            Public Const CP3 As String = "CP3"
            Public Const Localidade As String = "Localidade"
        End Class

        ''' <summary>
        ''' Read and written as text under the Codigo column name.
        ''' </summary>
        Public Property Codigo As String
            Get
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property

        ''' <summary>
        ''' CP3 is kept as a String separate from Codigo.
        ''' </summary>
        Public Property CP3 As String
            Get
                Return GetColumnValue(Of String)(Columns.CP3)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CP3, value)
            End Set
        End Property

        ''' <summary>
        ''' The locality name, read and written as text.
        ''' </summary>
        Public Property Localidade As String
            Get
                Return GetColumnValue(Of String)(Columns.Localidade)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Localidade, value)
            End Set
        End Property

    End Class

End Namespace
