' Stand-in for the shared membership library (MembershipRolesProfiles): user administration over the Membership provider and
' the sign-in database, and the RGPD access-log records.
Imports System.Web.Security
Imports MySqlConnector

Namespace Global.MembershipRolesProfiles

    Public Class UserAdministration
        Private ReadOnly _connectionString As String
        Private ReadOnly _applicationName As String
        Private ReadOnly _idAplicacao As Integer

        Public Sub New(connectionString As String, applicationName As String, idAplicacao As Integer)
            _connectionString = connectionString
            _applicationName = applicationName
            _idAplicacao = idAplicacao
        End Sub

        ''' <summary>Sets the user's password through the configured Membership provider.</summary>
        Public Sub ChangePassword(userName As String, newPassword As String)
            Dim temporaria As String = Membership.Provider.ResetPassword(userName, Nothing)
            If Not Membership.Provider.ChangePassword(userName, temporaria, newPassword) Then
                Throw New MembershipPasswordException("A palavra-passe de " & userName & " não foi alterada.")
            End If
        End Sub

        ''' <summary>Renames the user's login in the sign-in database (its table Utilizador), the one the "Utilizadores" connection of the settings names.</summary>
        Public Sub ChangeLogin(oldLogin As String, newLogin As String)
            Using cn As New MySqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("Utilizadores").ConnectionString), cmd As New MySqlCommand("UPDATE Utilizador SET Login = @novo WHERE Login = @antigo", cn)
                cmd.Parameters.AddWithValue("@novo", newLogin)
                cmd.Parameters.AddWithValue("@antigo", oldLogin)
                cn.Open()
                If cmd.ExecuteNonQuery() = 0 Then Throw New ArgumentException("O utilizador " & oldLogin & " não existe.", NameOf(oldLogin))
            End Using
        End Sub
    End Class

End Namespace

Namespace Global.MembershipRolesProfiles.RGPD

    Public Enum RGPD_Tipo_Titular
        Utilizador
        Titular_de_Dados
    End Enum

    ''' <summary>A person in an RGPD log entry: the user who consulted, or a data subject who was consulted.</summary>
    Public Class RGPD_LOG_Entidade
        Public Property Nome As String
        Public Property NIF As String
        Public Property Identificacao As String
        Public Property Morada As String
        Public Property Telefone As String
        Public Property NumeroSS As String
        Public Property PK As Integer
        Public Property Email As String
        Public Property Outros As String
        Public Property Tipo As RGPD_Tipo_Titular

        Public Sub New(nome As String, nif As String, identificacao As String, morada As String, telefone As String, numeroSS As String, pk As Integer, email As String, outros As String, tipo As RGPD_Tipo_Titular)
            Me.Nome = nome
            Me.NIF = nif
            Me.Identificacao = identificacao
            Me.Morada = morada
            Me.Telefone = telefone
            Me.NumeroSS = numeroSS
            Me.PK = pk
            Me.Email = email
            Me.Outros = outros
            Me.Tipo = tipo
        End Sub
    End Class

    ''' <summary>One RGPD access-log entry: who consulted which data subjects, from where, in which module and view, and what.</summary>
    Public Class RGPD_Log
        Public Property Data As DateTime = DateTime.Now
        Public Property IP As String
        Public Property Modulo As String
        Public Property Vista As String
        Public Property QuemConsulta As RGPD_LOG_Entidade
        Public Property TitularesDados As New List(Of RGPD_LOG_Entidade)
        Public Property Detalhes As New List(Of String)
    End Class

End Namespace
