Imports System.Collections.Specialized
Imports System.Web.Security
Imports InovarMais.Core

Namespace Global.InovarDal

    ''' <summary>
    ''' Roles over the Utilizadores database: the roles are the profiles (PerfilDaAplicacao) of this
    ''' application (Aplicacao), and a user holds those listed in UtilizadorNoPerfil. Named in the
    ''' program's settings (system.web/roleManager).
    ''' </summary>
    Public Class UtilizadoresRoleProvider
        Inherits RoleProvider

        Private _connectionString As String
        Private _applicationName As String

        Public Overrides Sub Initialize(name As String, config As NameValueCollection)
            MyBase.Initialize(name, config)
            ' Same defaults as the membership provider. The application name selects which
            ' Aplicacao's profiles count as roles.
            _connectionString = SubSonic.DataService.GetConnectionString(If(config("connectionStringName"), "Utilizadores"))
            _applicationName = If(config("applicationName"), "GESTPESSOALACORES")
        End Sub

        Public Overrides Property ApplicationName As String
            Get
                Return _applicationName
            End Get
            Set(value As String)
                _applicationName = value
            End Set
        End Property

        ''' <summary>
        ''' Base query for this application's profiles. Callers append AND conditions or ORDER BY,
        ''' and must always supply the app parameter.
        ''' </summary>
        Private Const Perfis As String = "SELECT PerfilDaAplicacao.PK_PerfilDaAplicacao, PerfilDaAplicacao.Nome FROM PerfilDaAplicacao INNER JOIN Aplicacao ON PerfilDaAplicacao.FK_Aplicacao = Aplicacao.PK_Aplicacao WHERE Aplicacao.Nome = @app"

        Private Function Nomes(dt As DataTable) As String()
            ' Takes the Nome column of each row, in the row order of the query.
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Nome"))).ToArray()
        End Function

        Public Overrides Function GetAllRoles() As String()
            ' Ordered by the profile's key, not by its name.
            Return Nomes(SQL.Q(_connectionString, Perfis & " ORDER BY PerfilDaAplicacao.PK_PerfilDaAplicacao", SQL.Parameter("app", _applicationName)))
        End Function

        Public Overrides Function GetRolesForUser(username As String) As String()
            ' The subquery picks the profiles the login holds, and the outer query keeps only
            ' those of this application. An unknown login gives an empty array.
            Return Nomes(SQL.Q(_connectionString, Perfis & " AND PerfilDaAplicacao.PK_PerfilDaAplicacao IN (SELECT UtilizadorNoPerfil.FK_PerfilDaAplicacao FROM UtilizadorNoPerfil INNER JOIN Utilizador ON UtilizadorNoPerfil.FK_Utilizador = Utilizador.PK_Utilizador WHERE Utilizador.Login = @login) ORDER BY PerfilDaAplicacao.PK_PerfilDaAplicacao",
                               SQL.Parameter("app", _applicationName), SQL.Parameter("login", username)))
        End Function

        Public Overrides Function IsUserInRole(username As String, roleName As String) As Boolean
            ' The role name is compared ignoring case, on top of whatever the database's collation
            ' does inside the queries.
            Return GetRolesForUser(username).Contains(roleName, StringComparer.OrdinalIgnoreCase)
        End Function

        Public Overrides Function RoleExists(roleName As String) As Boolean
            ' Loads every role of the application on each call and compares ignoring case.
            Return GetAllRoles().Contains(roleName, StringComparer.OrdinalIgnoreCase)
        End Function

        Public Overrides Sub AddUsersToRoles(usernames As String(), roleNames As String())
            ' Runs one statement for each pair: 2 users and 3 roles run 6 INSERTs.
            For Each u In usernames
                For Each r In roleNames
                    ' The cross join gives one row only when both the login and the profile of
                    ' this application exist. Otherwise nothing is inserted and no error is
                    ' raised. INSERT IGNORE skips a pair that is already present.
                    SQL.X(_connectionString, "INSERT IGNORE INTO UtilizadorNoPerfil (FK_Utilizador, FK_PerfilDaAplicacao) SELECT Utilizador.PK_Utilizador, p.PK_PerfilDaAplicacao FROM Utilizador, (" & Perfis & " AND PerfilDaAplicacao.Nome = @perfil) p WHERE Utilizador.Login = @login",
                          SQL.Parameter("app", _applicationName), SQL.Parameter("perfil", r), SQL.Parameter("login", u))
                Next
            Next
        End Sub

        Public Overrides Sub RemoveUsersFromRoles(usernames As String(), roleNames As String())
            For Each u In usernames
                For Each r In roleNames
                    ' The multi-table DELETE removes rows only from UtilizadorNoPerfil. Joining on
                    ' the Perfis subquery limits it to this application's profile of that name,
                    ' and a pair that does not exist deletes nothing.
                    SQL.X(_connectionString, "DELETE UtilizadorNoPerfil FROM UtilizadorNoPerfil INNER JOIN Utilizador ON UtilizadorNoPerfil.FK_Utilizador = Utilizador.PK_Utilizador INNER JOIN (" & Perfis & " AND PerfilDaAplicacao.Nome = @perfil) p ON UtilizadorNoPerfil.FK_PerfilDaAplicacao = p.PK_PerfilDaAplicacao WHERE Utilizador.Login = @login",
                          SQL.Parameter("app", _applicationName), SQL.Parameter("perfil", r), SQL.Parameter("login", u))
                Next
            Next
        End Sub

#Region "Not used by the program"
        Public Overrides Sub CreateRole(roleName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Function DeleteRole(roleName As String, throwOnPopulatedRole As Boolean) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetUsersInRole(roleName As String) As String()
            Throw New NotSupportedException()
        End Function

        Public Overrides Function FindUsersInRole(roleName As String, usernameToMatch As String) As String()
            Throw New NotSupportedException()
        End Function
#End Region

    End Class

End Namespace
