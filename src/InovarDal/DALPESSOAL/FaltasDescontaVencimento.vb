Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Faltas_Desconta_Vencimento of the Pessoal database: what an absence type deducts from pay.</summary>
    Public Class FaltasDescontaVencimento
        Inherits ActiveRecord(Of FaltasDescontaVencimento)

        ''' <summary>
        ''' Shared by every instance through GetSchema. After the database and table names,
        ''' Pk_FaltaDescontaVenc appears twice, then Fk_Falta, then seven Rc_ columns and seven Rss_
        ''' columns. These are the same sixteen names as the constants in Columns and must be
        ''' spelled identically.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Faltas_Desconta_Vencimento", "Pk_FaltaDescontaVenc", "Pk_FaltaDescontaVenc", "Fk_Falta", "Rc_SubRef", "Rc_Vencimento", "Rc_Doenca", "Rc_Parentalidade", "Rc_ParentalidadeTipoTaxa", "Rc_Injustificada", "Rc_Cga", "Rss_SubRef", "Rss_Vencimento", "Rss_Doenca", "Rss_Parentalidade", "Rss_ParentalidadeTipoTaxa", "Rss_Injustificada", "Rss_Ss")

        ''' <summary>
        ''' Returns the one shared Schema rather than a per-row copy, so all records of this type
        ''' use one column list.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Delegates to the base LoadByKey, comparing key with Pk_FaltaDescontaVenc, the key column
        ''' named in Schema.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads by a single column, e.g. New FaltasDescontaVencimento(Columns.Fk_Falta, 3) looks
        ''' for the row whose Fk_Falta is 3. Passing a Columns constant keeps the name in step with
        ''' Schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Const values are compiled into callers, so changing one means editing the matching
        ''' Schema entry and rebuilding the code that uses it.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_FaltaDescontaVenc As String = "Pk_FaltaDescontaVenc"
            Public Const Fk_Falta As String = "Fk_Falta"
            Public Const Rc_SubRef As String = "Rc_SubRef"
            Public Const Rc_Vencimento As String = "Rc_Vencimento"
            Public Const Rc_Doenca As String = "Rc_Doenca"
            Public Const Rc_Parentalidade As String = "Rc_Parentalidade"
            Public Const Rc_ParentalidadeTipoTaxa As String = "Rc_ParentalidadeTipoTaxa"
            Public Const Rc_Injustificada As String = "Rc_Injustificada"
            Public Const Rc_Cga As String = "Rc_Cga"
            Public Const Rss_SubRef As String = "Rss_SubRef"
            Public Const Rss_Vencimento As String = "Rss_Vencimento"
            Public Const Rss_Doenca As String = "Rss_Doenca"
            Public Const Rss_Parentalidade As String = "Rss_Parentalidade"
            Public Const Rss_ParentalidadeTipoTaxa As String = "Rss_ParentalidadeTipoTaxa"
            Public Const Rss_Injustificada As String = "Rss_Injustificada"
            Public Const Rss_Ss As String = "Rss_Ss"
        End Class

        Public Property Pk_FaltaDescontaVenc As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FaltaDescontaVenc)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_FaltaDescontaVenc, value)
            End Set
        End Property

        ''' <summary>
        ''' The Integer type matches Falta.Pk_Falta, so a Falta key can be assigned here without
        ''' conversion.
        ''' </summary>
        Public Property Fk_Falta As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Falta)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Falta, value)
            End Set
        End Property

        ''' <summary>
        ''' The Rc_ group starts here. It uses the same suffixes as the Rss_ group (SubRef,
        ''' Vencimento, Doenca, Parentalidade, ParentalidadeTipoTaxa, Injustificada) and ends with
        ''' Cga where the Rss_ group ends with Ss. A change to one group's shared suffixes usually
        ''' needs the same change in the other.
        ''' </summary>
        Public Property Rc_SubRef As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rc_SubRef)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rc_SubRef, value)
            End Set
        End Property

        Public Property Rc_Vencimento As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rc_Vencimento)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rc_Vencimento, value)
            End Set
        End Property

        Public Property Rc_Doenca As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rc_Doenca)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rc_Doenca, value)
            End Set
        End Property

        Public Property Rc_Parentalidade As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rc_Parentalidade)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rc_Parentalidade, value)
            End Set
        End Property

        ''' <summary>
        ''' This is the only Integer in the Rc_ group, and every other Rc_ property is Boolean. It
        ''' sits directly after Rc_Parentalidade, as its Rss_ twin does.
        ''' </summary>
        Public Property Rc_ParentalidadeTipoTaxa As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Rc_ParentalidadeTipoTaxa)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Rc_ParentalidadeTipoTaxa, value)
            End Set
        End Property

        Public Property Rc_Injustificada As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rc_Injustificada)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rc_Injustificada, value)
            End Set
        End Property

        ''' <summary>
        ''' This is the one Rc_ column without an Rss_ namesake. Its place at the end of the group
        ''' corresponds to Rss_Ss.
        ''' </summary>
        Public Property Rc_Cga As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rc_Cga)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rc_Cga, value)
            End Set
        End Property

        ''' <summary>
        ''' The Rss_ group mirrors the Rc_ group in order and type, so the same suffixes can be read
        ''' side by side for both.
        ''' </summary>
        Public Property Rss_SubRef As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rss_SubRef)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rss_SubRef, value)
            End Set
        End Property

        Public Property Rss_Vencimento As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rss_Vencimento)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rss_Vencimento, value)
            End Set
        End Property

        Public Property Rss_Doenca As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rss_Doenca)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rss_Doenca, value)
            End Set
        End Property

        Public Property Rss_Parentalidade As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rss_Parentalidade)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rss_Parentalidade, value)
            End Set
        End Property

        ''' <summary>
        ''' This is the Integer member of the Rss_ group and the counterpart of
        ''' Rc_ParentalidadeTipoTaxa. Both are read with GetColumnValue(Of Integer).
        ''' </summary>
        Public Property Rss_ParentalidadeTipoTaxa As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Rss_ParentalidadeTipoTaxa)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Rss_ParentalidadeTipoTaxa, value)
            End Set
        End Property

        Public Property Rss_Injustificada As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rss_Injustificada)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rss_Injustificada, value)
            End Set
        End Property

        ''' <summary>
        ''' This is the last column in Schema and Columns, and the Rss_ counterpart in position to
        ''' Rc_Cga.
        ''' </summary>
        Public Property Rss_Ss As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Rss_Ss)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Rss_Ss, value)
            End Set
        End Property

    End Class

End Namespace
