Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table Config of the Pessoal database.</summary>
    Public Class Config
        Inherits ActiveRecord(Of Config)

        ''' <summary>
        ''' The arguments name the database, the table and the key column, then give the key again
        ''' followed by 31 column names. Each of those names must equal a Columns constant, since
        ''' the properties look values up by that text.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "Config", "Pk_Config", "Pk_Config", "Smtp", "LoginContaMail", "PasswContaMail", "PortaSMTP", "AutenticacaoMail", "RemetenteAlternativoEmail", "EmailResponderPara", "UtilizaGestaoProcessos", "UtilizaGestaoProcessosVenc", "Fk_FuncResponsavelVenc", "WebServerSige3", "PortalUnicardSIGE", "EmailsParaComunicacaoFaltas", "MultiMoeda", "SiglaMultimoeda", "DescricaoMultimoeda", "DescricaoMultimoedaPlural", "TrataNumDiasSSHorIncompletos", "Aniversario_EmailCC", "Aniversario_Assunto", "Aniversario_Texto", "EmailAniversarioConfigHora", "EmailAniversarioHoraEnvio", "UsarEmailInstParaEnvio", "ExportaDadosParaSIGA", "EndPointSigaFaltas", "LoginSigaFaltas", "PasswSigaFaltas", "ComunFaltaGestorSupervisor", "TipoTaxaIRSRetroativos", "TemposDoHorarioCompl22Horas")

        ''' <summary>
        ''' The base class asks for the table definition here. Handing back the shared Schema keeps
        ''' every instance on one definition.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' No load happens, so the record starts empty and is filled through the setters.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' LoadByKey fills this record from the row whose Pk_Config equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' LoadByParam fills the record from a row where columnName holds value. Use a Columns
        ''' constant so the name matches the schema.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Adding or renaming a column takes two edits, one in the Schema list and one here. A
        ''' property whose constant is missing from Schema would look up a column the table
        ''' definition does not have.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_Config As String = "Pk_Config"
            Public Const Smtp As String = "Smtp"
            Public Const LoginContaMail As String = "LoginContaMail"
            Public Const PasswContaMail As String = "PasswContaMail"
            Public Const PortaSMTP As String = "PortaSMTP"
            Public Const AutenticacaoMail As String = "AutenticacaoMail"
            Public Const RemetenteAlternativoEmail As String = "RemetenteAlternativoEmail"
            Public Const EmailResponderPara As String = "EmailResponderPara"
            Public Const UtilizaGestaoProcessos As String = "UtilizaGestaoProcessos"
            Public Const UtilizaGestaoProcessosVenc As String = "UtilizaGestaoProcessosVenc"
            Public Const Fk_FuncResponsavelVenc As String = "Fk_FuncResponsavelVenc"
            Public Const WebServerSige3 As String = "WebServerSige3"
            Public Const PortalUnicardSIGE As String = "PortalUnicardSIGE"
            Public Const EmailsParaComunicacaoFaltas As String = "EmailsParaComunicacaoFaltas"
            Public Const MultiMoeda As String = "MultiMoeda"
            Public Const SiglaMultimoeda As String = "SiglaMultimoeda"
            Public Const DescricaoMultimoeda As String = "DescricaoMultimoeda"
            Public Const DescricaoMultimoedaPlural As String = "DescricaoMultimoedaPlural"
            Public Const TrataNumDiasSSHorIncompletos As String = "TrataNumDiasSSHorIncompletos"
            Public Const Aniversario_EmailCC As String = "Aniversario_EmailCC"
            Public Const Aniversario_Assunto As String = "Aniversario_Assunto"
            Public Const Aniversario_Texto As String = "Aniversario_Texto"
            Public Const EmailAniversarioConfigHora As String = "EmailAniversarioConfigHora"
            Public Const EmailAniversarioHoraEnvio As String = "EmailAniversarioHoraEnvio"
            Public Const UsarEmailInstParaEnvio As String = "UsarEmailInstParaEnvio"
            Public Const ExportaDadosParaSIGA As String = "ExportaDadosParaSIGA"
            Public Const EndPointSigaFaltas As String = "EndPointSigaFaltas"
            Public Const LoginSigaFaltas As String = "LoginSigaFaltas"
            Public Const PasswSigaFaltas As String = "PasswSigaFaltas"
            Public Const ComunFaltaGestorSupervisor As String = "ComunFaltaGestorSupervisor"
            Public Const TipoTaxaIRSRetroativos As String = "TipoTaxaIRSRetroativos"
            Public Const TemposDoHorarioCompl22Horas As String = "TemposDoHorarioCompl22Horas"
        End Class

        ''' <summary>
        ''' Smtp and PortaSMTP are both String. The port comes back as text, so any conversion to a
        ''' number happens in the caller.
        ''' </summary>
        Public Property Smtp As String
            Get
                Return GetColumnValue(Of String)(Columns.Smtp)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Smtp, value)
            End Set
        End Property

        ''' <summary>
        ''' The login and the password below are passed through as text, with no transformation in
        ''' this class.
        ''' </summary>
        Public Property LoginContaMail As String
            Get
                Return GetColumnValue(Of String)(Columns.LoginContaMail)
            End Get
            Set(value As String)
                SetColumnValue(Columns.LoginContaMail, value)
            End Set
        End Property

        Public Property PasswContaMail As String
            Get
                Return GetColumnValue(Of String)(Columns.PasswContaMail)
            End Get
            Set(value As String)
                SetColumnValue(Columns.PasswContaMail, value)
            End Set
        End Property

        Public Property PortaSMTP As String
            Get
                Return GetColumnValue(Of String)(Columns.PortaSMTP)
            End Get
            Set(value As String)
                SetColumnValue(Columns.PortaSMTP, value)
            End Set
        End Property

        ''' <summary>
        ''' This is a plain Boolean view of the column. Because Boolean cannot hold null, read
        ''' AutenticacaoMailHasValue first when a missing value matters.
        ''' </summary>
        Public Property AutenticacaoMail As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.AutenticacaoMail)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.AutenticacaoMail, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter returns Not IsNull(column), so it is True only when the column holds a value,
        ''' and the setter hands the flag to SetHasValue. For example, a row where the column is
        ''' null gives False here, while AutenticacaoMail still returns some Boolean.
        ''' </summary>
        Public Property AutenticacaoMailHasValue As Boolean
            Get
                Return Not IsNull(Columns.AutenticacaoMail)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.AutenticacaoMail, value)
            End Set
        End Property

        ''' <summary>
        ''' The alternative sender and the reply-to address are kept as independent text columns,
        ''' and nothing here checks one against the other.
        ''' </summary>
        Public Property RemetenteAlternativoEmail As String
            Get
                Return GetColumnValue(Of String)(Columns.RemetenteAlternativoEmail)
            End Get
            Set(value As String)
                SetColumnValue(Columns.RemetenteAlternativoEmail, value)
            End Set
        End Property

        Public Property EmailResponderPara As String
            Get
                Return GetColumnValue(Of String)(Columns.EmailResponderPara)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EmailResponderPara, value)
            End Set
        End Property

        ''' <summary>
        ''' UtilizaGestaoProcessos and UtilizaGestaoProcessosVenc are separate flags, each with its
        ''' own HasValue companion. Setting one does not touch the other.
        ''' </summary>
        Public Property UtilizaGestaoProcessos As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.UtilizaGestaoProcessos)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.UtilizaGestaoProcessos, value)
            End Set
        End Property

        Public Property UtilizaGestaoProcessosHasValue As Boolean
            Get
                Return Not IsNull(Columns.UtilizaGestaoProcessos)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.UtilizaGestaoProcessos, value)
            End Set
        End Property

        Public Property UtilizaGestaoProcessosVenc As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.UtilizaGestaoProcessosVenc)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.UtilizaGestaoProcessosVenc, value)
            End Set
        End Property

        Public Property UtilizaGestaoProcessosVencHasValue As Boolean
            Get
                Return Not IsNull(Columns.UtilizaGestaoProcessosVenc)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.UtilizaGestaoProcessosVenc, value)
            End Set
        End Property

        ''' <summary>
        ''' This foreign-key id is a plain Integer, and this class loads no related record from it.
        ''' Check Fk_FuncResponsavelVencHasValue before reading it, to tell an unset link apart from
        ''' a stored number.
        ''' </summary>
        Public Property Fk_FuncResponsavelVenc As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_FuncResponsavelVenc)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_FuncResponsavelVenc, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter is True only when the key column is not null. The setter passes the flag to
        ''' SetHasValue in the base class.
        ''' </summary>
        Public Property Fk_FuncResponsavelVencHasValue As Boolean
            Get
                Return Not IsNull(Columns.Fk_FuncResponsavelVenc)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.Fk_FuncResponsavelVenc, value)
            End Set
        End Property

        ''' <summary>
        ''' WebServerSige3 and PortalUnicardSIGE are returned exactly as stored, with no parsing
        ''' into an address type here.
        ''' </summary>
        Public Property WebServerSige3 As String
            Get
                Return GetColumnValue(Of String)(Columns.WebServerSige3)
            End Get
            Set(value As String)
                SetColumnValue(Columns.WebServerSige3, value)
            End Set
        End Property

        Public Property PortalUnicardSIGE As String
            Get
                Return GetColumnValue(Of String)(Columns.PortalUnicardSIGE)
            End Get
            Set(value As String)
                SetColumnValue(Columns.PortalUnicardSIGE, value)
            End Set
        End Property

        ''' <summary>
        ''' This is a single String column, so splitting it into several addresses is left to
        ''' whoever reads it.
        ''' </summary>
        Public Property EmailsParaComunicacaoFaltas As String
            Get
                Return GetColumnValue(Of String)(Columns.EmailsParaComunicacaoFaltas)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EmailsParaComunicacaoFaltas, value)
            End Set
        End Property

        ''' <summary>
        ''' MultiMoeda is a flag with a HasValue companion. The three text columns after it are read
        ''' on their own, and this class does not require them to be filled when the flag is set.
        ''' </summary>
        Public Property MultiMoeda As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.MultiMoeda)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.MultiMoeda, value)
            End Set
        End Property

        Public Property MultiMoedaHasValue As Boolean
            Get
                Return Not IsNull(Columns.MultiMoeda)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.MultiMoeda, value)
            End Set
        End Property

        ''' <summary>
        ''' SiglaMultimoeda, DescricaoMultimoeda and DescricaoMultimoedaPlural are three free-text
        ''' columns. Singular and plural are stored separately rather than derived.
        ''' </summary>
        Public Property SiglaMultimoeda As String
            Get
                Return GetColumnValue(Of String)(Columns.SiglaMultimoeda)
            End Get
            Set(value As String)
                SetColumnValue(Columns.SiglaMultimoeda, value)
            End Set
        End Property

        Public Property DescricaoMultimoeda As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoMultimoeda)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescricaoMultimoeda, value)
            End Set
        End Property

        Public Property DescricaoMultimoedaPlural As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoMultimoedaPlural)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescricaoMultimoedaPlural, value)
            End Set
        End Property

        ''' <summary>
        ''' This is a Boolean flag paired with a HasValue companion, so three states can be told
        ''' apart: True, False, and no value.
        ''' </summary>
        Public Property TrataNumDiasSSHorIncompletos As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.TrataNumDiasSSHorIncompletos)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.TrataNumDiasSSHorIncompletos, value)
            End Set
        End Property

        Public Property TrataNumDiasSSHorIncompletosHasValue As Boolean
            Get
                Return Not IsNull(Columns.TrataNumDiasSSHorIncompletos)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.TrataNumDiasSSHorIncompletos, value)
            End Set
        End Property

        ''' <summary>
        ''' The CC address, the subject and the body text are three separate String columns, kept as
        ''' they are stored.
        ''' </summary>
        Public Property Aniversario_EmailCC As String
            Get
                Return GetColumnValue(Of String)(Columns.Aniversario_EmailCC)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Aniversario_EmailCC, value)
            End Set
        End Property

        Public Property Aniversario_Assunto As String
            Get
                Return GetColumnValue(Of String)(Columns.Aniversario_Assunto)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Aniversario_Assunto, value)
            End Set
        End Property

        Public Property Aniversario_Texto As String
            Get
                Return GetColumnValue(Of String)(Columns.Aniversario_Texto)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Aniversario_Texto, value)
            End Set
        End Property

        ''' <summary>
        ''' EmailAniversarioConfigHora is a Boolean with a companion. The hour it relates to,
        ''' EmailAniversarioHoraEnvio, is a String, so it is not parsed into a time here.
        ''' </summary>
        Public Property EmailAniversarioConfigHora As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.EmailAniversarioConfigHora)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.EmailAniversarioConfigHora, value)
            End Set
        End Property

        Public Property EmailAniversarioConfigHoraHasValue As Boolean
            Get
                Return Not IsNull(Columns.EmailAniversarioConfigHora)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.EmailAniversarioConfigHora, value)
            End Set
        End Property

        ''' <summary>
        ''' The value is kept as text, so its format is whatever the writer stored.
        ''' </summary>
        Public Property EmailAniversarioHoraEnvio As String
            Get
                Return GetColumnValue(Of String)(Columns.EmailAniversarioHoraEnvio)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EmailAniversarioHoraEnvio, value)
            End Set
        End Property

        ''' <summary>
        ''' UsarEmailInstParaEnvio follows the same flag-plus-HasValue pattern as the other nullable
        ''' Booleans in this class.
        ''' </summary>
        Public Property UsarEmailInstParaEnvio As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.UsarEmailInstParaEnvio)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.UsarEmailInstParaEnvio, value)
            End Set
        End Property

        Public Property UsarEmailInstParaEnvioHasValue As Boolean
            Get
                Return Not IsNull(Columns.UsarEmailInstParaEnvio)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.UsarEmailInstParaEnvio, value)
            End Set
        End Property

        ''' <summary>
        ''' ExportaDadosParaSIGA has a companion at the next property. The endpoint, login and
        ''' password columns that follow are plain strings, independent of this flag.
        ''' </summary>
        Public Property ExportaDadosParaSIGA As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ExportaDadosParaSIGA)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.ExportaDadosParaSIGA, value)
            End Set
        End Property

        Public Property ExportaDadosParaSIGAHasValue As Boolean
            Get
                Return Not IsNull(Columns.ExportaDadosParaSIGA)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.ExportaDadosParaSIGA, value)
            End Set
        End Property

        ''' <summary>
        ''' The endpoint is stored as text and is not validated as an address here.
        ''' </summary>
        Public Property EndPointSigaFaltas As String
            Get
                Return GetColumnValue(Of String)(Columns.EndPointSigaFaltas)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EndPointSigaFaltas, value)
            End Set
        End Property

        Public Property LoginSigaFaltas As String
            Get
                Return GetColumnValue(Of String)(Columns.LoginSigaFaltas)
            End Get
            Set(value As String)
                SetColumnValue(Columns.LoginSigaFaltas, value)
            End Set
        End Property

        ''' <summary>
        ''' The password is returned and stored as the same text, with no transformation in this
        ''' class.
        ''' </summary>
        Public Property PasswSigaFaltas As String
            Get
                Return GetColumnValue(Of String)(Columns.PasswSigaFaltas)
            End Get
            Set(value As String)
                SetColumnValue(Columns.PasswSigaFaltas, value)
            End Set
        End Property

        ''' <summary>
        ''' This Boolean flag has a HasValue companion. Read the companion first when an unset value
        ''' must not be taken as False or True.
        ''' </summary>
        Public Property ComunFaltaGestorSupervisor As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ComunFaltaGestorSupervisor)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.ComunFaltaGestorSupervisor, value)
            End Set
        End Property

        Public Property ComunFaltaGestorSupervisorHasValue As Boolean
            Get
                Return Not IsNull(Columns.ComunFaltaGestorSupervisor)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.ComunFaltaGestorSupervisor, value)
            End Set
        End Property

        ''' <summary>
        ''' This Integer code has a companion. A null column gives False in
        ''' TipoTaxaIRSRetroativosHasValue, while this getter still returns an Integer.
        ''' </summary>
        Public Property TipoTaxaIRSRetroativos As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.TipoTaxaIRSRetroativos)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.TipoTaxaIRSRetroativos, value)
            End Set
        End Property

        Public Property TipoTaxaIRSRetroativosHasValue As Boolean
            Get
                Return Not IsNull(Columns.TipoTaxaIRSRetroativos)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.TipoTaxaIRSRetroativos, value)
            End Set
        End Property

        ''' <summary>
        ''' TemposDoHorarioCompl22Horas is the last nullable Integer in this class. It follows the
        ''' same pairing as the others: use the HasValue property to tell a stored number from an
        ''' absent one.
        ''' </summary>
        Public Property TemposDoHorarioCompl22Horas As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.TemposDoHorarioCompl22Horas)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.TemposDoHorarioCompl22Horas, value)
            End Set
        End Property

        Public Property TemposDoHorarioCompl22HorasHasValue As Boolean
            Get
                Return Not IsNull(Columns.TemposDoHorarioCompl22Horas)
            End Get
            Set(value As Boolean)
                SetHasValue(Columns.TemposDoHorarioCompl22Horas, value)
            End Set
        End Property

    End Class

End Namespace
