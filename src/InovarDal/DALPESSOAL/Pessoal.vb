Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Pessoal of the Pessoal database.</summary>
    Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

        ''' <summary>
        ''' Shared by every instance and handed out by GetSchema, so the base class resolves every
        ''' column through this one object. From the fourth argument on, the 24 strings are the
        ''' values of the Columns constants in the same order. The accessors below find their
        ''' columns by those strings, so a name changed here must change in Columns too, or the two
        ''' stop agreeing.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Pessoal", "PK_Pessoal", "PK_Pessoal", "Nome", "Numproc", "Fk_TabelaUtilizadores", "Docente", "ExportarParaMunicipio", "NumeroFuncionarioMunicipio", "NumArquivo", "Vinculo", "Indice", "Id_EstadoCivil", "Fk_TipoIdentificacao", "NumeroIdentificacao", "Data_Emi", "Data_Val", "ValidadeTipoIdentNaoAplica", "Morada", "Id_CodPostal", "Distrito", "Concelho", "Freguesia", "Telef", "Telemovel", "Email")

        ''' <summary>
        ''' The override is how ActiveRecord(Of Pessoal) learns which table and columns it works on.
        ''' Returning the shared field, not building a new table each call, keeps one description
        ''' for all records.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Loads nothing, so values reach this record only through the property setters below.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Fills the record by its key through the base class. Because key is typed Object,
        ''' whatever the caller passes goes to LoadByKey with no conversion here.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads by a chosen column instead of the key. Passing a Columns constant as columnName
        ''' keeps the name in step with Schema, whereas a literal string gets no compile-time check.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Every property getter and setter below addresses its column through these constants, and
        ''' each constant's value equals its own name. The compiler therefore catches a misspelt
        ''' member, while the string value is what actually reaches the base class.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const PK_Pessoal As String = "PK_Pessoal"
            Public Const Nome As String = "Nome"
            Public Const Numproc As String = "Numproc"
            Public Const Fk_TabelaUtilizadores As String = "Fk_TabelaUtilizadores"
            Public Const Docente As String = "Docente"
            Public Const ExportarParaMunicipio As String = "ExportarParaMunicipio"
            Public Const NumeroFuncionarioMunicipio As String = "NumeroFuncionarioMunicipio"
            Public Const NumArquivo As String = "NumArquivo"
            Public Const Vinculo As String = "Vinculo"
            Public Const Indice As String = "Indice"
            Public Const Id_EstadoCivil As String = "Id_EstadoCivil"
            Public Const Fk_TipoIdentificacao As String = "Fk_TipoIdentificacao"
            Public Const NumeroIdentificacao As String = "NumeroIdentificacao"
            Public Const Data_Emi As String = "Data_Emi"
            Public Const Data_Val As String = "Data_Val"
            Public Const ValidadeTipoIdentNaoAplica As String = "ValidadeTipoIdentNaoAplica"
            Public Const Morada As String = "Morada"
            Public Const Id_CodPostal As String = "Id_CodPostal"
            Public Const Distrito As String = "Distrito"
            Public Const Concelho As String = "Concelho"
            Public Const Freguesia As String = "Freguesia"
            Public Const Telef As String = "Telef"
            Public Const Telemovel As String = "Telemovel"
            Public Const Email As String = "Email"
        End Class

        ''' <summary>
        ''' Only Nome and Fk_TabelaUtilizadores get a shared column accessor here. Any other
        ''' column's schema entry is reached by calling Schema.GetColumn with a Columns constant, as
        ''' this getter does.
        ''' </summary>
        Public Shared ReadOnly Property NomeColumn As TableSchema.TableColumn
            Get
                Return Schema.GetColumn(Columns.Nome)
            End Get
        End Property

        ''' <summary>
        ''' Like NomeColumn, this looks the column up on every read rather than caching it, so it
        ''' returns whatever the shared Schema holds under that name at the time.
        ''' </summary>
        Public Shared ReadOnly Property Fk_TabelaUtilizadoresColumn As TableSchema.TableColumn
            Get
                Return Schema.GetColumn(Columns.Fk_TabelaUtilizadores)
            End Get
        End Property

        ''' <summary>
        ''' Typed Integer and paired with no HasValue property, so this property alone cannot tell
        ''' an unset key from a stored one. The same holds for Numproc and Fk_TabelaUtilizadores
        ''' below.
        ''' </summary>
        Public Property PK_Pessoal As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.PK_Pessoal)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.PK_Pessoal, value)
            End Set
        End Property

        Public Property Nome As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        Public Property Numproc As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Numproc)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Numproc, value)
            End Set
        End Property

        ''' <summary>
        ''' Reaches the same column as Fk_TabelaUtilizadoresColumn, since both use the same
        ''' constant. This property carries the value, and the shared one carries the schema entry.
        ''' </summary>
        Public Property Fk_TabelaUtilizadores As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_TabelaUtilizadores)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_TabelaUtilizadores, value)
            End Set
        End Property

        ''' <summary>
        ''' Read and written as String, with no conversion in either direction inside this property.
        ''' </summary>
        Public Property Docente As String
            Get
                Return GetColumnValue(Of String)(Columns.Docente)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Docente, value)
            End Set
        End Property

        ''' <summary>
        ''' This is the first value-type column paired with a HasValue property. A Boolean cannot
        ''' hold Nothing, so whether the column is null must be read from
        ''' ExportarParaMunicipioHasValue, not from this getter.
        ''' </summary>
        Public Property ExportarParaMunicipio As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ExportarParaMunicipio)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.ExportarParaMunicipio, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter negates IsNull on the same column. A null column reads False, while a stored
        ''' False reads True. The setter passes its flag to SetHasValue for that column, in a call
        ''' separate from SetColumnValue.
        ''' </summary>
        Public Property ExportarParaMunicipioHasValue As Boolean
            Get
                Return Not IsNull(Columns.ExportarParaMunicipio)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.ExportarParaMunicipio, value)
            End Set
        End Property

        Public Property NumeroFuncionarioMunicipio As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroFuncionarioMunicipio)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NumeroFuncionarioMunicipio, value)
            End Set
        End Property

        Public Property NumArquivo As String
            Get
                Return GetColumnValue(Of String)(Columns.NumArquivo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NumArquivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Every Integer column from this one on is followed directly by a HasValue companion,
        ''' unlike the three Integer columns above.
        ''' </summary>
        Public Property Vinculo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Vinculo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Vinculo, value)
            End Set
        End Property

        Public Property VinculoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Vinculo)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Vinculo, value)
            End Set
        End Property

        Public Property Indice As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Indice)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Indice, value)
            End Set
        End Property

        Public Property IndiceHasValue As Boolean
            Get
                Return Not IsNull(Columns.Indice)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Indice, value)
            End Set
        End Property

        ''' <summary>
        ''' As with Vinculo and Indice, the integer read here says nothing about nullness on its
        ''' own. Id_EstadoCivilHasValue is the only indicator of that.
        ''' </summary>
        Public Property Id_EstadoCivil As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_EstadoCivil)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_EstadoCivil, value)
            End Set
        End Property

        Public Property Id_EstadoCivilHasValue As Boolean
            Get
                Return Not IsNull(Columns.Id_EstadoCivil)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Id_EstadoCivil, value)
            End Set
        End Property

        Public Property Fk_TipoIdentificacao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_TipoIdentificacao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_TipoIdentificacao, value)
            End Set
        End Property

        Public Property Fk_TipoIdentificacaoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Fk_TipoIdentificacao)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Fk_TipoIdentificacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Kept as String, so the identifier passes through exactly as stored, including any
        ''' leading zeros or letters.
        ''' </summary>
        Public Property NumeroIdentificacao As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroIdentificacao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NumeroIdentificacao, value)
            End Set
        End Property

        ''' <summary>
        ''' A null date has no Date value to stand for it, so Data_EmiHasValue carries that case.
        ''' Data_Val below is paired the same way.
        ''' </summary>
        Public Property Data_Emi As Date
            Get
                Return GetColumnValue(Of Date)(Columns.Data_Emi)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.Data_Emi, value)
            End Set
        End Property

        Public Property Data_EmiHasValue As Boolean
            Get
                Return Not IsNull(Columns.Data_Emi)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Data_Emi, value)
            End Set
        End Property

        Public Property Data_Val As Date
            Get
                Return GetColumnValue(Of Date)(Columns.Data_Val)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.Data_Val, value)
            End Set
        End Property

        Public Property Data_ValHasValue As Boolean
            Get
                Return Not IsNull(Columns.Data_Val)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Data_Val, value)
            End Set
        End Property

        ''' <summary>
        ''' With its HasValue companion, this flag has three readable states. When HasValue is False
        ''' the column is null, and otherwise the getter reports False or True.
        ''' </summary>
        Public Property ValidadeTipoIdentNaoAplica As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ValidadeTipoIdentNaoAplica)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.ValidadeTipoIdentNaoAplica, value)
            End Set
        End Property

        Public Property ValidadeTipoIdentNaoAplicaHasValue As Boolean
            Get
                Return Not IsNull(Columns.ValidadeTipoIdentNaoAplica)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.ValidadeTipoIdentNaoAplica, value)
            End Set
        End Property

        ''' <summary>
        ''' A String column with no HasValue companion. This is the same as Nome, Docente and the
        ''' other text columns.
        ''' </summary>
        Public Property Morada As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Morada, value)
            End Set
        End Property

        ''' <summary>
        ''' Starts a run of four Integer columns, Id_CodPostal, Distrito, Concelho and Freguesia.
        ''' Each has its own HasValue pair, so each can be null independently of the others.
        ''' </summary>
        Public Property Id_CodPostal As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_CodPostal)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_CodPostal, value)
            End Set
        End Property

        Public Property Id_CodPostalHasValue As Boolean
            Get
                Return Not IsNull(Columns.Id_CodPostal)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Id_CodPostal, value)
            End Set
        End Property

        ''' <summary>
        ''' Typed Integer, not String, so this property holds a number rather than the name. It is
        ''' nullable only through DistritoHasValue.
        ''' </summary>
        Public Property Distrito As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Distrito)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Distrito, value)
            End Set
        End Property

        Public Property DistritoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Distrito)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Distrito, value)
            End Set
        End Property

        Public Property Concelho As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Concelho)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Concelho, value)
            End Set
        End Property

        Public Property ConcelhoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Concelho)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Concelho, value)
            End Set
        End Property

        ''' <summary>
        ''' Last of the four paired Integer columns. Its companion FreguesiaHasValue follows the
        ''' same IsNull and SetHasValue pattern as the rest.
        ''' </summary>
        Public Property Freguesia As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Freguesia)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Freguesia, value)
            End Set
        End Property

        Public Property FreguesiaHasValue As Boolean
            Get
                Return Not IsNull(Columns.Freguesia)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Freguesia, value)
            End Set
        End Property

        ''' <summary>
        ''' The closing three String columns, Telef, Telemovel and Email, have no HasValue
        ''' companion. Absence shows only in what GetColumnValue(Of String) returns.
        ''' </summary>
        Public Property Telef As String
            Get
                Return GetColumnValue(Of String)(Columns.Telef)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Telef, value)
            End Set
        End Property

        Public Property Telemovel As String
            Get
                Return GetColumnValue(Of String)(Columns.Telemovel)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Telemovel, value)
            End Set
        End Property

        ''' <summary>
        ''' Email is the last entry both in Columns and in the Schema argument list. A new column
        ''' keeps the two in agreement only if it is added to both, in the same position.
        ''' </summary>
        Public Property Email As String
            Get
                Return GetColumnValue(Of String)(Columns.Email)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Email, value)
            End Set
        End Property

    End Class

End Namespace
