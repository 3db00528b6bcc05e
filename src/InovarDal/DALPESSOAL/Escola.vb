Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Escola of the Pessoal database.</summary>
    Public Class Escola
        Inherits ActiveRecord(Of Escola)

        ''' <summary>
        ''' The arguments name the database and the table Escola, then the key PK_Escola twice, then
        ''' 49 column names. Each name must equal the matching Columns constant, because the
        ''' properties fetch and store values by that text.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Escola", "PK_Escola", "PK_Escola", "NomeEscola", "NomeEscolaImpressao", "MoradaEscola", "Id_Codigo_Postal", "Fk_EscolaMISI", "CodigoEscolaMISI", "Telefone", "Telemovel", "Fax", "Email", "Id_Distrito", "Id_Concelho", "Id_Freguesia", "Nc", "Nib", "Iban", "Swift_Bic", "CodigoServicoCPME", "Fk_Dre", "LocalidadeImpressao", "Codigo_Orgao", "Codigo_Orgao_Adm", "Pres_Cd", "Sexo_Cd", "Sexo_Sa", "SexoTesoureiro", "Chefe_Adm", "Tesoureiro", "EscolaMin", "EscolaSE", "EscolaCap", "EscolaDiv", "EscolaSub", "CodigoSS", "NumeroSS", "CodigoCGA", "DescricaoCGA", "NumGuiaCGA", "ReferenciaTransfCGA", "EmailParaVencimentos", "DataPortaria", "Data_Inicio_Actividade", "EscolaPrivada", "PortariaEscola", "ObsPortaria", "Cod_Cliente", "N_Alvara", "NIFRepresentanteLegal", "Fk_TipoContratoME")

        ''' <summary>
        ''' The base class reads the table definition through this override. Returning the single
        ''' shared Schema keeps all Escola instances on the same column list.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Nothing is loaded, so the record starts empty and is filled through the setters.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' LoadByKey fills the record from the row whose PK_Escola equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' LoadByParam fills the record from a row whose columnName holds value. Using a Columns
        ''' constant keeps the name in step with the schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Renaming or adding a column means editing both the Schema list and this class. No typed
        ''' property is declared for the key.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const PK_Escola As String = "PK_Escola"
            Public Const NomeEscola As String = "NomeEscola"
            Public Const NomeEscolaImpressao As String = "NomeEscolaImpressao"
            Public Const MoradaEscola As String = "MoradaEscola"
            Public Const Id_Codigo_Postal As String = "Id_Codigo_Postal"
            Public Const Fk_EscolaMISI As String = "Fk_EscolaMISI"
            Public Const CodigoEscolaMISI As String = "CodigoEscolaMISI"
            Public Const Telefone As String = "Telefone"
            Public Const Telemovel As String = "Telemovel"
            Public Const Fax As String = "Fax"
            Public Const Email As String = "Email"
            Public Const Id_Distrito As String = "Id_Distrito"
            Public Const Id_Concelho As String = "Id_Concelho"
            Public Const Id_Freguesia As String = "Id_Freguesia"
            Public Const Nc As String = "Nc"
            Public Const Nib As String = "Nib"
            Public Const Iban As String = "Iban"
            Public Const Swift_Bic As String = "Swift_Bic"
            Public Const CodigoServicoCPME As String = "CodigoServicoCPME"
            Public Const Fk_Dre As String = "Fk_Dre"
            Public Const LocalidadeImpressao As String = "LocalidadeImpressao"
            Public Const Codigo_Orgao As String = "Codigo_Orgao"
            Public Const Codigo_Orgao_Adm As String = "Codigo_Orgao_Adm"
            Public Const Pres_Cd As String = "Pres_Cd"
            Public Const Sexo_Cd As String = "Sexo_Cd"
            Public Const Sexo_Sa As String = "Sexo_Sa"
            Public Const SexoTesoureiro As String = "SexoTesoureiro"
            Public Const Chefe_Adm As String = "Chefe_Adm"
            Public Const Tesoureiro As String = "Tesoureiro"
            Public Const EscolaMin As String = "EscolaMin"
            Public Const EscolaSE As String = "EscolaSE"
            Public Const EscolaCap As String = "EscolaCap"
            Public Const EscolaDiv As String = "EscolaDiv"
            Public Const EscolaSub As String = "EscolaSub"
            Public Const CodigoSS As String = "CodigoSS"
            Public Const NumeroSS As String = "NumeroSS"
            Public Const CodigoCGA As String = "CodigoCGA"
            Public Const DescricaoCGA As String = "DescricaoCGA"
            Public Const NumGuiaCGA As String = "NumGuiaCGA"
            Public Const ReferenciaTransfCGA As String = "ReferenciaTransfCGA"
            Public Const EmailParaVencimentos As String = "EmailParaVencimentos"
            Public Const DataPortaria As String = "DataPortaria"
            Public Const Data_Inicio_Actividade As String = "Data_Inicio_Actividade"
            Public Const EscolaPrivada As String = "EscolaPrivada"
            Public Const PortariaEscola As String = "PortariaEscola"
            Public Const ObsPortaria As String = "ObsPortaria"
            Public Const Cod_Cliente As String = "Cod_Cliente"
            Public Const N_Alvara As String = "N_Alvara"
            Public Const NIFRepresentanteLegal As String = "NIFRepresentanteLegal"
            Public Const Fk_TipoContratoME As String = "Fk_TipoContratoME"
        End Class

        ''' <summary>
        ''' NomeEscola and NomeEscolaImpressao are independent columns. Nothing here copies one into
        ''' the other, so setting one leaves the other as it was.
        ''' </summary>
        Public Property NomeEscola As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeEscola)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NomeEscola, value)
            End Set
        End Property

        Public Property NomeEscolaImpressao As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeEscolaImpressao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NomeEscolaImpressao, value)
            End Set
        End Property

        ''' <summary>
        ''' The address is a single free-text column.
        ''' </summary>
        Public Property MoradaEscola As String
            Get
                Return GetColumnValue(Of String)(Columns.MoradaEscola)
            End Get
            Set(value As String)
                SetColumnValue(Columns.MoradaEscola, value)
            End Set
        End Property

        ''' <summary>
        ''' This Integer id is paired with a HasValue companion. Because an Integer cannot be null,
        ''' read Id_Codigo_PostalHasValue first. For a null column the companion gives False, even
        ''' though this getter still returns a number.
        ''' </summary>
        Public Property Id_Codigo_Postal As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Codigo_Postal)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_Codigo_Postal, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter is Not IsNull on the column, and the setter passes the flag to SetHasValue in
        ''' the base class. The same pattern repeats for every HasValue property in this class.
        ''' </summary>
        Public Property Id_Codigo_PostalHasValue As Boolean
            Get
                Return Not IsNull(Columns.Id_Codigo_Postal)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Id_Codigo_Postal, value)
            End Set
        End Property

        ''' <summary>
        ''' Fk_EscolaMISI is an Integer with a companion, while CodigoEscolaMISI below is a separate
        ''' String column. The class keeps no link between the two.
        ''' </summary>
        Public Property Fk_EscolaMISI As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_EscolaMISI)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_EscolaMISI, value)
            End Set
        End Property

        Public Property Fk_EscolaMISIHasValue As Boolean
            Get
                Return Not IsNull(Columns.Fk_EscolaMISI)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Fk_EscolaMISI, value)
            End Set
        End Property

        Public Property CodigoEscolaMISI As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoEscolaMISI)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CodigoEscolaMISI, value)
            End Set
        End Property

        ''' <summary>
        ''' Telefone, Telemovel and Fax are Strings, so leading zeros, spaces and plus signs survive
        ''' as stored.
        ''' </summary>
        Public Property Telefone As String
            Get
                Return GetColumnValue(Of String)(Columns.Telefone)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Telefone, value)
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

        Public Property Fax As String
            Get
                Return GetColumnValue(Of String)(Columns.Fax)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Fax, value)
            End Set
        End Property

        ''' <summary>
        ''' The e-mail address is plain text, not validated here.
        ''' </summary>
        Public Property Email As String
            Get
                Return GetColumnValue(Of String)(Columns.Email)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Email, value)
            End Set
        End Property

        ''' <summary>
        ''' Id_Distrito, Id_Concelho and Id_Freguesia are each an Integer with its own HasValue
        ''' companion. They are set independently, and this class does not check that they agree.
        ''' </summary>
        Public Property Id_Distrito As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Distrito)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_Distrito, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern: True only when the column is not null.
        ''' </summary>
        Public Property Id_DistritoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Id_Distrito)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Id_Distrito, value)
            End Set
        End Property

        Public Property Id_Concelho As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Concelho)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_Concelho, value)
            End Set
        End Property

        Public Property Id_ConcelhoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Id_Concelho)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Id_Concelho, value)
            End Set
        End Property

        Public Property Id_Freguesia As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Freguesia)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id_Freguesia, value)
            End Set
        End Property

        Public Property Id_FreguesiaHasValue As Boolean
            Get
                Return Not IsNull(Columns.Id_Freguesia)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Id_Freguesia, value)
            End Set
        End Property

        ''' <summary>
        ''' Nc and Nib are free text.
        ''' </summary>
        Public Property Nc As String
            Get
                Return GetColumnValue(Of String)(Columns.Nc)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nc, value)
            End Set
        End Property

        Public Property Nib As String
            Get
                Return GetColumnValue(Of String)(Columns.Nib)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nib, value)
            End Set
        End Property

        ''' <summary>
        ''' Iban and Swift_Bic are returned exactly as stored, with no format or checksum test in
        ''' this class.
        ''' </summary>
        Public Property Iban As String
            Get
                Return GetColumnValue(Of String)(Columns.Iban)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Iban, value)
            End Set
        End Property

        Public Property Swift_Bic As String
            Get
                Return GetColumnValue(Of String)(Columns.Swift_Bic)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Swift_Bic, value)
            End Set
        End Property

        ''' <summary>
        ''' CodigoServicoCPME is a String even though it is a code, so values are compared as text
        ''' by any caller.
        ''' </summary>
        Public Property CodigoServicoCPME As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoServicoCPME)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CodigoServicoCPME, value)
            End Set
        End Property

        ''' <summary>
        ''' Fk_Dre is a plain Integer with a companion, and this class loads no related record from
        ''' it. Check Fk_DreHasValue before using the number.
        ''' </summary>
        Public Property Fk_Dre As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Dre)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Dre, value)
            End Set
        End Property

        Public Property Fk_DreHasValue As Boolean
            Get
                Return Not IsNull(Columns.Fk_Dre)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Fk_Dre, value)
            End Set
        End Property

        ''' <summary>
        ''' LocalidadeImpressao is free text, set independently of the address and location ids.
        ''' </summary>
        Public Property LocalidadeImpressao As String
            Get
                Return GetColumnValue(Of String)(Columns.LocalidadeImpressao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.LocalidadeImpressao, value)
            End Set
        End Property

        ''' <summary>
        ''' Codigo_Orgao and Codigo_Orgao_Adm are separate Integers, each with its own HasValue
        ''' companion.
        ''' </summary>
        Public Property Codigo_Orgao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Codigo_Orgao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Codigo_Orgao, value)
            End Set
        End Property

        ''' <summary>
        ''' As with the other nullable Integers, False here means the column is null, whatever
        ''' Codigo_Orgao returns.
        ''' </summary>
        Public Property Codigo_OrgaoHasValue As Boolean
            Get
                Return Not IsNull(Columns.Codigo_Orgao)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Codigo_Orgao, value)
            End Set
        End Property

        Public Property Codigo_Orgao_Adm As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Codigo_Orgao_Adm)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Codigo_Orgao_Adm, value)
            End Set
        End Property

        Public Property Codigo_Orgao_AdmHasValue As Boolean
            Get
                Return Not IsNull(Columns.Codigo_Orgao_Adm)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Codigo_Orgao_Adm, value)
            End Set
        End Property

        ''' <summary>
        ''' Pres_Cd, Sexo_Cd, Sexo_Sa and SexoTesoureiro are Strings with no allowed-value check in
        ''' this class.
        ''' </summary>
        Public Property Pres_Cd As String
            Get
                Return GetColumnValue(Of String)(Columns.Pres_Cd)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Pres_Cd, value)
            End Set
        End Property

        Public Property Sexo_Cd As String
            Get
                Return GetColumnValue(Of String)(Columns.Sexo_Cd)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Sexo_Cd, value)
            End Set
        End Property

        Public Property Sexo_Sa As String
            Get
                Return GetColumnValue(Of String)(Columns.Sexo_Sa)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Sexo_Sa, value)
            End Set
        End Property

        Public Property SexoTesoureiro As String
            Get
                Return GetColumnValue(Of String)(Columns.SexoTesoureiro)
            End Get
            Set(value As String)
                SetColumnValue(Columns.SexoTesoureiro, value)
            End Set
        End Property

        ''' <summary>
        ''' Chefe_Adm and Tesoureiro are free-text columns.
        ''' </summary>
        Public Property Chefe_Adm As String
            Get
                Return GetColumnValue(Of String)(Columns.Chefe_Adm)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Chefe_Adm, value)
            End Set
        End Property

        Public Property Tesoureiro As String
            Get
                Return GetColumnValue(Of String)(Columns.Tesoureiro)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Tesoureiro, value)
            End Set
        End Property

        ''' <summary>
        ''' EscolaMin, EscolaSE, EscolaCap, EscolaDiv and EscolaSub are five independent String
        ''' columns, each passed through unchanged.
        ''' </summary>
        Public Property EscolaMin As String
            Get
                Return GetColumnValue(Of String)(Columns.EscolaMin)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EscolaMin, value)
            End Set
        End Property

        Public Property EscolaSE As String
            Get
                Return GetColumnValue(Of String)(Columns.EscolaSE)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EscolaSE, value)
            End Set
        End Property

        Public Property EscolaCap As String
            Get
                Return GetColumnValue(Of String)(Columns.EscolaCap)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EscolaCap, value)
            End Set
        End Property

        Public Property EscolaDiv As String
            Get
                Return GetColumnValue(Of String)(Columns.EscolaDiv)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EscolaDiv, value)
            End Set
        End Property

        Public Property EscolaSub As String
            Get
                Return GetColumnValue(Of String)(Columns.EscolaSub)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EscolaSub, value)
            End Set
        End Property

        ''' <summary>
        ''' CodigoSS and NumeroSS are Strings, while CodigoCGA below is a nullable Integer. The two
        ''' groups differ in type, so they cannot be handled alike.
        ''' </summary>
        Public Property CodigoSS As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoSS)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CodigoSS, value)
            End Set
        End Property

        Public Property NumeroSS As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroSS)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NumeroSS, value)
            End Set
        End Property

        ''' <summary>
        ''' This Integer has a HasValue companion. A null column gives CodigoCGAHasValue = False,
        ''' while this getter still yields an Integer.
        ''' </summary>
        Public Property CodigoCGA As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.CodigoCGA)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.CodigoCGA, value)
            End Set
        End Property

        Public Property CodigoCGAHasValue As Boolean
            Get
                Return Not IsNull(Columns.CodigoCGA)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.CodigoCGA, value)
            End Set
        End Property

        ''' <summary>
        ''' DescricaoCGA, NumGuiaCGA and ReferenciaTransfCGA are kept as text, even where they hold
        ''' numbers or references.
        ''' </summary>
        Public Property DescricaoCGA As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoCGA)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescricaoCGA, value)
            End Set
        End Property

        Public Property NumGuiaCGA As String
            Get
                Return GetColumnValue(Of String)(Columns.NumGuiaCGA)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NumGuiaCGA, value)
            End Set
        End Property

        Public Property ReferenciaTransfCGA As String
            Get
                Return GetColumnValue(Of String)(Columns.ReferenciaTransfCGA)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ReferenciaTransfCGA, value)
            End Set
        End Property

        ''' <summary>
        ''' The address is stored as one String, so splitting several addresses is up to the reader.
        ''' </summary>
        Public Property EmailParaVencimentos As String
            Get
                Return GetColumnValue(Of String)(Columns.EmailParaVencimentos)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EmailParaVencimentos, value)
            End Set
        End Property

        ''' <summary>
        ''' A Date cannot hold null, so use DataPortariaHasValue to tell a stored date from an
        ''' absent one before trusting this value.
        ''' </summary>
        Public Property DataPortaria As Date
            Get
                Return GetColumnValue(Of Date)(Columns.DataPortaria)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataPortaria, value)
            End Set
        End Property

        Public Property DataPortariaHasValue As Boolean
            Get
                Return Not IsNull(Columns.DataPortaria)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.DataPortaria, value)
            End Set
        End Property

        ''' <summary>
        ''' Data_Inicio_Actividade follows the same Date-plus-companion pattern as DataPortaria.
        ''' </summary>
        Public Property Data_Inicio_Actividade As Date
            Get
                Return GetColumnValue(Of Date)(Columns.Data_Inicio_Actividade)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.Data_Inicio_Actividade, value)
            End Set
        End Property

        Public Property Data_Inicio_ActividadeHasValue As Boolean
            Get
                Return Not IsNull(Columns.Data_Inicio_Actividade)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Data_Inicio_Actividade, value)
            End Set
        End Property

        ''' <summary>
        ''' Together with its companion, this flag gives three states: True, False, or no value. For
        ''' a null column EscolaPrivadaHasValue is False, whatever this getter returns.
        ''' </summary>
        Public Property EscolaPrivada As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.EscolaPrivada)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.EscolaPrivada, value)
            End Set
        End Property

        Public Property EscolaPrivadaHasValue As Boolean
            Get
                Return Not IsNull(Columns.EscolaPrivada)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.EscolaPrivada, value)
            End Set
        End Property

        ''' <summary>
        ''' PortariaEscola and ObsPortaria are text columns, separate from the DataPortaria date
        ''' above.
        ''' </summary>
        Public Property PortariaEscola As String
            Get
                Return GetColumnValue(Of String)(Columns.PortariaEscola)
            End Get
            Set(value As String)
                SetColumnValue(Columns.PortariaEscola, value)
            End Set
        End Property

        Public Property ObsPortaria As String
            Get
                Return GetColumnValue(Of String)(Columns.ObsPortaria)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ObsPortaria, value)
            End Set
        End Property

        ''' <summary>
        ''' Cod_Cliente and N_Alvara are Strings, passed through unchanged.
        ''' </summary>
        Public Property Cod_Cliente As String
            Get
                Return GetColumnValue(Of String)(Columns.Cod_Cliente)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Cod_Cliente, value)
            End Set
        End Property

        Public Property N_Alvara As String
            Get
                Return GetColumnValue(Of String)(Columns.N_Alvara)
            End Get
            Set(value As String)
                SetColumnValue(Columns.N_Alvara, value)
            End Set
        End Property

        ''' <summary>
        ''' NIFRepresentanteLegal is kept as a String, so the digits are not parsed or checked here.
        ''' </summary>
        Public Property NIFRepresentanteLegal As String
            Get
                Return GetColumnValue(Of String)(Columns.NIFRepresentanteLegal)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NIFRepresentanteLegal, value)
            End Set
        End Property

        ''' <summary>
        ''' Fk_TipoContratoME is declared without a HasValue companion, so the typed Integer is the
        ''' only view this class gives of the column.
        ''' </summary>
        Public Property Fk_TipoContratoME As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_TipoContratoME)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_TipoContratoME, value)
            End Set
        End Property

    End Class

End Namespace
