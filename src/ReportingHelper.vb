' Keeps per-user report parameters in the ASP.NET session and builds three PDF error reports with
' Crystal Reports. Each property reads and writes its own fixed session key through the private
' SessionGet accessor. When a key has never been set, the property returns a default instead: 0,
' an empty string, False, a new empty list or object, or 1 January 1900. One page can therefore
' set values and a later request in the same session can read them. The report functions fill the
' report's main table, set school address formula fields on a header subreport, and export the
' result as a PDF stream.
Imports System.Collections.Generic
Imports System.Web
Imports InovarServices

Public Class ReportingHelper

    ''' <summary>
    ''' Shared parameterized property, so each typed property below only has to pass its key string.
    ''' It needs an active request with session state: outside a request HttpContext.Current is
    ''' Nothing, and any get or set raises a NullReferenceException. Storing Nothing under a key
    ''' makes every typed getter below treat it as unset.
    ''' </summary>
    Private Shared Property SessionGet(key As String) As Object
        Get
            Return HttpContext.Current.Session(key)
        End Get
        Set(value As Object)
            HttpContext.Current.Session(key) = value
        End Set
    End Property

#Region " Report Parameters "

    ''' <summary>
    ''' Integer getters follow one pattern: a missing key gives 0. A stored 0 and a key that was
    ''' never set therefore read the same, and callers cannot tell them apart.
    ''' </summary>
    Public Shared Property Reporting_PK_Pessoal_ListaPessoal() As Integer
        Get
            If SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoal") Is Nothing Then Return 0

            ' CType from Object goes through Visual Basic's runtime conversion, so the stored
            ' value only has to be convertible to Integer. The setters below always store an
            ' Integer.
            Dim ret As Integer = CType(SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoal"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            ' Setters write straight through with no validation, so any Integer, including
            ' negatives, is kept as given and returned unchanged by the getter.
            SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoal") = value

        End Set

    End Property

    ''' <summary>
    ''' Independent key: changing the selected person's key above does not reset this value, so it
    ''' keeps whatever was last stored until it is overwritten.
    ''' </summary>
    Public Shared Property Reporting_ListaPessoal_Processo() As Integer
        Get
            If SessionGet("current_Session_Reporting_ListaPessoal_Processo") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_Reporting_ListaPessoal_Processo"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_Reporting_ListaPessoal_Processo") = value

        End Set

    End Property

    ''' <summary>
    ''' Unlike the numeric properties, an unset key or a stored Nothing comes back as an empty
    ''' string, so callers can concatenate the result without a null check.
    ''' </summary>
    Public Shared Property Reporting_ListaPessoal_Nome() As String
        Get
            If SessionGet("current_Session_Reporting_ListaPessoal_Nome") Is Nothing Then Return ""

            Dim ret As String = CType(SessionGet("current_Session_Reporting_ListaPessoal_Nome"), String)
            Return (ret)
        End Get
        Set(ByVal value As String)

            SessionGet("current_Session_Reporting_ListaPessoal_Nome") = value

        End Set

    End Property

    ''' <summary>
    ''' Kept apart from Reporting_PK_Pessoal_ListaPessoal by its own key, so the two selections can
    ''' hold different values in the same session.
    ''' </summary>
    Public Shared Property Reporting_PK_Pessoal_ListaPessoalVenc() As Integer
        Get
            If SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoalVenc") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoalVenc"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoalVenc") = value

        End Set

    End Property

    ''' <summary>
    ''' Same pattern as the other Integer keys. A value set here is not copied into the Venc key
    ''' above, or the reverse.
    ''' </summary>
    Public Shared Property Reporting_PK_Pessoal_ListaPessoalVencIRS() As Integer
        Get
            If SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoalVencIRS") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoalVencIRS"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_Reporting_PK_Pessoal_ListaPessoalVencIRS") = value

        End Set

    End Property

    Public Shared Property Reporting_Folha_Vencimentos() As DALDTOs.DTOFolhaVencimentos
        Get
            ' When no payroll sheet has been kept, an empty sheet (key 0), which the reports answer.
            If SessionGet("current_Session_Reporting_Folha_Vencimentos") Is Nothing Then Return New DALDTOs.DTOFolhaVencimentos

            ' The getter returns the object found in session state. A newly created empty sheet,
            ' returned when nothing is stored, is never written back.
            Dim ret As DALDTOs.DTOFolhaVencimentos = CType(SessionGet("current_Session_Reporting_Folha_Vencimentos"), DALDTOs.DTOFolhaVencimentos)
            Return (ret)
        End Get
        Set(ByVal value As DALDTOs.DTOFolhaVencimentos)

            ' Assigning Nothing removes any meaningful value: the next get returns a new empty
            ' DTOFolhaVencimentos instead of Nothing.
            SessionGet("current_Session_Reporting_Folha_Vencimentos") = value

        End Set

    End Property
#End Region

#Region " Pessoal.Menus "

    ''' <summary>
    ''' Boolean flag that reads False until it is set. Storing False and never storing anything
    ''' cannot be told apart.
    ''' </summary>
    Public Shared Property Reporting_Menu_IRSAnual() As Boolean
        Get
            If SessionGet("current_Session_Menu_IRSAnual") Is Nothing Then Return False

            Dim ret As Boolean = CType(SessionGet("current_Session_Menu_IRSAnual"), Boolean)
            Return (ret)
        End Get
        Set(ByVal value As Boolean)

            SessionGet("current_Session_Menu_IRSAnual") = value

        End Set

    End Property

    ''' <summary>
    ''' When nothing is stored, each get creates a new empty list and does not put it into the
    ''' session. Items added to that list are lost unless the list is assigned back through the
    ''' setter.
    ''' </summary>
    Public Shared Property Reporting_Menu_IRSAnual_ListaPessoal() As List(Of DALDTOs.DTOLinhaFicheiroIRS)
        Get
            If SessionGet("current_Session_Menu_IRSAnual_ListaPessoal") Is Nothing Then Return New List(Of DALDTOs.DTOLinhaFicheiroIRS)

            Dim ret As List(Of DALDTOs.DTOLinhaFicheiroIRS) = CType(SessionGet("current_Session_Menu_IRSAnual_ListaPessoal"), List(Of DALDTOs.DTOLinhaFicheiroIRS))
            Return (ret)
        End Get
        Set(ByVal value As List(Of DALDTOs.DTOLinhaFicheiroIRS))

            SessionGet("current_Session_Menu_IRSAnual_ListaPessoal") = value

        End Set

    End Property

    ''' <summary>
    ''' The year is kept as a plain Integer with no range check. 0 is what callers see before any
    ''' year has been chosen.
    ''' </summary>
    Public Shared Property Reporting_IRSAnual_AnoCivil() As Integer
        Get
            If SessionGet("current_Session_IRSAnual_AnoCivil") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_IRSAnual_AnoCivil"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_IRSAnual_AnoCivil") = value

        End Set

    End Property

    ''' <summary>
    ''' Kept separate from the annual IRS year above, so the monthly and annual screens can hold
    ''' different years at the same time.
    ''' </summary>
    Public Shared Property Reporting_IRSMensal_AnoCivil() As Integer
        Get
            If SessionGet("current_Session_IRSMensal_AnoCivil") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_IRSMensal_AnoCivil"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_IRSMensal_AnoCivil") = value

        End Set

    End Property

    ''' <summary>
    ''' The month is an Integer with no 1–12 check. An unset month reads 0, which lies outside any
    ''' calendar month.
    ''' </summary>
    Public Shared Property Reporting_IRSMensal_Mes() As Integer
        Get
            If SessionGet("current_Session_IRSMensal_Mes") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_IRSMensal_Mes"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_IRSMensal_Mes") = value

        End Set

    End Property

    ''' <summary>
    ''' Same empty-list rule as the annual list: a list obtained while unset has to be stored with
    ''' the setter before another request can see it.
    ''' </summary>
    Public Shared Property Reporting_IRSMensal_DTOFicheiro() As List(Of DALDTOs.DTOLinhaFicheiroIRS)
        Get
            If SessionGet("current_Session_IRSMensal_DTOFicheiro") Is Nothing Then Return New List(Of DALDTOs.DTOLinhaFicheiroIRS)

            Dim ret As List(Of DALDTOs.DTOLinhaFicheiroIRS) = CType(SessionGet("current_Session_IRSMensal_DTOFicheiro"), List(Of DALDTOs.DTOLinhaFicheiroIRS))
            Return (ret)
        End Get
        Set(ByVal value As List(Of DALDTOs.DTOLinhaFicheiroIRS))

            SessionGet("current_Session_IRSMensal_DTOFicheiro") = value

        End Set

    End Property

    ''' <summary>
    ''' Year and month are stored under two separate keys. Setting one leaves the other as it was,
    ''' so a caller that changes only the year still reads the old month.
    ''' </summary>
    Public Shared Property Reporting_Vencimento_AnoSeleccionado() As Integer
        Get
            If SessionGet("current_Session_Vencimento_AnoSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_Vencimento_AnoSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_Vencimento_AnoSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' Pairs with Reporting_Vencimento_AnoSeleccionado. Both read 0 until they are assigned.
    ''' </summary>
    Public Shared Property Reporting_Vencimento_MesSeleccionado() As Integer
        Get
            If SessionGet("current_Session_Vencimento_MesSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_Vencimento_MesSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_Vencimento_MesSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' ADSE year. It follows the same separate year/month key pattern as the Vencimento pair.
    ''' </summary>
    Public Shared Property Reporting_MenuADSE_AnoSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuADSE_AnoSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuADSE_AnoSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuADSE_AnoSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' ADSE month. 0 when unset, with no range check.
    ''' </summary>
    Public Shared Property Reporting_MenuADSE_MesSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuADSE_MesSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuADSE_MesSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuADSE_MesSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' List of ADSE file lines. When unset, a new empty list is returned and not stored, as with
    ''' the other list properties.
    ''' </summary>
    Public Shared Property Reporting_MenuADSE_Listagem() As List(Of DALDTOs.DTOLinhaFicheiroADSE)
        Get
            If SessionGet("current_Session_MenuADSE_Listagem") Is Nothing Then Return New List(Of DALDTOs.DTOLinhaFicheiroADSE)

            Dim ret As List(Of DALDTOs.DTOLinhaFicheiroADSE) = CType(SessionGet("current_Session_MenuADSE_Listagem"), List(Of DALDTOs.DTOLinhaFicheiroADSE))
            Return (ret)
        End Get
        Set(ByVal value As List(Of DALDTOs.DTOLinhaFicheiroADSE))

            SessionGet("current_Session_MenuADSE_Listagem") = value

        End Set

    End Property

    ''' <summary>
    ''' ADM year, independent of the ADSE and CGA selections even when the values match.
    ''' </summary>
    Public Shared Property Reporting_MenuADM_AnoSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuADM_AnoSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuADM_AnoSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuADM_AnoSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' ADM month. 0 until it is set.
    ''' </summary>
    Public Shared Property Reporting_MenuADM_MesSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuADM_MesSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuADM_MesSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuADM_MesSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' Element type comes from DALDTOsPESSOAL rather than DALDTOs, unlike the other file-line lists
    ''' in this class, so the two cannot be swapped.
    ''' </summary>
    Public Shared Property Reporting_MenuADM_Listagem() As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroADM)
        Get
            If SessionGet("current_Session_MenuADM_Listagem") Is Nothing Then Return New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroADM)

            Dim ret As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroADM) = CType(SessionGet("current_Session_MenuADM_Listagem"), List(Of DALDTOsPESSOAL.DTOLinhaFicheiroADM))
            Return (ret)
        End Get
        Set(ByVal value As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroADM))

            SessionGet("current_Session_MenuADM_Listagem") = value

        End Set

    End Property


    ''' <summary>
    ''' CGA year. Like every key here, it keeps its value until it is overwritten or the session
    ''' ends.
    ''' </summary>
    Public Shared Property Reporting_MenuCGA_AnoSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuCGA_AnoSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuCGA_AnoSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuCGA_AnoSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' CGA month. 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_MenuCGA_MesSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuCGA_MesSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuCGA_MesSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuCGA_MesSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' List of CGA file lines. An empty list returned while unset is not saved to the session.
    ''' </summary>
    Public Shared Property Reporting_MenuCGA_Listagem() As List(Of DALDTOs.DTOLinhaFicheiroCGA)
        Get
            If SessionGet("current_Session_MenuCGA_Listagem") Is Nothing Then Return New List(Of DALDTOs.DTOLinhaFicheiroCGA)

            Dim ret As List(Of DALDTOs.DTOLinhaFicheiroCGA) = CType(SessionGet("current_Session_MenuCGA_Listagem"), List(Of DALDTOs.DTOLinhaFicheiroCGA))
            Return (ret)
        End Get
        Set(ByVal value As List(Of DALDTOs.DTOLinhaFicheiroCGA))

            SessionGet("current_Session_MenuCGA_Listagem") = value

        End Set

    End Property

    ''' <summary>
    ''' Guias year. Its own key, separate from the other menus' year selections.
    ''' </summary>
    Public Shared Property Reporting_MenuGuias_AnoSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuGuias_AnoSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuGuias_AnoSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuGuias_AnoSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' Guias month. 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_MenuGuias_MesSeleccionado() As Integer
        Get
            If SessionGet("current_Session_MenuGuias_MesSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuGuias_MesSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuGuias_MesSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' Bank year. 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_Bancos_AnoSeleccionado() As Integer
        Get
            If SessionGet("current_Session_Bancos_AnoSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_Bancos_AnoSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_Bancos_AnoSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' Bank month. 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_Bancos_MesSeleccionado() As Integer
        Get
            If SessionGet("current_Session_Bancos_MesSeleccionado") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_Bancos_MesSeleccionado"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_Bancos_MesSeleccionado") = value

        End Set

    End Property

    ''' <summary>
    ''' The five ReqFundos values live under five unrelated keys. Nothing keeps them consistent, so
    ''' a caller that updates only some of them still reads the older values of the rest.
    ''' </summary>
    Public Shared Property Reporting_ReqFundos_Numero() As Integer
        Get
            If SessionGet("current_Session_ReqFundos_Numero") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_ReqFundos_Numero"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_ReqFundos_Numero") = value

        End Set

    End Property

    ''' <summary>
    ''' Integer kept under its own key. 0 until it is assigned.
    ''' </summary>
    Public Shared Property Reporting_ReqFundos_FF() As Integer
        Get
            If SessionGet("current_Session_ReqFundos_FF") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_ReqFundos_FF"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_ReqFundos_FF") = value

        End Set

    End Property

    ''' <summary>
    ''' Reads 0 when unset, the same value returned for a stored 0.
    ''' </summary>
    Public Shared Property Reporting_ReqFundos_PK() As Integer
        Get
            If SessionGet("current_Session_ReqFundos_PK") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_ReqFundos_PK"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_ReqFundos_PK") = value

        End Set

    End Property

    ''' <summary>
    ''' Year value. No range check.
    ''' </summary>
    Public Shared Property Reporting_ReqFundos_Ano() As Integer
        Get
            If SessionGet("current_Session_ReqFundos_Ano") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_ReqFundos_Ano"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_ReqFundos_Ano") = value

        End Set

    End Property

    ''' <summary>
    ''' Month value. 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_ReqFundos_Mes() As Integer
        Get
            If SessionGet("current_Session_ReqFundos_Mes") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_ReqFundos_Mes"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_ReqFundos_Mes") = value

        End Set

    End Property

    ''' <summary>
    ''' List of Integer keys. A new empty list comes back while unset, so callers can enumerate
    ''' without a null check, but must assign the list back to persist additions.
    ''' </summary>
    Public Shared Property Reporting_ListaPKPessoal_CGA() As List(Of Integer)
        Get
            If SessionGet("current_Session_ListaPKPessoal_CGA") Is Nothing Then Return New List(Of Integer)

            Dim ret As List(Of Integer) = CType(SessionGet("current_Session_ListaPKPessoal_CGA"), List(Of Integer))
            Return (ret)
        End Get
        Set(ByVal value As List(Of Integer))

            SessionGet("current_Session_ListaPKPessoal_CGA") = value

        End Set

    End Property

    ''' <summary>
    ''' Separate from the CGA key list, so the two menus keep their own sets of selected keys.
    ''' </summary>
    Public Shared Property Reporting_ListaPKPessoal_MenuIRS() As List(Of Integer)
        Get
            If SessionGet("current_Session_ListaPKPessoal_MenuIRS") Is Nothing Then Return New List(Of Integer)

            Dim ret As List(Of Integer) = CType(SessionGet("current_Session_ListaPKPessoal_MenuIRS"), List(Of Integer))
            Return (ret)
        End Get
        Set(ByVal value As List(Of Integer))

            SessionGet("current_Session_ListaPKPessoal_MenuIRS") = value

        End Set

    End Property

    ''' <summary>
    ''' Despite the ListaPKPessoal name, this holds DTOListaPessoal objects rather than integer
    ''' keys.
    ''' </summary>
    Public Shared Property Reporting_ListaPKPessoal_MenuVencAbonos() As List(Of DALDTOs.DTOListaPessoal)
        Get
            If SessionGet("current_Session_ListaPKPessoal_MenuVencAbonos") Is Nothing Then Return New List(Of DALDTOs.DTOListaPessoal)

            Dim ret As List(Of DALDTOs.DTOListaPessoal) = CType(SessionGet("current_Session_ListaPKPessoal_MenuVencAbonos"), List(Of DALDTOs.DTOListaPessoal))
            Return (ret)
        End Get
        Set(ByVal value As List(Of DALDTOs.DTOListaPessoal))

            SessionGet("current_Session_ListaPKPessoal_MenuVencAbonos") = value

        End Set

    End Property

    ''' <summary>
    ''' SS month and year use separate keys. Their order of assignment does not matter.
    ''' </summary>
    Public Shared Property Reporting_MenuSS_Mes() As Integer
        Get
            If SessionGet("current_Session_MenuSS_Mes") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuSS_Mes"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuSS_Mes") = value

        End Set

    End Property

    ''' <summary>
    ''' SS year. 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_MenuSS_Ano() As Integer
        Get
            If SessionGet("current_Session_MenuSS_Ano") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_MenuSS_Ano"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_MenuSS_Ano") = value

        End Set

    End Property

    ''' <summary>
    ''' Integer kept under its own key. 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_FK_FaltaFuncionario() As Integer
        Get
            If SessionGet("current_Session_FK_FaltaFuncionario") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_FK_FaltaFuncionario"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_FK_FaltaFuncionario") = value

        End Set

    End Property

    ''' <summary>
    ''' SS file lines. The empty-list default follows the same no-store rule as the other lists.
    ''' </summary>
    Public Shared Property Reporting_MenuSS_Listagem() As List(Of DALDTOs.DTOLinhaFicheiroSS)
        Get
            If SessionGet("current_Session_MenuSS_Listagem") Is Nothing Then Return New List(Of DALDTOs.DTOLinhaFicheiroSS)

            Dim ret As List(Of DALDTOs.DTOLinhaFicheiroSS) = CType(SessionGet("current_Session_MenuSS_Listagem"), List(Of DALDTOs.DTOLinhaFicheiroSS))
            Return (ret)
        End Get
        Set(ByVal value As List(Of DALDTOs.DTOLinhaFicheiroSS))

            SessionGet("current_Session_MenuSS_Listagem") = value

        End Set

    End Property

    ''' <summary>
    ''' Separate key from Reporting_FK_FaltaFuncionario, so the two values do not overwrite each
    ''' other.
    ''' </summary>
    Public Shared Property Reporting_FK_ComunicacaoFaltaFuncionario() As Integer
        Get
            If SessionGet("current_Session_FK_ComunicacaoFaltaFuncionario") Is Nothing Then Return 0

            Dim ret As Integer = CType(SessionGet("current_Session_FK_ComunicacaoFaltaFuncionario"), Integer)
            Return (ret)
        End Get
        Set(ByVal value As Integer)

            SessionGet("current_Session_FK_ComunicacaoFaltaFuncionario") = value

        End Set

    End Property

    ''' <summary>
    ''' When unset, this returns midnight on 1 January 1900. Callers can compare against that value
    ''' to detect that no date was stored, as long as nobody stores that exact date.
    ''' </summary>
    Public Shared Property Reporting_Horario_Monday() As Date
        Get
            ' The .Date call keeps the value at midnight. The constructor already gives midnight,
            ' so the result is unchanged.
            If SessionGet("current_Session_Horario_Monday") Is Nothing Then Return New Date(1900, 1, 1).Date

            Dim ret As Date = CType(SessionGet("current_Session_Horario_Monday"), Date)
            Return (ret)
        End Get
        Set(ByVal value As Date)

            SessionGet("current_Session_Horario_Monday") = value

        End Set

    End Property
#End Region

#Region " Gera Relatorios - Chamados em varias partes da aplicação "

    ''' <summary>
    ''' Builds a one-row PE068 error report whose body is the given text and returns it as a PDF
    ''' stream. It differs from GeraRelatorioErrosSimples only in its fixed origin caption and its
    ''' lack of a title parameter.
    ''' </summary>
    Public Shared Function GeraRelatorioErrosXML(Texto As String) As IO.Stream


        ' The column names and types must match the fields the PE068 report's first table expects;
        ' a mismatch fails when the data is bound or printed.
        Dim DT1 As New DataTable
        DT1.Columns.Add("Tipo", GetType(String))
        DT1.Columns.Add("Processo", GetType(Integer))
        DT1.Columns.Add("Nome", GetType(String))
        DT1.Columns.Add("Observacoes", GetType(String))
        ' A single row: empty type, process 0, empty name, and the whole message in Observacoes,
        ' so the report shows exactly one entry. For example, Texto "Ficheiro inválido" gives one
        ' line with that text.
        DT1.Rows.Add("", 0, "", Texto)
        ' Marks the new row as unchanged, so the table is handed over as settled data rather than
        ' as pending additions.
        DT1.AcceptChanges()

        ' The report object is disposed when the Using block ends. ExportToStream runs inside the
        ' block, so the PDF is produced before disposal and the stream is what the caller keeps.
        Using rptNew As New PE068_Relatorio_Erros_Texto
            ' Subreport 0 of PE068 receives the logo table from UserHelper. Subreport 1 takes the
            ' address fields below, so the order of the subreports matters.
            rptNew.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            rptNew.Database.Tables(0).SetDataSource(DT1)
            ' Formula text wrapped in single quotes becomes a string literal in the Crystal
            ' formula, so the report prints the fixed origin caption as it stands.
            rptNew.DataDefinition.FormulaFields("OrigemRelatorio").Text = "'" & "EXPORTAÇÃO MISI (PESSOAL)" & "'"

            'Validação de Morada da Escola.
            rptNew.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'Mod. PE068'"
            ' Address and postal code share one field, joined by " - ". Each part is passed
            ' through Utils.FazTexto before it goes between the quotes.
            rptNew.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            rptNew.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptNew.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptNew.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' Always exports as PDF. The caller owns the returned stream and decides how to send
            ' or save it.
            Return rptNew.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

        End Using


    End Function

    ''' <summary>
    ''' Same single-row PE068 report as GeraRelatorioErrosXML, but with an empty origin caption and
    ''' an optional title.
    ''' </summary>
    Public Shared Function GeraRelatorioErrosSimples(Texto As String, Optional TituloRelatorio As String = "") As IO.Stream


        Dim DT1 As New DataTable
        DT1.Columns.Add("Tipo", GetType(String))
        DT1.Columns.Add("Processo", GetType(Integer))
        DT1.Columns.Add("Nome", GetType(String))
        DT1.Columns.Add("Observacoes", GetType(String))
        ' One row, with the message in Observacoes and placeholder values in the other columns.
        DT1.Rows.Add("", 0, "", Texto)
        DT1.AcceptChanges()

        Using rptNew As New PE068_Relatorio_Erros_Texto
            rptNew.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            rptNew.Database.Tables(0).SetDataSource(DT1)
            ' "''" is an empty Crystal string literal, so the origin area prints nothing.
            rptNew.DataDefinition.FormulaFields("OrigemRelatorio").Text = "''"

            ' When no title is passed, the Titulo formula keeps whatever text the report already
            ' has. A non-empty title replaces it, wrapped in single quotes as a literal.
            If TituloRelatorio <> "" Then
                rptNew.DataDefinition.FormulaFields("Titulo").Text = "'" + TituloRelatorio + "'"
            End If

            'Validação de Morada da Escola.
            rptNew.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'Mod. PE068'"
            ' Same address and postal code layout as the XML variant, on subreport 1.
            rptNew.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            rptNew.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptNew.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptNew.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' PDF export happens before the Using block disposes the report.
            Return rptNew.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

        End Using


    End Function

    ''' <summary>
    ''' Binds a caller-built error table to the PE069 report and stamps it with month, year and an
    ''' optional title. The DTErros columns must match what PE069 expects.
    ''' </summary>
    Public Shared Function GeraRelatorioErrosValidacoesMISI(DTErros As DataTable, Mes As String, Ano As Integer, Titulo As String) As IO.Stream


        Using rptNew As New PE069_Relatorio_Erros
            ' The caller's table is used as the report data without any check here, so an empty
            ' table produces a report with no error lines.
            rptNew.Database.Tables(0).SetDataSource(DTErros)
            ' Mes is put between quotes unchanged, so any text form of the month the caller
            ' chooses is printed as given.
            rptNew.DataDefinition.FormulaFields("Mes").Text = "'" + Mes + "'"
            ' CStr turns the year into text before quoting: for example, Ano 5 becomes the formula
            ' text '5'.
            rptNew.DataDefinition.FormulaFields("AnoCivil").Text = "'" + CStr(Ano) + "'"

            ' When Titulo is empty, the report's own Titulo formula is left as it is.
            If Titulo <> "" Then
                rptNew.DataDefinition.FormulaFields("Titulo").Text = "'" + Titulo + "'"
            End If

            ' In PE069 the address header is subreport 0, and no logo table is bound here. This
            ' differs from the PE068 reports, where subreport 0 takes the logos and subreport 1
            ' the address.
            rptNew.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'Mod. PE069'"
            rptNew.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            rptNew.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptNew.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptNew.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' Returns the PDF stream. The report object is disposed by the Using block once the
            ' function returns.
            Return rptNew.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

        End Using


    End Function

#End Region

End Class
