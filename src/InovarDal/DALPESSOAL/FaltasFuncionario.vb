Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table FaltasFuncionario of the Pessoal database.</summary>
    Public Class FaltasFuncionario
        Inherits ActiveRecord(Of FaltasFuncionario)

        ''' <summary>
        ''' Shared description of the FaltasFuncionario table in the Pessoal database, built once
        ''' for the type. The key column name is the third and fourth string, and the remaining
        ''' strings list the data columns in the same order as the Columns constants below. Renaming
        ''' a column means changing both this list and the matching constant, because every property
        ''' reads and writes by that string.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "FaltasFuncionario", "PK_FaltaFuncionario", "PK_FaltaFuncionario", "Id_Funcionario", "Id_Falta", "Data_Falta", "Tempo", "FaltaSegDia", "Horas", "MeioDia", "Deferido", "DataDeferido", "InformServicos", "RectificarRegistoFalta", "FaltaComponenteLetiva", "Fk_ComunicacaoFalta")

        ''' <summary>
        ''' Returns the shared Schema, so every instance describes the same table and the inherited
        ''' loaders and column accessors all work from this one object.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Creates an empty, unsaved record with no database read, so columns stay unset until a
        ''' setter or loader fills them.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_FaltaFuncionario equals key; pass a value of the key column's
        ''' type.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads a row by matching columnName against value; pass one of the Columns constants so
        ''' the name matches the schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Column names that the properties hand to GetColumnValue and SetColumnValue. Each string
        ''' must equal its entry in Schema, or the property addresses a column the schema does not
        ''' list.
        ''' </summary>
        Public NotInheritable Class Columns
            ''' <summary>
            ''' The key column has no typed property in this class, so callers reach it through this
            ''' constant, for example with the column-name constructor.
            ''' </summary>
            Public Const PK_FaltaFuncionario As String = "PK_FaltaFuncionario"
            Public Const Id_Funcionario As String = "Id_Funcionario"
            Public Const Id_Falta As String = "Id_Falta"
            Public Const Data_Falta As String = "Data_Falta"
            Public Const Tempo As String = "Tempo"
            Public Const FaltaSegDia As String = "FaltaSegDia"
            Public Const Horas As String = "Horas"
            Public Const MeioDia As String = "MeioDia"
            Public Const Deferido As String = "Deferido"
            Public Const DataDeferido As String = "DataDeferido"
            Public Const InformServicos As String = "InformServicos"
            Public Const RectificarRegistoFalta As String = "RectificarRegistoFalta"
            Public Const FaltaComponenteLetiva As String = "FaltaComponenteLetiva"
            Public Const Fk_ComunicacaoFalta As String = "Fk_ComunicacaoFalta"
        End Class

        ''' <summary>
        ''' Each property below is a thin wrapper. The getter converts the stored column value to
        ''' the declared type with GetColumnValue, and the setter stores it with SetColumnValue,
        ''' with no validation in between.
        ''' </summary>
        Public Property Id_Funcionario As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Funcionario)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_Funcionario, value)
            End Set
        End Property

        Public Property Id_Falta As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Falta)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_Falta, value)
            End Set
        End Property

        Public Property Data_Falta As Date
            Get
                Return GetColumnValue(Of Date)(Columns.Data_Falta)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.Data_Falta, value)
            End Set
        End Property

        Public Property Tempo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Tempo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Tempo, value)
            End Set
        End Property

        Public Property FaltaSegDia As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.FaltaSegDia)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.FaltaSegDia, value)
            End Set
        End Property

        ''' <summary>
        ''' Horas is typed Decimal, so a fractional count such as 1.5 keeps its fraction.
        ''' </summary>
        Public Property Horas As Decimal
            Get
                Return GetColumnValue(Of Decimal)(Columns.Horas)
            End Get
            Set(value As Decimal)
                SetColumnValue(Columns.Horas, value)
            End Set
        End Property

        Public Property MeioDia As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.MeioDia)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.MeioDia, value)
            End Set
        End Property

        ''' <summary>
        ''' A Boolean has no null state, so check DeferidoHasValue before relying on this value.
        ''' </summary>
        Public Property Deferido As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Deferido)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Deferido, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether Deferido holds a value by negating IsNull. The setter passes the flag to
        ''' SetHasValue, so callers can mark the column set or unset without choosing a Boolean.
        ''' </summary>
        Public Property DeferidoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Deferido)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Deferido, value)
            End Set
        End Property

        ''' <summary>
        ''' Unlike Deferido, DataDeferido has no HasValue companion, so no property here tells an
        ''' unset date from a stored one.
        ''' </summary>
        Public Property DataDeferido As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DataDeferido)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataDeferido, value)
            End Set
        End Property

        Public Property InformServicos As String
            Get
                Return GetColumnValue(Of String)(Columns.InformServicos)
            End Get
            Set(value As String)
                SetColumnValue(Columns.InformServicos, value)
            End Set
        End Property

        Public Property RectificarRegistoFalta As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.RectificarRegistoFalta)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.RectificarRegistoFalta, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null check as DeferidoHasValue, applied to RectificarRegistoFalta.
        ''' </summary>
        Public Property RectificarRegistoFaltaHasValue As Boolean
            Get
                Return Not IsNull(Columns.RectificarRegistoFalta)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.RectificarRegistoFalta, value)
            End Set
        End Property

        Public Property FaltaComponenteLetiva As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.FaltaComponenteLetiva)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.FaltaComponenteLetiva, value)
            End Set
        End Property

        ''' <summary>
        ''' Null check for FaltaComponenteLetiva; read it before the Boolean getter when an absent
        ''' value matters.
        ''' </summary>
        Public Property FaltaComponenteLetivaHasValue As Boolean
            Get
                Return Not IsNull(Columns.FaltaComponenteLetiva)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.FaltaComponenteLetiva, value)
            End Set
        End Property

        ''' <summary>
        ''' Plain Integer with no HasValue companion.
        ''' </summary>
        Public Property Fk_ComunicacaoFalta As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_ComunicacaoFalta)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_ComunicacaoFalta, value)
            End Set
        End Property

    End Class

End Namespace
