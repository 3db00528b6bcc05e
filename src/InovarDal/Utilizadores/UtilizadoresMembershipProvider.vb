Imports System.Collections.Specialized
Imports System.Security.Cryptography
Imports System.Web.Security
Imports InovarMais.Core

Namespace Global.InovarDal

    ''' <summary>
    ''' Membership over the Utilizadores database (table Utilizador): the login is the user name,
    ''' PK_Utilizador the provider key, and the password is kept as SHA-256 of salt and password.
    ''' Named in the program's settings (system.web/membership).
    ''' </summary>
    Public Class UtilizadoresMembershipProvider
        Inherits MembershipProvider

        Private _connectionString As String
        Private _applicationName As String

        Public Overrides Sub Initialize(name As String, config As NameValueCollection)
            MyBase.Initialize(name, config)
            ' Each of the two settings falls back to a default when it is absent from the
            ' provider's configuration.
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
        ''' Builds the user from the first row only; with no rows it returns Nothing, which GetUser
        ''' passes on for an unknown login or key.
        ''' </summary>
        Private Function Utilizador(dt As DataTable) As MembershipUser
            If dt.Rows.Count = 0 Then Return Nothing
            Dim r = dt.Rows(0)
            Dim criacao = CDate(r("DataCriacao"))
            ' A user who has never signed in gets the creation date as the last sign-in, so the
            ' dates below are never DBNull.
            Dim ultimo = If(r("UltimoLogin") Is DBNull.Value, criacao, CDate(r("UltimoLogin")))
            ' Arguments in order: provider name, login, key PK_Utilizador, email, an empty
            ' password question, comment, approved from Ativo, locked out from Bloqueado, created,
            ' last login, last activity (both the last sign-in), password changed (set to the
            ' creation date), and last lockout Date.MinValue.
            Return New MembershipUser(Name, CStr(r("Login")), CInt(r("PK_Utilizador")), If(r("Email") Is DBNull.Value, "", CStr(r("Email"))), "",
                                      If(r("Comentario") Is DBNull.Value, "", CStr(r("Comentario"))), CBool(r("Ativo")), CBool(r("Bloqueado")),
                                      criacao, ultimo, ultimo, criacao, Date.MinValue)
        End Function

        Public Overrides Function GetUser(username As String, userIsOnline As Boolean) As MembershipUser
            ' The login is passed as a parameter, not joined into the SQL text.
            Return Utilizador(SQL.Q(_connectionString, "SELECT * FROM Utilizador WHERE Login = @login", SQL.Parameter("login", username)))
        End Function

        Public Overrides Function GetUser(providerUserKey As Object, userIsOnline As Boolean) As MembershipUser
            Return Utilizador(SQL.Q(_connectionString, "SELECT * FROM Utilizador WHERE PK_Utilizador = @pk", SQL.Parameter("pk", providerUserKey)))
        End Function

        ''' <summary>
        ''' Reads the whole table and pages in memory.
        ''' </summary>
        Public Overrides Function GetAllUsers(pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Dim users As New MembershipUserCollection
            Dim dt = SQL.Q(_connectionString, "SELECT * FROM Utilizador ORDER BY Login")
            totalRecords = dt.Rows.Count
            ' For 25 users with pageSize 10: pageIndex 1 gives i = 10 to 19, and pageIndex 2 gives
            ' 20 to 24. A page past the end makes the loop empty, yet totalRecords is still 25.
            For i = pageIndex * pageSize To Math.Min(totalRecords, (pageIndex + 1) * pageSize) - 1
                ' Clone copies only the structure, and ImportRow adds a copy of the one row, so
                ' Utilizador reads it as Rows(0).
                Dim t = dt.Clone()
                t.ImportRow(dt.Rows(i))
                users.Add(Utilizador(t))
            Next
            Return users
        End Function

        Friend Shared Function Hash(salt As String, password As String) As String
            Using sha = SHA256.Create()
                ' SHA-256 of the UTF-8 bytes of salt followed by password, written as 64 lowercase
                ' hex characters. Stored hashes must be compared in the same format.
                Return String.Concat(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(salt & password)).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

        ''' <summary>True for an active, unlocked user whose password matches; the sign-in time is kept, and the one before it.</summary>
        Public Overrides Function ValidateUser(username As String, password As String) As Boolean
            ' The Ativo and Bloqueado filters are in the query, so an inactive or locked user
            ' fails the same way as a wrong password.
            Dim dt = SQL.Q(_connectionString, "SELECT PK_Utilizador, PasswordSalt, PasswordHash FROM Utilizador WHERE Login = @login AND Ativo = 1 AND Bloqueado = 0", SQL.Parameter("login", username))
            ' A null password is hashed as the empty string.
            If dt.Rows.Count = 0 OrElse Hash(CStr(dt.Rows(0)("PasswordSalt")), If(password, "")) <> CStr(dt.Rows(0)("PasswordHash")) Then Return False
            ' LoginAnterior is assigned from UltimoLogin before UltimoLogin is overwritten; in
            ' MySQL the single-table SET assignments run left to right, so swapping them would
            ' copy the new time into both.
            SQL.X(_connectionString, "UPDATE Utilizador SET LoginAnterior = UltimoLogin, UltimoLogin = NOW() WHERE PK_Utilizador = @pk", SQL.Parameter("pk", dt.Rows(0)("PK_Utilizador")))
            Return True
        End Function

        Public Overrides Sub UpdateUser(user As MembershipUser)
            ' Only Email, Comentario and Ativo are written, from Email, Comment and IsApproved;
            ' the login, the lock state and the dates stay as they are. The row is found through
            ' ProviderUserKey, which Utilizador fills from PK_Utilizador.
            SQL.X(_connectionString, "UPDATE Utilizador SET Email = @email, Comentario = @comentario, Ativo = @ativo WHERE PK_Utilizador = @pk",
                  SQL.Parameter("email", user.Email), SQL.Parameter("comentario", user.Comment), SQL.Parameter("ativo", user.IsApproved), SQL.Parameter("pk", user.ProviderUserKey))
        End Sub

        ''' <summary>Deletes the user with the profiles and the name kept for it.</summary>
        Public Overrides Function DeleteUser(username As String, deleteAllRelatedData As Boolean) As Boolean
            ' Looks the user up first to get the key; an unknown login returns False and deletes
            ' nothing.
            Dim u = GetUser(username, False)
            If u Is Nothing Then Return False
            ' Rows that point to the user are deleted before the user row, so foreign keys on
            ' Utilizador are not violated. All three deletes run whatever deleteAllRelatedData is.
            SQL.X(_connectionString, "DELETE FROM UtilizadorNoPerfil WHERE FK_Utilizador = @pk; DELETE FROM NomesUtilizadores WHERE FK_Utilizador = @pk; DELETE FROM Utilizador WHERE PK_Utilizador = @pk", SQL.Parameter("pk", u.ProviderUserKey))
            Return True
        End Function

#Region "Not used by the program"
        Public Overrides ReadOnly Property EnablePasswordRetrieval As Boolean = False
        Public Overrides ReadOnly Property EnablePasswordReset As Boolean = False
        Public Overrides ReadOnly Property RequiresQuestionAndAnswer As Boolean = False
        Public Overrides ReadOnly Property MaxInvalidPasswordAttempts As Integer = 5
        Public Overrides ReadOnly Property PasswordAttemptWindow As Integer = 10
        Public Overrides ReadOnly Property RequiresUniqueEmail As Boolean = False
        ''' <summary>
        ''' Reported as Hashed, matching the salted SHA-256 that CreateUser and ChangePassword
        ''' store.
        ''' </summary>
        Public Overrides ReadOnly Property PasswordFormat As MembershipPasswordFormat = MembershipPasswordFormat.Hashed
        Public Overrides ReadOnly Property MinRequiredPasswordLength As Integer = 1
        Public Overrides ReadOnly Property MinRequiredNonAlphanumericCharacters As Integer = 0
        Public Overrides ReadOnly Property PasswordStrengthRegularExpression As String = ""

        ''' <summary>A new user with its own salt; DuplicateUserName when the login is taken.</summary>
        Public Overrides Function CreateUser(username As String, password As String, email As String, passwordQuestion As String, passwordAnswer As String, isApproved As Boolean, providerUserKey As Object, ByRef status As MembershipCreateStatus) As MembershipUser
            ' A login that already exists sets DuplicateUserName and returns Nothing without
            ' inserting.
            If GetUser(username, False) IsNot Nothing Then
                status = MembershipCreateStatus.DuplicateUserName
                Return Nothing
            End If
            ' A new salt for each user: the first 8 hex characters of a new GUID.
            Dim salt = Guid.NewGuid().ToString("N").Substring(0, 8)
            ' The password question, answer and providerUserKey are not stored. The key comes from
            ' the insert, which is why the user is read back afterwards.
            SQL.X(_connectionString, "INSERT INTO Utilizador (Login, Email, PasswordSalt, PasswordHash, Ativo) VALUES (@login, @email, @salt, @hash, @ativo)",
                  SQL.Parameter("login", username), SQL.Parameter("email", email), SQL.Parameter("salt", salt), SQL.Parameter("hash", Hash(salt, If(password, ""))), SQL.Parameter("ativo", isApproved))
            status = MembershipCreateStatus.Success
            Return GetUser(username, False)
        End Function

        ''' <summary>Changes the password when the old one matches.</summary>
        Public Overrides Function ChangePassword(username As String, oldPassword As String, newPassword As String) As Boolean
            Dim dt = SQL.Q(_connectionString, "SELECT PasswordSalt, PasswordHash FROM Utilizador WHERE Login = @login", SQL.Parameter("login", username))
            ' Columns are read by position: 0 is PasswordSalt and 1 is PasswordHash, in the order
            ' of the SELECT. An unknown login or a wrong old password returns False.
            If dt.Rows.Count = 0 OrElse Hash(CStr(dt.Rows(0)(0)), If(oldPassword, "")) <> CStr(dt.Rows(0)(1)) Then Return False
            ' The existing salt is kept and only the hash changes. Returns True when at least one
            ' row was updated.
            Return SQL.X(_connectionString, "UPDATE Utilizador SET PasswordHash = @hash WHERE Login = @login", SQL.Parameter("hash", Hash(CStr(dt.Rows(0)(0)), If(newPassword, ""))), SQL.Parameter("login", username)) > 0
        End Function

        Public Overrides Function ChangePasswordQuestionAndAnswer(username As String, password As String, newPasswordQuestion As String, newPasswordAnswer As String) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetPassword(username As String, answer As String) As String
            Throw New NotSupportedException()
        End Function

        ''' <summary>Gives the user a new random password and returns it.</summary>
        Public Overrides Function ResetPassword(username As String, answer As String) As String
            Dim dt = SQL.Q(_connectionString, "SELECT PasswordSalt FROM Utilizador WHERE Login = @login", SQL.Parameter("login", username))
            ' An unknown login throws instead of returning Nothing.
            If dt.Rows.Count = 0 Then Throw New MembershipPasswordException("O utilizador não existe.")
            ' The new password is the first 10 hex characters of a new GUID. The answer argument
            ' is not checked.
            Dim nova = Guid.NewGuid().ToString("N").Substring(0, 10)
            ' Hashed with the user's existing salt, so ValidateUser accepts the returned password.
            SQL.X(_connectionString, "UPDATE Utilizador SET PasswordHash = @hash WHERE Login = @login", SQL.Parameter("hash", Hash(CStr(dt.Rows(0)(0)), nova)), SQL.Parameter("login", username))
            Return nova
        End Function

        Public Overrides Function UnlockUser(userName As String) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetUserNameByEmail(email As String) As String
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetNumberOfUsersOnline() As Integer
            Throw New NotSupportedException()
        End Function

        Public Overrides Function FindUsersByName(usernameToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException()
        End Function

        Public Overrides Function FindUsersByEmail(emailToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException()
        End Function
#End Region

    End Class

End Namespace
