' Keeps the per-user state of the web application in the ASP.NET session of the current request:
' active calendar and school years, the school's identity, address, banking and print details, the
' user's type flags, mail and external-service settings, access-menu data and per-school feature
' switches. Nearly every property reads and writes through the private SessionGet indexer under
' its own fixed string key, so each needs a live request with session state enabled. When a key
' has never been written, most getters return a fixed fallback (0, False, an empty string, Nothing
' for objects, or 1 for the school id), so a value stored as that fallback cannot be told apart
' from one never stored. The setters and getters are independent, so no property checks or updates
' another, and callers must write related values together. Politicas and NomeEscolaPaginaLogin are
' the exception: they sit in Shared fields, so they hold one value for the whole application
' domain rather than one per user.
Imports InovarMais.Core.Web.Extensions.UI

''' <summary>
''' Every member is Shared and the class keeps no instance state, so it is used through the type
''' name and an instance would give no storage of its own.
''' </summary>
Public Class UserHelper

#Region "DADOS DO ANO E MES CIVIL ACTIVO,ID DA ESCOLA,ROLES DO UTILIZADOR"

    ''' <summary>
    ''' A Shared field, not a session entry, so it holds one value for every request and every user
    ''' in the application domain. Only the Politicas property near the end of the class reads or
    ''' writes it, and the last value written is the one all sessions see.
    ''' </summary>
    Private Shared _Politicas As InovarServices.GLOBAL_.Politicas.PoliticasController.Politicas

    ''' <summary>
    ''' Private indexer that every session-backed property goes through, so a property's whole
    ''' storage is the string passed as key. The getter yields Nothing when the session has no entry
    ''' for the key, which is what the Is Nothing tests below rely on. The setter replaces any
    ''' earlier entry stored under the same key.
    ''' </summary>
    Private Shared Property SessionGet(ByVal key As String) As Object
        Get
            ' HttpContext.Current is Nothing when code runs outside a request, such as on a
            ' background thread, and Session is Nothing when the handler has no session state, so
            ' in either case this line throws NullReferenceException instead of returning a
            ' fallback.
            Return System.Web.HttpContext.Current.Session(key)
        End Get
        Set(ByVal value As Object)
            ' Writing through this setter boxes value types such as Integer and Boolean into an
            ' Object, and the matching getter turns them back through Visual Basic's implicit
            ' conversion from Object.
            System.Web.HttpContext.Current.Session(key) = value
        End Set
    End Property

    '---NOVA TABELA PARA DADOS QUE NÃO VARIAM--- 
    Public Shared Property AnoCivilPrograma As Integer
        Get
            ' An unset calendar year reads as 0. That is also what converting Nothing to Integer
            ' would give, so the check keeps the result the same and makes the fallback explicit.
            ' A year explicitly stored as 0 reads identically.
            If SessionGet("current_Session_AnoCivilPrograma") Is Nothing Then
                Return 0 'nota se a escola não tiver seleccionado o ano civil abre sempre o ultimo
            Else
                ' The Object from the session is narrowed to Integer by implicit late-bound
                ' conversion. A boxed Integer written by the setter converts directly, while an
                ' object of an unconvertible type placed under this key by other code would raise
                ' InvalidCastException here instead of returning 0.
                Return SessionGet("current_Session_AnoCivilPrograma")
            End If

        End Get
        Set(ByVal value As Integer)
            ' The boxed year stays in the session until it is overwritten, the entry is removed,
            ' or the session ends. No other property is updated with it.
            SessionGet("current_Session_AnoCivilPrograma") = value
        End Set
    End Property

    Public Shared Property AnoCivilAtivoNaSessao As Integer
        Get
            ' Kept under its own key, separate from AnoCivilPrograma, so setting one leaves the
            ' other unchanged. Both report 0 until written, so after login the two can differ, and
            ' code that needs them equal must set both.
            If SessionGet("current_Session_AnoCivilAtivoNaSessao") Is Nothing Then
                Return 0 'nota se a escola não tiver seleccionado o ano civil abre sempre o ultimo
            Else
                Return SessionGet("current_Session_AnoCivilAtivoNaSessao")
            End If

        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_AnoCivilAtivoNaSessao") = value
        End Set
    End Property
    Public Shared Property AnoLetivoAtivoNaSessao As Integer
        Get
            ' Returns 0 when unset, the same as a stored 0, so callers cannot tell an unloaded
            ' school year from one explicitly set to 0 by this getter alone.
            If SessionGet("current_Session_AnoLetivoAtivoNaSessao") Is Nothing Then
                Return 0
            Else
                Return SessionGet("current_Session_AnoLetivoAtivoNaSessao")
            End If

        End Get
        Set(ByVal value As Integer)
            ' Nothing here updates AnoLectivoTexto when this numeric id changes, so the text and
            ' the id stay consistent only if the caller writes both.
            SessionGet("current_Session_AnoLetivoAtivoNaSessao") = value
        End Set
    End Property

    Public Shared Property AnoLectivoTexto As String 
            Get
            ' The textual school-year label falls back to an empty string, not Nothing, so callers
            ' can concatenate or compare it without a null check.
            If SessionGet("current_Session_AnoLectivoTexto") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_AnoLectivoTexto")
            End If

            End Get
            Set(ByVal value As String)
                SessionGet("current_Session_AnoLectivoTexto") = value
            End Set
    End Property
    Public Shared Property IDDaEscola As Integer
        Get
            ' Unlike the other ids in this class, the school id falls back to 1 instead of 0. A
            ' session that never stored it therefore reports school 1, and testing the result for
            ' 0 never detects the missing value.
            If SessionGet("current_Session_IDDaEscola") Is Nothing Then
                Return 1 'nota temos de resolver isto para nao poder dar erro null se nao der bem
            Else
                ' A stored id goes through the same implicit Object-to-Integer conversion as the
                ' other numeric properties, so only the boxed Integer from the setter is
                ' guaranteed to convert.
                Return SessionGet("current_Session_IDDaEscola")

            End If
        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_IDDaEscola") = value
        End Set
    End Property

    Public Shared Property ConfigAutorizacaoFaltasExecutivo As Boolean
        Get
            ' Boolean settings in this class fall back to False when their key is missing, so a
            ' session that never loaded configuration behaves as if each option were switched off.
            If SessionGet("current_Session_ConfigAutorizacaoFaltasExecutivo") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_ConfigAutorizacaoFaltasExecutivo")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_ConfigAutorizacaoFaltasExecutivo") = value
        End Set
    End Property

    Public Shared Property ActualizacaoBaseDadosEmCurso As Boolean
        Get
            ' Being session-scoped, this flag only marks the session that set it. Other users'
            ' sessions keep their own value, which stays False until each of them writes it.
            If SessionGet("current_Session_ActualizacaoBaseDadosEmCurso") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_ActualizacaoBaseDadosEmCurso")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_ActualizacaoBaseDadosEmCurso") = value
        End Set
    End Property


    '----DADOS DA ESCOLA PARA IMPRESSÃO- 
    Public Shared Property EscolaIDDistritoEscola As Integer
        Get
            ' The district, municipality and parish ids below fall through to a single Return
            ' after an If without Else, reached only when the key exists.
            If SessionGet("current_Session_EscolaIDDistritoEscola") Is Nothing Then
                ' Returning Nothing from a property typed Integer yields 0, so an unset district
                ' id reads as 0, exactly like the ids that return 0 explicitly.
                Return Nothing
            End If
            Return SessionGet("current_Session_EscolaIDDistritoEscola")

        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_EscolaIDDistritoEscola") = value

        End Set
    End Property

    Public Shared Property EscolaIDConcelhoEscola As Integer
        Get
            If SessionGet("current_Session_EscolaIDConcelhoEscola") Is Nothing Then
                ' As with the district id, Nothing becomes 0 for this Integer property, so an
                ' unset municipality id reads as 0.
                Return Nothing
            End If
            Return SessionGet("current_Session_EscolaIDConcelhoEscola")
        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_EscolaIDConcelhoEscola") = value
        End Set
    End Property

    Public Shared Property EscolaIDFreguesiaEscola As Integer
        Get
            If SessionGet("current_Session_EscolaIDFreguesiaEscola") Is Nothing Then
                ' The parish id follows the same pattern, and an unset value reads as 0.
                Return Nothing
            End If
            Return SessionGet("current_Session_EscolaIDFreguesiaEscola")
        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_EscolaIDFreguesiaEscola") = value
        End Set
    End Property

    Public Shared Property EscolaNomeEscolaImpressao As String
        Get
            ' Held under a different key from EscolaNomeEscola, so the name used for printing can
            ' hold a different text from the school name, and setting one never fills in the
            ' other.
            If SessionGet("current_Session_EscolaNomeEscolaImpressao") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNomeEscolaImpressao")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomeEscolaImpressao") = value
        End Set
    End Property

    Public Shared Property EscolaNomeEscola As String
        Get
            ' Empty string when unset, so code that joins this name into larger text gets no
            ' placeholder and no exception.
            If SessionGet("current_Session_EscolaNomeEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNomeEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomeEscola") = value
        End Set
    End Property

    Public Shared Property EscolaIDEscolaMISI As Int32
        Get
            ' Declared Int32, which is the same type as Integer, so it converts and defaults
            ' exactly like the other numeric ids, giving 0 when unset.
            If SessionGet("current_Session_EscolaIDEscolaMISI") Is Nothing Then
                Return 0
            End If
            Return SessionGet("current_Session_EscolaIDEscolaMISI")
        End Get
        Set(ByVal value As Int32)
            SessionGet("current_Session_EscolaIDEscolaMISI") = value
        End Set
    End Property


    Public Shared Property EscolaCodigoEscolaMISI As String
        Get
            ' A String kept under a separate key from the numeric EscolaIDEscolaMISI. Nothing here
            ' derives one from the other, so the two must be stored together to stay consistent.
            If SessionGet("current_Session_EscolaCodigoEscolaMISI") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaCodigoEscolaMISI")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaCodigoEscolaMISI") = value
        End Set
    End Property

    Public Shared Property EscolaNomeTipoOrgaoExecutivo As String
        Get
            ' This and the next few properties each keep one piece of text about the school's
            ' governing bodies under its own key. Each falls back to an empty string independently
            ' of the others.
            If SessionGet("current_Session_EscolaNomeTipoOrgaoExecutivo") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNomeTipoOrgaoExecutivo")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomeTipoOrgaoExecutivo") = value
        End Set
    End Property

    Public Shared Property EscolaSexoTipoOrgaoExecutivo As String
        Get
            ' Stored as a String with no check on its content. Whatever text the setter received
            ' is returned unchanged, and an empty string comes back when nothing was stored.
            If SessionGet("current_Session_EscolaSexoTipoOrgaoExecutivo") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaSexoTipoOrgaoExecutivo")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaSexoTipoOrgaoExecutivo") = value
        End Set
    End Property

    Public Shared Property EscolaNomePresidente As String
        Get
            ' Empty string when unset. There is no link to the body-type properties around it, so
            ' clearing one leaves the rest intact.
            If SessionGet("current_Session_EscolaNomePresidente") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNomePresidente")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomePresidente") = value
        End Set
    End Property

    Public Shared Property EscolaNomeTipoOrgaoAdministrativo As String
        Get
            If SessionGet("current_Session_EscolaNomeTipoOrgaoAdministrativo") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNomeTipoOrgaoAdministrativo")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomeTipoOrgaoAdministrativo") = value
        End Set
    End Property

    Public Shared Property EscolaNomeDoAdministrativo As String
        Get
            ' Independent key. It falls back to an empty string like the surrounding name fields.
            If SessionGet("current_Session_EscolaNomeDoAdministrativo") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNomeDoAdministrativo")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomeDoAdministrativo") = value
        End Set
    End Property

    Public Shared Property EscolaNomeDoTesoureiro As String
        Get
            ' Independent key with an empty-string fallback, like the other name fields in this
            ' group.
            If SessionGet("current_Session_EscolaNomeDoTesoureiro") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNomeDoTesoureiro")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomeDoTesoureiro") = value
        End Set
    End Property

    Public Shared Property EscolaNomeBDGestRec As String
        Get
            ' The only String property in the class whose fallback is non-empty. A session that
            ' never stored the value returns the literal name below instead of an empty string, so
            ' callers always get some name to use.
            If SessionGet("current_Session_EscolaNomeBDGestRec") Is Nothing Then
                Return "VencimentosAcores"
            End If
            Return SessionGet("current_Session_EscolaNomeBDGestRec")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNomeBDGestRec") = value
        End Set
    End Property


    Public Shared Property EscolaMoradaEscola As String
        Get
            ' The address and contact fields that follow each keep their own key and fall back to
            ' an empty string independently, so a partly loaded session yields blanks only for the
            ' fields never written.
            If SessionGet("current_Session_EscolaMoradaEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaMoradaEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaMoradaEscola") = value
        End Set
    End Property

    Public Shared Property EscolaLocalidadeImpressaoEscola As String
        Get
            If SessionGet("current_Session_EscolaLocalidadeImpressaoEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaLocalidadeImpressaoEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaLocalidadeImpressaoEscola") = value
        End Set
    End Property

    Public Shared Property EscolaCodigoPostalEscola As String
        Get
            ' Held as text, so formatting such as a hyphen or leading zeros is kept exactly as
            ' stored.
            If SessionGet("current_Session_EscolaCodigoPostalEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaCodigoPostalEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaCodigoPostalEscola") = value
        End Set
    End Property

    Public Shared Property EscolaTelefoneEscola As String
        Get
            ' Phone, mobile and fax numbers are Strings, so leading zeros and spacing survive. No
            ' validation happens here.
            If SessionGet("current_Session_EscolaTelefoneEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaTelefoneEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaTelefoneEscola") = value
        End Set
    End Property

    Public Shared Property EscolaTelemovelEscola As String
        Get
            If SessionGet("current_Session_EscolaTelemovelEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaTelemovelEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaTelemovelEscola") = value
        End Set
    End Property

    Public Shared Property EscolaFaxEscola As String
        Get
            If SessionGet("current_Session_EscolaFaxEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaFaxEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaFaxEscola") = value
        End Set
    End Property


    Public Shared Property EscolaEmailEscola As String
        Get
            ' The school's general address is kept separate from EscolaEmailVencimentos below, so
            ' the two may differ, and each falls back to an empty string on its own.
            If SessionGet("current_Session_EscolaEmailEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaEmailEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaEmailEscola") = value
        End Set
    End Property

    Public Shared Property EscolaEmailVencimentos As String
        Get
            If SessionGet("current_Session_EscolaEmailVencimentos") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaEmailVencimentos")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaEmailVencimentos") = value
        End Set
    End Property

    Public Shared Property EscolaFreguesiaEscola As String
        Get
            ' The textual parish, municipality and district names are kept apart from the numeric
            ' ids EscolaIDFreguesiaEscola, EscolaIDConcelhoEscola and EscolaIDDistritoEscola.
            ' Nothing here keeps the names and ids consistent.
            If SessionGet("current_Session_EscolaFreguesiaEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaFreguesiaEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaFreguesiaEscola") = value
        End Set
    End Property

    Public Shared Property EscolaConcelhoEscola As String
        Get
            If SessionGet("current_Session_EscolaConcelhoEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaConcelhoEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaConcelhoEscola") = value
        End Set
    End Property

    Public Shared Property EscolaDistritoEscola As String
        Get
            If SessionGet("current_Session_EscolaDistritoEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaDistritoEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaDistritoEscola") = value
        End Set
    End Property

    Public Shared Property EscolaNIFEscola As String
        Get
            ' Tax and bank identifiers are stored as Strings, so leading zeros and letters are
            ' preserved. No format or checksum test is made when they are set or read.
            If SessionGet("current_Session_EscolaNIFEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNIFEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNIFEscola") = value
        End Set
    End Property

    Public Shared Property EscolaNIBEscola As String
        Get
            If SessionGet("current_Session_EscolaNIBEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNIBEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNIBEscola") = value
        End Set
    End Property

    Public Shared Property EscolaIBANEscola As String
        Get
            ' The IBAN has its own key next to the NIB, and neither is derived from the other, so
            ' a session can hold one without the other.
            If SessionGet("current_Session_EscolaIBANEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaIBANEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaIBANEscola") = value
        End Set
    End Property

    Public Shared Property EscolaBICSWIFTEscola As String
        Get
            If SessionGet("current_Session_EscolaBICSWIFTEscola") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaBICSWIFTEscola")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaBICSWIFTEscola") = value
        End Set
    End Property

    Public Shared Property EscolaEscolaContinente As Boolean
        Get
            ' The three region flags that follow are independent keys. Nothing here stops more
            ' than one from being True, and all three read False when unset.
            If SessionGet("current_Session_EscolaEscolaContinente") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_EscolaEscolaContinente")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaEscolaContinente") = value
        End Set
    End Property

    Public Shared Property EscolaEscolaAcores As Boolean
        Get
            If SessionGet("current_Session_EscolaEscolaAcores") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_EscolaEscolaAcores")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaEscolaAcores") = value
        End Set
    End Property

    Public Shared Property EscolaEscolaMadeira As Boolean
        Get
            If SessionGet("current_Session_EscolaEscolaMadeira") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_EscolaEscolaMadeira")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaEscolaMadeira") = value
        End Set
    End Property

    Public Shared Property EscolaCodigoServicoCPME As String
        Get
            ' The service code and the CGA fields below are plain Strings with empty-string
            ' fallbacks. Each is written and read separately.
            If SessionGet("current_Session_EscolaCodigoServicoCPME") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaCodigoServicoCPME")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaCodigoServicoCPME") = value
        End Set
    End Property

    Public Shared Property EscolaCodigoCGA As String
        Get
            If SessionGet("current_Session_EscolaCodigoCGA") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaCodigoCGA")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaCodigoCGA") = value
        End Set
    End Property

    Public Shared Property EscolaDescricaoCGA As String
        Get
            If SessionGet("current_Session_EscolaDescricaoCGA") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaDescricaoCGA")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaDescricaoCGA") = value
        End Set
    End Property

    Public Shared Property EscolaNumGuiaCGA As String
        Get
            ' The guide number is kept as text, so any leading zeros it carries are returned
            ' unchanged.
            If SessionGet("current_Session_EscolaNumGuiaCGA") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNumGuiaCGA")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNumGuiaCGA") = value
        End Set
    End Property

    Public Shared Property EscolaCodigoTransfCGA As String
        Get
            If SessionGet("current_Session_EscolaCodigoTransfCGA") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaCodigoTransfCGA")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaCodigoTransfCGA") = value
        End Set
    End Property

    Public Shared Property EscolaUsaGestaoProcessos As Boolean
        Get
            ' Two separate switches, one general and one for salaries. Each reads False until
            ' written, and setting one does not affect the other.
            If SessionGet("current_Session_EscolaUsaGestaoProcessos") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_EscolaUsaGestaoProcessos")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaUsaGestaoProcessos") = value
        End Set
    End Property

    Public Shared Property EscolaUsaGestaoProcessosVenc As Boolean
        Get
            If SessionGet("current_Session_EscolaUsaGestaoProcessosVenc") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_EscolaUsaGestaoProcessosVenc")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaUsaGestaoProcessosVenc") = value
        End Set
    End Property
    Public Shared Property EscolaGestProcVencFKResponsavel As Integer
        Get
            ' Integer key that reads 0 when unset. It is stored independently of
            ' EscolaUsaGestaoProcessosVenc, so a non-zero value here does not itself mean the
            ' feature is on.
            If SessionGet("current_Session_EscolaGestProcVencFKResponsavel") Is Nothing Then
                Return 0
            End If
            Return SessionGet("current_Session_EscolaGestProcVencFKResponsavel")
        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_EscolaGestProcVencFKResponsavel") = value
        End Set
    End Property

    '-------- CLASSIFICADORES ORGANICOS---------
    Public Shared Property EscolaClassifOrg_MIN As String
        Get
            ' The five organic-classifier parts each have their own key and fall back to an empty
            ' string. Any combined classifier must be assembled by the caller from the separate
            ' values.
            If SessionGet("current_Session_EscolaClassifOrg_MIN") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaClassifOrg_MIN")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaClassifOrg_MIN") = value
        End Set
    End Property


    Public Shared Property EscolaClassifOrg_SEC As String
        Get
            If SessionGet("current_Session_EscolaClassifOrg_SEC") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaClassifOrg_SEC")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaClassifOrg_SEC") = value
        End Set
    End Property


    Public Shared Property EscolaClassifOrg_CAP As String
        Get
            If SessionGet("current_Session_EscolaClassifOrg_CAP") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaClassifOrg_CAP")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaClassifOrg_CAP") = value
        End Set
    End Property


    Public Shared Property EscolaClassifOrg_DIV As String
        Get
            If SessionGet("current_Session_EscolaClassifOrg_DIV") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaClassifOrg_DIV")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaClassifOrg_DIV") = value
        End Set
    End Property

    Public Shared Property EscolaClassifOrg_SUB As String
        Get
            If SessionGet("current_Session_EscolaClassifOrg_SUB") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaClassifOrg_SUB")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaClassifOrg_SUB") = value
        End Set
    End Property


    '--------------NIFSS--------------------
    Public Shared Property EscolaCodigo_SS As String
        Get
            ' The code and number below are Strings under separate keys, so a session may hold one
            ' without the other, and leading zeros are preserved.
            If SessionGet("current_Session_EscolaCodigo_SS") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaCodigo_SS")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaCodigo_SS") = value
        End Set
    End Property

    Public Shared Property EscolaNumero_SS As String
        Get
            If SessionGet("current_Session_EscolaNumero_SS") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EscolaNumero_SS")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaNumero_SS") = value
        End Set
    End Property
    '---------------------------------------------------


    Public Shared Property TipoIDUtilizadorProgramaPKPessoal As Integer
        Get
            ' Falls back to 0 when unset. It is kept apart from
            ' TipoIDUtilizadorProgramaPKUtilizador further down, so the two ids can hold different
            ' values.
            If SessionGet("current_Session_TipoIDUtilizadorProgramaPKPessoal") Is Nothing Then
                Return 0
            End If
            Return SessionGet("current_Session_TipoIDUtilizadorProgramaPKPessoal")
        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_TipoIDUtilizadorProgramaPKPessoal") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaInovar As Boolean
        Get
            ' The user-type flags that follow are separate keys. Nothing in this class keeps them
            ' mutually exclusive, so several can be True at once, and all read False until the
            ' setter writes them.
            If SessionGet("current_Session_TipoUtilizadorProgramaInovar") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaInovar")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaInovar") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaInovar_Base As Boolean
        Get
            If SessionGet("current_Session_TipoUtilizadorProgramaInovar_Base") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaInovar_Base")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaInovar_Base") = value
        End Set
    End Property
    Public Shared Property TipoUtilizadorProgramaAdministrador As Boolean
        Get
            ' False when unset, so a session whose type flags were never loaded grants none of the
            ' administrator checks that callers make with it.
            If SessionGet("current_Session_TipoUtilizadorProgramaAdministrador") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaAdministrador")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaAdministrador") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaProfessor As Boolean
        Get
            If SessionGet("current_Session_TipoUtilizadorProgramaProfessor") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaProfessor")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaProfessor") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaExecutivo As Boolean
        Get
            If SessionGet("current_Session_TipoUtilizadorProgramaExecutivo") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaExecutivo")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaExecutivo") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaAluno As Boolean
        Get
            ' Independent flag. It reads False when unset and is not cleared when another type
            ' flag is set.
            If SessionGet("current_Session_TipoUtilizadorProgramaAluno") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaAluno")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaAluno") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaServicos As Boolean
        Get
            If SessionGet("current_Session_TipoUtilizadorProgramaServicos") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaServicos")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaServicos") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaVencimentosGlobal As Boolean
        Get
            ' Independent flag with a False fallback, like the other type flags in this group.
            If SessionGet("current_Session_TipoUtilizadorProgramaVencimentosGlobal") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaVencimentosGlobal")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaVencimentosGlobal") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaConsulta As Boolean
        Get
            If SessionGet("current_Session_TipoUtilizadorProgramaConsulta") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaConsulta")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaConsulta") = value
        End Set
    End Property

    Public Shared Property TipoUtilizadorProgramaAuxiliarNaoDocente As Boolean
        Get
            If SessionGet("current_Session_TipoUtilizadorProgramaAuxiliarNaoDocente") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaAuxiliarNaoDocente")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaAuxiliarNaoDocente") = value
        End Set
    End Property
    Public Shared Property TipoUtilizadorProgramaNome As String
        Get
            ' Text label for the user. It falls back to an empty string and is not derived from
            ' the Boolean type flags above.
            If SessionGet("current_Session_TipoUtilizadorProgramaNome") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_TipoUtilizadorProgramaNome")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_TipoUtilizadorProgramaNome") = value
        End Set
    End Property

    Public Shared Property TipoTipoUtilizadorPrograma As String
        Get
            ' A second text field about the user type, under its own key. It is not kept in step
            ' with the Boolean flags or with TipoUtilizadorProgramaNome.
            If SessionGet("current_Session_TipoTipoUtilizadorPrograma") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_TipoTipoUtilizadorPrograma")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_TipoTipoUtilizadorPrograma") = value
        End Set
    End Property

    Public Shared Property TipoIDUtilizadorProgramaPKUtilizador As Integer
        Get
            ' The user's primary-key id reads 0 when unset, which is indistinguishable from a
            ' stored 0.
            If SessionGet("current_Session_TipoIDUtilizadorProgramaPKUtilizador") Is Nothing Then
                Return 0
            End If
            Return SessionGet("current_Session_TipoIDUtilizadorProgramaPKUtilizador")
        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_TipoIDUtilizadorProgramaPKUtilizador") = value
        End Set
    End Property

    Public Shared Property EmailSMTP As String
        Get
            ' The mail settings below are stored one per key with empty-string or False fallbacks,
            ' so a mail sender reading them before they are loaded gets blank host and login
            ' values rather than an exception.
            If SessionGet("current_Session_EmailSMTP") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EmailSMTP")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EmailSMTP") = value
        End Set
    End Property
    Public Shared Property EmailLoginSMTP As String
        Get
            If SessionGet("current_Session_EmailLoginSMTP") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EmailLoginSMTP")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EmailLoginSMTP") = value
        End Set
    End Property
    Public Shared Property EmailPasswSMTP As String
        Get
            If SessionGet("current_Session_EmailPasswSMTP") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EmailPasswSMTP")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EmailPasswSMTP") = value
        End Set
    End Property

    Public Shared Property EmailPortaSMTP As String
        Get
            ' The port is held as a String, so a caller that needs a number must convert it, and
            ' the unset fallback is not a numeric value.
            If SessionGet("current_Session_EmailPortaSMTP") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EmailPortaSMTP")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EmailPortaSMTP") = value
        End Set
    End Property

    Public Shared Property EmailSSL As Boolean
        Get
            ' False when unset, independently of the host and port values above.
            If SessionGet("current_Session_EmailSSL") Is Nothing Then
                Return False
            End If
            Return SessionGet("current_Session_EmailSSL")
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EmailSSL") = value
        End Set
    End Property
    Public Shared Property EmailNomeAmigavel As String
        Get
            If SessionGet("current_Session_EmailNomeAmigavel") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EmailNomeAmigavel")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EmailNomeAmigavel") = value
        End Set
    End Property

    Public Shared Property EmailResponderPara As String
        Get
            ' Empty string when unset. It is stored separately from EmailNomeAmigavel, so either
            ' can be present without the other.
            If SessionGet("current_Session_EmailResponderPara") Is Nothing Then
                Return ""
            End If
            Return SessionGet("current_Session_EmailResponderPara")
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EmailResponderPara") = value
        End Set
    End Property

    ''' <summary>
    ''' An array of role names kept under a key that does not use the current_Session_ prefix shared
    ''' by the other entries.
    ''' </summary>
    Public Shared Property Roles() As String()
        Get

            ' There is no Is Nothing check here, so an unset session returns Nothing rather than
            ' an empty array, and callers that loop over or search the roles must test for Nothing
            ' first.
            Return SessionGet("current_user_roles")

        End Get


        Set(value As String())


            SessionGet("current_user_roles") = value

        End Set
    End Property
#End Region

#Region " LISTAS DE LOGOTIPOS PARA RELATORIOS"

    Public Shared Property LogotiposRelatoriosDataTable() As DataTable
        Get
            ' Assigning the session Object to a DataTable variable is an implicit narrowing
            ' conversion: it gives Nothing when the key is absent and throws InvalidCastException
            ' if some other type was stored under this key.
            Dim dt As DataTable = SessionGet("current_Session_LogotiposRelatoriosDataTable")
            Return dt
        End Get
        Set(ByVal dt As DataTable)
            SessionGet("current_Session_LogotiposRelatoriosDataTable") = dt
        End Set
    End Property
    Public Shared Property LogotiposRelatoriosPessoal() As InovarServices.DALDTOs.DTOLogotiposRelatoriosByte
        Get
            ' Same pattern as the DataTable above. Nothing is returned when unset, and callers
            ' must check for it before reading any member of the DTO.
            Dim dto As InovarServices.DALDTOs.DTOLogotiposRelatoriosByte = SessionGet("current_Session_LogotiposRelatoriosPessoal")
            Return dto

        End Get
        Set(ByVal dto As InovarServices.DALDTOs.DTOLogotiposRelatoriosByte)
            SessionGet("current_Session_LogotiposRelatoriosPessoal") = dto
        End Set
    End Property

    Public Shared Property VencimentosAnoActivo As Integer
        Get
            ' The salary year and month use separate keys, each falling back to 0. Setting the
            ' year does not set the month, so code relying on both must write both.
            If SessionGet("current_Session_VencimentosAnoActivo") Is Nothing Then
                Return 0
            Else
                Return SessionGet("current_Session_VencimentosAnoActivo")
            End If

        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_VencimentosAnoActivo") = value
        End Set
    End Property

    Public Shared Property VencimentosMesActivo As Integer
        Get
            ' Reads 0 when unset, independently of VencimentosAnoActivo.
            If SessionGet("current_Session_VencimentosMesActivo") Is Nothing Then
                Return 0
            Else
                Return SessionGet("current_Session_VencimentosMesActivo")
            End If

        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_VencimentosMesActivo") = value
        End Set
    End Property

    Public Shared Property LogUtilizadorIP As String
        Get
            ' The two IP-related keys are separate entries. Neither is filled by GetCallerIp
            ' further down, which only returns a value, so each stays empty until its own setter
            ' is called.
            If SessionGet("current_Session_LogUtilizadorIP") Is Nothing Then
                Return "" ' none

            End If

            Return SessionGet("current_Session_LogUtilizadorIP")
        End Get

        Set(ByVal value As String)
            SessionGet("current_Session_LogUtilizadorIP") = value
        End Set
    End Property


    Public Shared Property LogIPAdress As String
        Get
            ' Independent of LogUtilizadorIP, so the two can hold different text. It falls back to
            ' an empty string.
            If SessionGet("current_Session_LogIPAdress") Is Nothing Then
                Return "" ' none

            End If

            Return SessionGet("current_Session_LogIPAdress")
        End Get

        Set(ByVal value As String)
            SessionGet("current_Session_LogIPAdress") = value
        End Set
    End Property


    Public Shared Property WebServiceSIGE3 As String
        Get
            ' Kept per session, so each user's session reads the value only after it has been
            ' stored in that session, with an empty string before that.
            If SessionGet("current_Session_WebServiceSIGE3") Is Nothing Then
                Return "" ' none

            End If

            Return SessionGet("current_Session_WebServiceSIGE3")
        End Get



        Set(ByVal value As String)
            SessionGet("current_Session_WebServiceSIGE3") = value
        End Set
    End Property
    Public Shared Property PortalUnicardSIGE As String
        Get
            ' Empty string when unset. It is kept under a separate key from WebServiceSIGE3.
            If SessionGet("current_Session_PortalUnicardSIGE") Is Nothing Then
                Return "" ' none

            End If

            Return SessionGet("current_Session_PortalUnicardSIGE")
        End Get



        Set(ByVal value As String)
            SessionGet("current_Session_PortalUnicardSIGE") = value
        End Set
    End Property

#End Region

#Region "  CONTABILIDADE- GESTÃO DE ACESSO A MENUS"
    '--------------- CONTABILIDADE- GESTÃO DE ACESSO A MENUS-----------
    '-- No login é guardada uma valor do objecto com as tabelas que contem os acessos do utilizador
    'esta informação da DTO AcessoMenusViewModel é passada para a variavel de sessão 
    'current_Session_Contabilidade_AcessoMenuVM para ser utilizada em todo o programa.

    ' nota MostrarMenuAdmin é o objecto com todas as verificações de Acesso que é utilizada em toda a aplicação
    Public Shared Property AcessoMenuVM() As InovarServices.DALDTOs.AcessoMenusViewModel
        Get
            ' The test only makes the Nothing result explicit, because returning the absent entry
            ' would also give Nothing. Callers that read access flags from this object must check
            ' for Nothing first, or they will get a NullReferenceException when the session was
            ' never filled.
            If SessionGet("current_Session_Contabilidade_AcessoMenuVM") Is Nothing Then

                Return Nothing
            Else
                Return SessionGet("current_Session_Contabilidade_AcessoMenuVM")

            End If
        End Get
        Set(ByVal value As InovarServices.DALDTOs.AcessoMenusViewModel)
            SessionGet("current_Session_Contabilidade_AcessoMenuVM") = value
        End Set
    End Property
    Public Shared Property LPerfis_Acesso_() As List(Of InovarServices.DALDTOs.configuracaodeAcesso)
        Get
            ' Like AcessoMenuVM, an unset list comes back as Nothing and not as an empty list, so
            ' enumerating it without a check fails.
            If SessionGet("current_Session_Contabilidade_LPerfis_Acesso_") Is Nothing Then

                Return Nothing
            Else
                Return SessionGet("current_Session_Contabilidade_LPerfis_Acesso_")

            End If
        End Get
        Set(ByVal value As List(Of InovarServices.DALDTOs.configuracaodeAcesso))
            SessionGet("current_Session_Contabilidade_LPerfis_Acesso_") = value
        End Set
    End Property
    '------------------ ID de Perfil de Acesso Associado ao utilizador

    Public Shared Property IDControloDeAcesso As Integer
        Get
            ' The access-profile id reads 0 when unset, which is the same result as a stored 0.
            If SessionGet("current_Session_IDControloDeAcesso") Is Nothing Then
                Return 0
        Else
                Return SessionGet("current_Session_IDControloDeAcesso")
        End If

        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_IDControloDeAcesso") = value
        End Set
    End Property


#End Region


#Region "DIFERENCIACAO ENTRE ESCOLAS COM UTILIZADORES SIGE3"
    'key="ColegioDrarafen" value="1" se for para aparecer
    'key="EscolaPortuguesaSaoTomePrincipe" value="1" se for para aparecer
    'key="EscolaPortuguesaAngola" value="1" se for para aparecer
    'key="EscolaPortuguesaCaboVerde" value="1" se for para aparecer

    'key="Municipio_LORRIRIA" value="1" se for para aparecer
    'key="Municipio_CALVADEX" value="1" se for para aparecer
    'key="Escola_DRSelvaRix" value="1" se for para aparecer

    Public Shared Property ColegioDrarafen() As Boolean
        Get
            ' Each per-school flag in this region has its own key and reads False when unset, so a
            ' session that never stored them behaves as a school without any of these special
            ' cases.
            If SessionGet("current_Session_ColegioDrarafen") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_ColegioDrarafen")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_ColegioDrarafen") = value
        End Set
    End Property

    Public Shared Property EscolaPortuguesaSaoTomePrincipe() As Boolean
        Get
            ' Independent flag with a False fallback. Setting another school's flag leaves this
            ' one unchanged.
            If SessionGet("current_Session_EscolaPortuguesaSaoTomePrincipe") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_EscolaPortuguesaSaoTomePrincipe")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaPortuguesaSaoTomePrincipe") = value
        End Set
    End Property
    Public Shared Property EscolaPortuguesaAngola() As Boolean
        Get
            If SessionGet("current_Session_EscolaPortuguesaAngola") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_EscolaPortuguesaAngola")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaPortuguesaAngola") = value
        End Set
    End Property
    Public Shared Property EscolaPortuguesaCaboVerde() As Boolean
        Get
            If SessionGet("current_Session_EscolaPortuguesaCaboVerde") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_EscolaPortuguesaCaboVerde")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaPortuguesaCaboVerde") = value
        End Set
    End Property
    Public Shared Property Escola_MunicipioCALVADEX() As Boolean
        Get
            ' The key keeps the Escola_ prefix used by the property name, unlike the LORRIRIA
            ' property at the end of this region.
            If SessionGet("current_Session_Escola_MunicipioCALVADEX") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_MunicipioCALVADEX")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_MunicipioCALVADEX") = value
        End Set
    End Property

    Public Shared Property Escola_DRSelvaRix() As Boolean
        Get
            ' Independent flag that reads False when unset.
            If SessionGet("current_Session_Escola_DRSelvaRix") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_DRSelvaRix")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_DRSelvaRix") = value
        End Set
    End Property

    Public Shared Property Escola_Talrivan() As Boolean
        Get
            ' Independent flag that reads False when unset. Nothing ties it to the other school
            ' flags, so more than one may be True.
            If SessionGet("current_Session_Escola_Talrivan") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_Talrivan")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_Talrivan") = value
        End Set
    End Property
    Public Shared Property Escola_Velmevel() As Boolean
        Get
            If SessionGet("current_Session_Escola_Velmevel") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_Velmevel")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_Velmevel") = value
        End Set
    End Property
    Public Shared Property Escola_LANREREN() As Boolean
        Get
            If SessionGet("current_Session_Escola_LANREREN") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_LANREREN")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_LANREREN") = value
        End Set
    End Property
    Public Shared Property Escola_WellaTec() As Boolean
        Get
            If SessionGet("current_Session_Escola_WellaTec") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_WellaTec")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_WellaTec") = value
        End Set
    End Property

    Public Shared Property Escola_SolviRio() As Boolean
        Get
            If SessionGet("current_Session_Escola_SolviRio") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_SolviRio")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_SolviRio") = value
        End Set
    End Property
    Public Shared Property Escola_PortuguesaMocambique() As Boolean
        Get
            ' Independent flag with the same False fallback as the others in this region.
            If SessionGet("current_Session_Escola_PortuguesaMocambique") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Escola_PortuguesaMocambique")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_PortuguesaMocambique") = value
        End Set
    End Property

    Public Shared Property Escola_Municipio_LORRIRIA() As Boolean
        Get
            ' The session key is current_Session_Municipio_LORRIRIA, without the Escola_ prefix
            ' that the property name has. Any code that reads or writes this key directly must use
            ' that exact string.
            If SessionGet("current_Session_Municipio_LORRIRIA") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_Municipio_LORRIRIA")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Municipio_LORRIRIA") = value
        End Set
    End Property

#End Region

#Region "  Regime com docentes que faltaram no dia"
    Public Shared Property EscolaPodeSincronizarDocentesFaltaram() As Boolean
        Get
            ' Reads False when unset, so synchronisation of absent teachers stays off for any
            ' session that never loaded the setting.
            If SessionGet("current_Session_EscolaPodeSincronizarDocentesFaltaram") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_EscolaPodeSincronizarDocentesFaltaram")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaPodeSincronizarDocentesFaltaram") = value
        End Set
    End Property

    Public Shared Property EmailsParaComunicacaoFaltas() As String
        Get
            ' All addresses are kept in one String. Splitting them and handling separators is left
            ' to the code that reads it, and an unset value reads as an empty string.
            If SessionGet("current_Session_EmailsParaComunicacaoFaltas") Is Nothing Then

                Return ""
            Else
                Return SessionGet("current_Session_EmailsParaComunicacaoFaltas")

            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EmailsParaComunicacaoFaltas") = value
        End Set
    End Property

    Public Shared Property EscolaMultiMoeda() As Boolean
        Get
            ' The multi-currency switch is stored apart from the currency symbol and descriptions
            ' below. Nothing here clears those texts when the switch is False, or requires them
            ' when it is True.
            If SessionGet("current_Session_EscolaMultiMoeda") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_EscolaMultiMoeda")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaMultiMoeda") = value
        End Set
    End Property

    Public Shared Property EscolaMultiMoedaSiglaMoeda() As String
        Get
            If SessionGet("current_Session_EscolaMultiMoedaSiglaMoeda") Is Nothing Then

                ' Empty string when unset, whatever EscolaMultiMoeda holds.
                Return ""
            Else
                Return SessionGet("current_Session_EscolaMultiMoedaSiglaMoeda")

            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaMultiMoedaSiglaMoeda") = value
        End Set
    End Property

    Public Shared Property EscolaMultiMoedaDescricaoMoeda() As String
        Get
            If SessionGet("current_Session_EscolaMultiMoedaDescricaoMoeda") Is Nothing Then

                Return ""
            Else
                Return SessionGet("current_Session_EscolaMultiMoedaDescricaoMoeda")

            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaMultiMoedaDescricaoMoeda") = value
        End Set
    End Property

    Public Shared Property EscolaMultiMoedaDescricaoMoedaPlural() As String
        Get
            ' Plural description, kept separately from the singular form above so each can be set
            ' to its own text.
            If SessionGet("current_Session_EscolaMultiMoedaDescricaoMoedaPlural") Is Nothing Then

                Return ""
            Else
                Return SessionGet("current_Session_EscolaMultiMoedaDescricaoMoedaPlural")

            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaMultiMoedaDescricaoMoedaPlural") = value
        End Set
    End Property
    Public Shared Property ConfigConnStringUtilizadores() As String
        Get
            ' The connection text is kept in this user's session and reads empty when unset, so
            ' code building a connection from it gets no value before it is stored.
            If SessionGet("current_Session_ConfigConnStringUtilizadores") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_ConfigConnStringUtilizadores")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_ConfigConnStringUtilizadores") = value
        End Set
    End Property

    Public Shared Property TratarNumDiasSSHorIncompletos() As Boolean
        Get
            ' False when unset, so the special handling this flag enables stays off for sessions
            ' that never loaded it.
            If SessionGet("current_Session_TratarNumDiasSSHorIncompletos") Is Nothing Then

                Return False
            Else
                Return SessionGet("current_Session_TratarNumDiasSSHorIncompletos")

            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_TratarNumDiasSSHorIncompletos") = value
        End Set
    End Property

    Public Shared Property LicenciamentoDoProgramaWeb As InovarServices.Pessoal.LicenseWeb
        Get
            ' Nothing when unset. Callers must test for Nothing before reading license details.
            If SessionGet("current_Session_LicenciamentoDoProgramaWeb") Is Nothing Then
                Return Nothing
            Else
                Return SessionGet("current_Session_LicenciamentoDoProgramaWeb")
            End If
        End Get
        Set(ByVal value As InovarServices.Pessoal.LicenseWeb)
            SessionGet("current_Session_LicenciamentoDoProgramaWeb") = value
        End Set
    End Property


#End Region
#Region " Informações para envio de comunicações via email "
    Public Shared Property EscolaAniversarioBCC As String
        Get
            ' The birthday-message settings below each use their own key. The strings fall back to
            ' empty and the flag falls back to False.
            If SessionGet("current_Session_EscolaAniversarioBCC") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_EscolaAniversarioBCC")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaAniversarioBCC") = value
        End Set
    End Property


    Public Shared Property EscolaAniversarioAssunto As String
        Get
            If SessionGet("current_Session_EscolaAniversarioAssunto") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_EscolaAniversarioAssunto")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaAniversarioAssunto") = value
        End Set
    End Property


    Public Shared Property EscolaAniversarioTexto As String
        Get
            If SessionGet("current_Session_EscolaAniversarioTexto") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_EscolaAniversarioTexto")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaAniversarioTexto") = value
        End Set
    End Property

    Public Shared Property EscolaAniversarioConfigHoraEnvio As Boolean
        Get
            ' Stored apart from EscolaAniversarioHoraEnvio, so a session can have this flag True
            ' while the send time is still empty.
            If SessionGet("current_Session_EscolaAniversarioConfigHoraEnvio") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_EscolaAniversarioConfigHoraEnvio")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_EscolaAniversarioConfigHoraEnvio") = value
        End Set
    End Property


    Public Shared Property EscolaAniversarioHoraEnvio As String
        Get
            ' The time is held as free text, not as a TimeSpan or DateTime, so any parsing is left
            ' to the reader, and nothing here checks its format.
            If SessionGet("current_Session_EscolaAniversarioHoraEnvio") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_EscolaAniversarioHoraEnvio")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_EscolaAniversarioHoraEnvio") = value
        End Set
    End Property


#End Region

#Region " Config - Enviar Notificações Por Email Usando Email Institucional  "

    Public Shared Property UsarEmailInstitucionalComunicacoes() As Boolean
        Get
            ' False when unset, so a session that never stored this setting does not use the
            ' institutional address for its communications.
            If SessionGet("current_Session_UsarEmailInstitucionalComunicacoes") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_UsarEmailInstitucionalComunicacoes")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_UsarEmailInstitucionalComunicacoes") = value
        End Set
    End Property


#End Region

#Region "Falta Assiduidade - envio faltas para sistema externo - SIGA"

    Public Shared Property Escola_EnviaFaltasSIGA As Boolean
        Get
            ' The SIGA settings below are separate keys. The sending flag, the connection
            ' permission, the endpoint and the credentials are not checked against each other
            ' here.
            If SessionGet("current_Session_Escola_EnviaFaltasSIGA") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_Escola_EnviaFaltasSIGA")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_EnviaFaltasSIGA") = value
        End Set
    End Property

    Public Shared Property Escola_EndPointFaltasSIGA As String
        Get
            ' Empty string when unset, whatever Escola_EnviaFaltasSIGA holds.
            If SessionGet("current_Session_Escola_EndPointFaltasSIGA") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_Escola_EndPointFaltasSIGA")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_Escola_EndPointFaltasSIGA") = value
        End Set
    End Property

    Public Shared Property Escola_LoginFaltasSIGA As String
        Get
            If SessionGet("current_Session_Escola_LoginFaltasSIGA") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_Escola_LoginFaltasSIGA")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_Escola_LoginFaltasSIGA") = value
        End Set
    End Property

    Public Shared Property Escola_PasswFaltasSIGA As String
        Get
            ' Stored as plain session text under its own key and returned unchanged. It reads
            ' empty when unset.
            If SessionGet("current_Session_Escola_PasswFaltasSIGA") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_Escola_PasswFaltasSIGA")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_Escola_PasswFaltasSIGA") = value
        End Set
    End Property

    Public Shared Property Escola_PermiteLigacaoSIGA As Boolean
        Get
            ' Independent of Escola_EnviaFaltasSIGA, so one can be True while the other is False.
            If SessionGet("current_Session_Escola_PermiteLigacaoSIGA") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_Escola_PermiteLigacaoSIGA")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_PermiteLigacaoSIGA") = value
        End Set
    End Property

    ''' <summary>
    ''' Passes the request context to General.GetCallerIP and returns its result unchanged. It
    ''' neither reads nor writes the session, so LogUtilizadorIP and LogIPAdress are not updated by
    ''' calling it.
    ''' </summary>
    Public Shared Function GetCallerIp(context As Gizmox.WebGUI.Common.Interfaces.IContext) As String
        Return General.GetCallerIP(context)
    End Function

#End Region

#Region "Faltas: fluxo de validação - Gestor/Supervisor"

    Public Shared Property Escola_ComunFaltasFluxoGestorSuperv As Boolean
        Get
            ' False when unset, so the manager and supervisor validation flow stays off for any
            ' session that never stored it.
            If SessionGet("current_Session_Escola_ComunFaltasFluxoGestorSuperv") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_Escola_ComunFaltasFluxoGestorSuperv")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_Escola_ComunFaltasFluxoGestorSuperv") = value
        End Set
    End Property

#End Region

#Region "PortalIGEFE - Vencimentos - Gerar ficheiro PSC021"

    Public Shared Property PortaIGEFE As Boolean
        Get
            ' The key for this flag is spelled PortaIGEFE, while the next property's key starts
            ' with PortalIGEFE. Code that uses these session keys directly must match each
            ' spelling exactly.
            If SessionGet("current_Session_PortaIGEFE") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_PortaIGEFE")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_PortaIGEFE") = value
        End Set
    End Property

    Public Shared Property PortalIGEFE_NIFPesquisa As String
        Get
            ' Empty string when unset. It is kept apart from the PortaIGEFE flag above.
            If SessionGet("current_Session_PortalIGEFE_NIFPesquisa") Is Nothing Then
                Return ""
            Else
                Return SessionGet("current_Session_PortalIGEFE_NIFPesquisa")
            End If
        End Get
        Set(ByVal value As String)
            SessionGet("current_Session_PortalIGEFE_NIFPesquisa") = value
        End Set
    End Property

#End Region

#Region "PortalMunicipio"

    Public Shared Property PortalMunicipio As Boolean
        Get
            ' Reads False when unset, like the other feature switches.
            If SessionGet("current_Session_PortalMunicipio") Is Nothing Then
                Return False
            Else
                Return SessionGet("current_Session_PortalMunicipio")
            End If
        End Get
        Set(ByVal value As Boolean)
            SessionGet("current_Session_PortalMunicipio") = value
        End Set
    End Property


#End Region

#Region "tipotaxa_IRSRetroativos"

    ' Taxa a utilizar para calcular as deduções de retroativos de IRS ( RemunFixa 2 da ficha )
    Public Shared Property TipoTaxaIRSRetroativos As Integer
        Get
            ' Falls back to 0 when unset, so a caller cannot tell a rate type never loaded from
            ' one explicitly stored as 0.
            If SessionGet("current_Session_TipoTaxaIRSRetroativos") Is Nothing Then
                Return 0
            Else
                Return SessionGet("current_Session_TipoTaxaIRSRetroativos")
            End If
        End Get
        Set(ByVal value As Integer)
            SessionGet("current_Session_TipoTaxaIRSRetroativos") = value
        End Set
    End Property
#End Region

#Region "ApiSessionID"

    Public Shared Property ApiSessionID() As Integer
        Get
            ' There is no Is Nothing guard, yet an absent key still reads as 0, because converting
            ' Nothing to Integer gives 0. Only a stored object that cannot be converted to Integer
            ' would throw here.
            Return SessionGet("current_Session_ApiSessionID")
        End Get

        Set(ByVal value As Integer)
            SessionGet("current_Session_ApiSessionID") = value
        End Set
    End Property

    Public Shared Property TemposEmDiasFerias() As Integer
        Get
            ' Like ApiSessionID, an unset entry converts to 0 without an explicit check, so both
            ' properties behave like the guarded Integer properties above.
            Return SessionGet("current_Session_TemposEmDiasFerias")
        End Get

        Set(ByVal value As Integer)
            SessionGet("current_Session_TemposEmDiasFerias") = value
        End Set
    End Property

#End Region

#Region "POLITICAS"
    Public Shared Property Politicas As InovarServices.GLOBAL_.Politicas.PoliticasController.Politicas
        Get
            ' Reads the Shared field rather than the session, so the value is Nothing until some
            ' code sets it, and then the same object is returned to every user and request in the
            ' application domain.
            Return _Politicas
        End Get
        Set(ByVal value As InovarServices.GLOBAL_.Politicas.PoliticasController.Politicas)
            ' A write here replaces the value for all sessions at once, not just the caller's.
            _Politicas = value
        End Set
    End Property

#End Region

#Region "NOME DA ESCOLA EM PAGINA DE LOGIN"

    ''' <summary>
    ''' A Shared field initialised to an empty string instead of a session entry, so it can be read
    ''' without any user session and holds one value shared by every request.
    ''' </summary>
    Private Shared _NomeEscolaPaginaLogin As String = ""
    Public Shared Property NomeEscolaPaginaLogin As String
        Get
            Return _NomeEscolaPaginaLogin
        End Get
        Set(ByVal value As String)
            ' The assignment replaces the name for every user in the application domain. A later
            ' write from any request overwrites it.
            _NomeEscolaPaginaLogin = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' A compile-time constant equal to vbNewLine, the carriage-return plus line-feed pair, so text
    ''' joined with it uses Windows line endings.
    ''' </summary>
    Public Const BreakLine As String = vbNewLine
End Class
