' Builds RGPD access-log entries for this module and passes them to InovarServices.RGPD_Helper for
' building and saving. BuildLog first turns the consulting user's name and keys into an entity
' through GetEntidadeUtilizador. It then hands that entity to the service together with the module
' constant, the view name and the data subjects. GetEntidadeConsultada produces those data
' subjects from personnel keys, and both lookups trim the BI value the same way. ShowContent tells
' callers whether the current user type should see the protected content.
Imports i9.RGPD_UI
Imports InovarServices.GLOBAL_
Imports MembershipRolesProfiles.RGPD
Imports System.Web.Security

Public Class RGPD_Helper
    ''' <summary>
    ''' Every log built here is tagged with this module name.
    ''' </summary>
    Public Const Modulo As String = "InovarPessoal"

    Public Class Vistas
        Public Const PessoalIdentificacao As String = "Pessoal-Identificação"
        Public Const PessoalFiscal As String = "Pessoal-Fiscal"


    End Class
    Friend Shared Sub SaveRGPDLog(log As RGPD_Log)

        InovarServices.RGPD_Helper.SaveRGPDLog(log)

    End Sub

    Friend Shared Sub SaveRGPDLogs(logs As List(Of RGPD_Log))

        InovarServices.RGPD_Helper.SaveRGPDLogs(logs)

    End Sub


    ''' <summary>
    ''' The consulting user's name and keys come in as arguments rather than being read from
    ''' UserHelper here.
    ''' </summary>
    Friend Shared Function BuildLog(ip As String, vista As String, titularesDados As List(Of RGPD_LOG_Entidade), detalhes As List(Of String), UserHelperTipoUtilizadorProgramaNome As String, UserHelperTipoIDUtilizadorProgramaPKUtilizador As Integer, UserHelperTipoIDUtilizadorProgramaPKPessoal As Integer) As RGPD_Log

        Dim quemConsulta As RGPD_LOG_Entidade = Nothing

        quemConsulta = GetEntidadeUtilizador(UserHelperTipoUtilizadorProgramaNome, UserHelperTipoIDUtilizadorProgramaPKUtilizador, UserHelperTipoIDUtilizadorProgramaPKPessoal)

        Return InovarServices.RGPD_Helper.BuildLog(ip, Modulo, vista, quemConsulta, titularesDados, detalhes)

    End Function

    Friend Shared Function GetEntidadeUtilizador(UserHelperTipoUtilizadorProgramaNome As String, UserHelperTipoIDUtilizadorProgramaPKUtilizador As Integer, UserHelperTipoIDUtilizadorProgramaPKPessoal As Integer) As RGPD_LOG_Entidade
        Dim titular = UserHelperTipoUtilizadorProgramaNome
        Dim titularPk = UserHelperTipoIDUtilizadorProgramaPKUtilizador
        ' The user key is passed to Membership.GetUser as the provider key, and the membership
        ' user name is recorded as the email; when no user is found, the email stays "".
        Dim uu = Membership.GetUser(titularPk)
        Dim titularEmail As String = ""
        If uu IsNot Nothing Then
            titularEmail = uu.UserName
        End If
        Dim titularSuccess = ""
        Dim titularNIF = ""
        Dim titularBI = ""

        ' NIF and BI are looked up only for a positive personnel key; otherwise both stay empty.
        If UserHelperTipoIDUtilizadorProgramaPKPessoal > 0 Then
            Dim PS As New InovarServices.Pessoal.PessoalService
            Dim dic = PS.GetDadosIdentificacaoPessoal_NIF_BI_Nome(New List(Of Integer) From {UserHelperTipoIDUtilizadorProgramaPKPessoal})
            If dic.ContainsKey(UserHelperTipoIDUtilizadorProgramaPKPessoal) Then
                ' Each dictionary value is a list holding the NIF at index 0, the BI at index 1
                ' and the name at index 2.
                titularNIF = dic.Item(UserHelperTipoIDUtilizadorProgramaPKPessoal).Item(0)
                titularBI = dic.Item(UserHelperTipoIDUtilizadorProgramaPKPessoal).Item(1).Replace(" ", "")
                ' After spaces are removed, a BI of twelve or more characters loses its last four,
                ' so a 14-character value keeps its first 10; a shorter value is kept whole.
                titularBI = If(titularBI.Length >= 12, titularBI.Substring(0, titularBI.Length - 4), titularBI)
            End If


        End If
        Return New RGPD_LOG_Entidade(titular, titularNIF, titularBI, "", "", "", titularPk, titularEmail, titularSuccess, RGPD_Tipo_Titular.Utilizador)
    End Function

    Friend Shared Function GetEntidadeConsultada(LpksPessoal As List(Of Integer)) As List(Of RGPD_LOG_Entidade)
        Dim titulares As New List(Of RGPD_LOG_Entidade)

        Dim PS As New InovarServices.Pessoal.PessoalService
        Dim dic = PS.GetDadosIdentificacaoPessoal_NIF_BI_Nome(LpksPessoal)
        ' One entity is added per key in input order. Keys missing from the dictionary still
        ' produce an entity with empty name, NIF and BI, and duplicate keys produce duplicate
        ' entities.
        For Each titularPk In LpksPessoal

            Dim titularNIF = ""
            Dim titularBI = ""
            Dim titularNome = ""
            If dic.ContainsKey(titularPk) Then
                titularNIF = dic.Item(titularPk).Item(0)
                titularBI = dic.Item(titularPk).Item(1).Replace(" ", "")
                titularBI = If(titularBI.Length >= 12, titularBI.Substring(0, titularBI.Length - 4), titularBI)
                titularNome = dic.Item(titularPk).Item(2)
            End If
            titulares.Add(New RGPD_LOG_Entidade(titularNome, titularNIF, titularBI, "", "", "", titularPk, "", "", RGPD_Tipo_Titular.Titular_de_Dados))

        Next
        Return titulares

    End Function


    ''' <summary>
    ''' Returns True only when the user is neither of the two Inovar program user types.
    ''' </summary>
    Friend Shared Function ShowContent() As Boolean

        Return (Not UserHelper.TipoUtilizadorProgramaInovar AndAlso Not UserHelper.TipoUtilizadorProgramaInovar_Base)

    End Function


End Class
