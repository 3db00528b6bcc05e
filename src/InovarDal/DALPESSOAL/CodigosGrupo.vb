Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table CodigosGrupo of the Pessoal database.</summary>
    Public Class CodigosGrupo
        Inherits ActiveRecord(Of CodigosGrupo)

        ''' <summary>
        ''' Maps rows of CodigosGrupo in the Pessoal database as a SubSonic ActiveRecord. It holds a
        ''' group code and its description. The schema is built once and shared. The constructors
        ''' start a new row or load one by key or by a column value.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "CodigosGrupo", "PK_CodigoGrupo", "PK_CodigoGrupo", "CodGrupo", "DescricaoGrupo")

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
        ''' These names must match those passed to Schema, since the properties read and write
        ''' through them.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const PK_CodigoGrupo As String = "PK_CodigoGrupo"
            Public Const CodGrupo As String = "CodGrupo"
            Public Const DescricaoGrupo As String = "DescricaoGrupo"
        End Class

        ''' <summary>
        ''' The group code is held as a String.
        ''' </summary>
        Public Property CodGrupo As String
            Get
                Return GetColumnValue(Of String)(Columns.CodGrupo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CodGrupo, value)
            End Set
        End Property

        ''' <summary>
        ''' The description is read and written as a String under its column name.
        ''' </summary>
        Public Property DescricaoGrupo As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoGrupo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescricaoGrupo, value)
            End Set
        End Property

    End Class

End Namespace
