Imports SubSonic

Namespace Global.InovarDal.DALIDENT

    ''' <summary>A row of the table LigacaoUtilizadorProfessor of the Ident database.</summary>
    Public Class LigacaoUtilizadorProfessor
        Inherits ActiveRecord(Of LigacaoUtilizadorProfessor)

        ''' <summary>
        ''' Maps rows of the table linking a user key to a professor key in the Ident database as a
        ''' SubSonic ActiveRecord. The schema is built once and shared by every instance. The
        ''' constructors start a new row, load one by key or load one by a column value. The
        ''' properties read and write values through the column-name constants.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Ident", "LigacaoUtilizadorProfessor", "Pk_LigacaoUtilizadorProfessor", "Pk_LigacaoUtilizadorProfessor", "Fk_Utilizador", "Fk_Professor")

        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' LoadByKey fills this object from the row with that primary key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' LoadByParam fills this object from a row whose named column equals value.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' These names must match those given to Schema, since every property and column lookup
        ''' goes through them.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_LigacaoUtilizadorProfessor As String = "Pk_LigacaoUtilizadorProfessor"
            Public Const Fk_Utilizador As String = "Fk_Utilizador"
            Public Const Fk_Professor As String = "Fk_Professor"
        End Class

        ''' <summary>
        ''' Looks the column up in the shared Schema by the same constant the property uses.
        ''' </summary>
        Public Shared ReadOnly Property Fk_ProfessorColumn As TableSchema.TableColumn
            Get
                Return Schema.GetColumn(Columns.Fk_Professor)
            End Get
        End Property

        Public Property Fk_Utilizador As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Utilizador)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Utilizador, value)
            End Set
        End Property

        Public Property Fk_Professor As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property

    End Class

End Namespace
