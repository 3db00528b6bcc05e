Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Me_Acesso of the Pessoal database.</summary>
    Public Class Me_Acesso
        Inherits ActiveRecord(Of Me_Acesso)

        ''' <summary>
        ''' Shared description of Me_Acesso. The key Pk_Me_Acesso fills the third and fourth
        ''' positions, followed by the three string columns in the order of the Columns constants.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Me_Acesso", "Pk_Me_Acesso", "Pk_Me_Acesso", "VinculoContinente", "VinculoIlhas", "Abreviatura")

        ''' <summary>
        ''' Returns the one shared Schema for every instance.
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
        ''' Loads the row whose Pk_Me_Acesso equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads a row matched on columnName; pass a Columns constant.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Names passed to the accessors, which must match Schema. The key has no typed property
        ''' and is reached only by this name.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_Me_Acesso As String = "Pk_Me_Acesso"
            Public Const VinculoContinente As String = "VinculoContinente"
            Public Const VinculoIlhas As String = "VinculoIlhas"
            Public Const Abreviatura As String = "Abreviatura"
        End Class

        ''' <summary>
        ''' Each string property passes straight through GetColumnValue and SetColumnValue, with no
        ''' trimming or length check.
        ''' </summary>
        Public Property VinculoContinente As String
            Get
                Return GetColumnValue(Of String)(Columns.VinculoContinente)
            End Get
            Set(value As String)
                SetColumnValue(Columns.VinculoContinente, value)
            End Set
        End Property

        Public Property VinculoIlhas As String
            Get
                Return GetColumnValue(Of String)(Columns.VinculoIlhas)
            End Get
            Set(value As String)
                SetColumnValue(Columns.VinculoIlhas, value)
            End Set
        End Property

        Public Property Abreviatura As String
            Get
                Return GetColumnValue(Of String)(Columns.Abreviatura)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Abreviatura, value)
            End Set
        End Property

    End Class

End Namespace
