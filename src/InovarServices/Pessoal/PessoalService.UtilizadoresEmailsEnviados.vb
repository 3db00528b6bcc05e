Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The key of the staff member with that process number; 0 when there is none.</summary>
        Public Function GetPKPessoalPeloProcesso(processo As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE Numproc = @p LIMIT 1", SQL.Parameter("p", processo))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The staff record linked to the user (Pessoal.Fk_TabelaUtilizadores); 0 when none is.</summary>
        Public Shared Function DaIDPessoalPeloIDUtilizador(pkUtilizador As Integer) As Integer
            If pkUtilizador <= 0 Then Return 0
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE Fk_TabelaUtilizadores = @u LIMIT 1", SQL.Parameter("u", pkUtilizador))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The names of the users created by hand in the program (NomesUtilizadores), by user key.</summary>
        Public Function GetListaNomesUtilizadoresInseridoManual() As Dictionary(Of Integer, String)
            Dim d As New Dictionary(Of Integer, String)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Utilizadores, "SELECT FK_Utilizador, Nome FROM NomesUtilizadores ORDER BY PK_NomesUtilizadores").Rows
                d(CInt(r(0))) = CStr(r(1))
            Next
            Return d
        End Function

        ''' <summary>True when the user was created by hand (has a name in NomesUtilizadores) rather than from a staff record.</summary>
        Public Function CheckUtilizadorCriadoManual(pkUtilizador As Integer) As Boolean
            Return GetListaNomesUtilizadoresInseridoManual().ContainsKey(pkUtilizador) AndAlso DaIDPessoalPeloIDUtilizador(pkUtilizador) = 0
        End Function

        ''' <summary>Creates a user of the program by hand: the login, its profiles and its name.</summary>
        Public Sub CreateUtilizador(login As String, password As String, nome As String, perfis As List(Of String), email As String, utilizadorLog As String)
            Dim estado As System.Web.Security.MembershipCreateStatus
            Dim u = System.Web.Security.Membership.CreateUser(login, password, email, Nothing, Nothing, True, estado)
            If u Is Nothing Then Throw New InvalidOperationException("O utilizador não foi criado: " & estado.ToString())
            If perfis.Count > 0 Then System.Web.Security.Roles.AddUserToRoles(login, perfis.ToArray())
            SQL.X(SQL.BdItem.Utilizadores, "INSERT INTO NomesUtilizadores (FK_Utilizador, Nome) VALUES (@u, @n)", SQL.Parameter("u", u.ProviderUserKey), SQL.Parameter("n", Trim(nome)))
        End Sub

        Public Sub UpdateNomeUtilizadorCriadoManual(pkUtilizador As Integer, nome As String, utilizadorLog As String)
            If SQL.X(SQL.BdItem.Utilizadores, "UPDATE NomesUtilizadores SET Nome = @n WHERE FK_Utilizador = @u", SQL.Parameter("n", Trim(nome)), SQL.Parameter("u", pkUtilizador)) = 0 Then
                SQL.X(SQL.BdItem.Utilizadores, "INSERT INTO NomesUtilizadores (FK_Utilizador, Nome) VALUES (@u, @n)", SQL.Parameter("u", pkUtilizador), SQL.Parameter("n", Trim(nome)))
            End If
        End Sub

        ''' <summary>A user can be merged into an existing one only when that one has no staff record of its own.</summary>
        Public Function CheckPodeMudarUtilizadorParaUmJaExistente(pkUtilizadorExistente As Integer) As Boolean
            Return DaIDPessoalPeloIDUtilizador(pkUtilizadorExistente) = 0
        End Function

        ''' <summary>Points the staff record and the hand-given name of user pkAntigo at user pkNovo.</summary>
        Public Sub UpdateUtilizadorParaUmJaExistente(pkAntigo As Integer, pkNovo As Integer, utilizadorLog As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @n WHERE Fk_TabelaUtilizadores = @a", SQL.Parameter("n", pkNovo), SQL.Parameter("a", pkAntigo))
            SQL.X(SQL.BdItem.Utilizadores, "UPDATE NomesUtilizadores SET FK_Utilizador = @n WHERE FK_Utilizador = @a AND NOT EXISTS (SELECT 1 FROM (SELECT FK_Utilizador FROM NomesUtilizadores) x WHERE x.FK_Utilizador = @n)",
                  SQL.Parameter("n", pkNovo), SQL.Parameter("a", pkAntigo))
        End Sub

        ''' <summary>Keeps one hand-given name per user (the latest).</summary>
        Public Sub DeletePerfisUtilizadoresDuplicados()
            SQL.X(SQL.BdItem.Utilizadores, "DELETE n FROM NomesUtilizadores n JOIN NomesUtilizadores m ON m.FK_Utilizador = n.FK_Utilizador AND m.PK_NomesUtilizadores > n.PK_NomesUtilizadores")
        End Sub

        ''' <summary>
        ''' Links to an existing user each staff member with no user whose e-mail (institutional
        ''' first, or personal) is that user's login or e-mail.
        ''' </summary>
        Public Sub CheckUtilizadoresJaCriados(utilizadorLog As String)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, IFNULL(NULLIF(_EmailInstitucional, ''), Email) FROM Pessoal WHERE IFNULL(Fk_TabelaUtilizadores, 0) = 0 AND IFNULL(NULLIF(_EmailInstitucional, ''), Email) <> ''").Rows
                Dim u = SQL.Q(SQL.BdItem.Utilizadores, "SELECT PK_Utilizador FROM Utilizador WHERE Login = @e OR Email = @e LIMIT 1", SQL.Parameter("e", r(1)))
                If u.Rows.Count = 0 OrElse DaIDPessoalPeloIDUtilizador(CInt(u.Rows(0)(0))) <> 0 Then Continue For
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @u WHERE PK_Pessoal = @p", SQL.Parameter("u", u.Rows(0)(0)), SQL.Parameter("p", r(0)))
            Next
        End Sub

        ''' <summary>
        ''' Creates a user for each staff member with an e-mail and no user yet: the e-mail is the
        ''' login, the profile "Docente" or "Não Docente", and the password a random one the person
        ''' changes (the administrator gives it through Utilizadores).
        ''' </summary>
        Public Sub AtualizaUtilizadores(utilizadorLog As String)
            CheckUtilizadoresJaCriados(utilizadorLog)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, IFNULL(NULLIF(_EmailInstitucional, ''), Email), Docente FROM Pessoal WHERE IFNULL(Fk_TabelaUtilizadores, 0) = 0 AND IFNULL(NULLIF(_EmailInstitucional, ''), Email) <> ''").Rows
                Dim login = Trim(CStr(r(1)))
                If System.Web.Security.Membership.GetUser(login) IsNot Nothing Then Continue For
                Dim estado As System.Web.Security.MembershipCreateStatus
                Dim u = System.Web.Security.Membership.CreateUser(login, Guid.NewGuid().ToString("N").Substring(0, 12), login, Nothing, Nothing, True, estado)
                If u Is Nothing Then Continue For
                Dim perfil = If(Not IsDBNull(r(2)) AndAlso CStr(r(2)) = "S", "Docente", "Não Docente")
                If System.Web.Security.Roles.RoleExists(perfil) Then System.Web.Security.Roles.AddUserToRole(login, perfil)
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @u WHERE PK_Pessoal = @p", SQL.Parameter("u", u.ProviderUserKey), SQL.Parameter("p", r(0)))
            Next
        End Sub

        ''' <summary>Links each teacher with no user to the user of the pupils' program (Ident) whose teacher record has the same name, when that user has no staff record.</summary>
        Public Sub UnifyUtilizadoresPessoalAlunos(utilizadorLog As String)
            Dim ligacoes = SQL.Q(SQL.BdItem.Ident, "SELECT l.Fk_Utilizador, p.Nome FROM LigacaoUtilizadorProfessor l JOIN Professor p ON p.Pk_Professor = l.Fk_Professor")
            For Each r As DataRow In ligacoes.Rows
                If IsDBNull(r(1)) OrElse DaIDPessoalPeloIDUtilizador(CInt(r(0))) <> 0 Then Continue For
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @u WHERE Nome = @n AND Docente = 'S' AND IFNULL(Fk_TabelaUtilizadores, 0) = 0 LIMIT 1",
                      SQL.Parameter("u", r(0)), SQL.Parameter("n", r(1)))
            Next
        End Sub

        ''' <summary>Records an e-mail sent (or not) to a staff member, with its attachments' names and bytes (EmailsEnviados, EmailsEnviadosAnexos) and the deduction slip it delivered, if any.</summary>
        Public Sub GravaEmailEnviado(email As DALDTOs.DTOEmailEnviado, guia As Object, pkUtilizador As Integer, utilizador As String, enderecoIP As String)
            Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal,
                "INSERT INTO EmailsEnviados (Fk_Pessoal, Fk_Utilizador, Utilizador, DataEnvio, Remetente, Destinatario, NomeDestinatario, Assunto, Texto, Enviado, Erro, EnderecoIP, Fk_Guia) " &
                "VALUES (@p, @u, @nu, @d, @r, @de, @nd, @a, @t, @e, @er, @ip, @g); SELECT LAST_INSERT_ID();",
                SQL.Parameter("p", email.FK_Pessoal), SQL.Parameter("u", pkUtilizador), SQL.Parameter("nu", utilizador), SQL.Parameter("d", email.DataEnvio),
                SQL.Parameter("r", email.Remetente), SQL.Parameter("de", email.Destinatario), SQL.Parameter("nd", email.NomeDestinatario),
                SQL.Parameter("a", email.Assunto), SQL.Parameter("t", email.Texto), SQL.Parameter("e", email.Enviado), SQL.Parameter("er", email.Erro),
                SQL.Parameter("ip", enderecoIP), SQL.Parameter("g", If(TypeOf guia Is DALDTOs.DTOGuiaDescontoVencimento, CType(guia, DALDTOs.DTOGuiaDescontoVencimento).PK_GuiaDescontoVencimento, email.FK_Guia))).Rows(0)(0))
            If email.Anexos Is Nothing Then Exit Sub
            For Each a In email.Anexos
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO EmailsEnviadosAnexos (Fk_EmailEnviado, Nome_Anexo, Anexo) VALUES (@id, @n, @b)",
                      SQL.Parameter("id", id), SQL.Parameter("n", a.Nome_Anexo), SQL.Parameter("b", a.Anexo))
            Next
        End Sub

        ''' <summary>The e-mails sent to a staff member, the newest first (without the attachments' bytes).</summary>
        Public Function DaListaEmailsEnviados(pkPessoal As Integer) As List(Of DALDTOs.DTOEmailEnviado)
            Return Lista("WHERE Fk_Pessoal = @p", SQL.Parameter("p", pkPessoal))
        End Function

        ''' <summary>The last 500 e-mails the program sent, to anyone, the newest first.</summary>
        Public Function DaListaEmailsLog() As List(Of DALDTOs.DTOEmailEnviado)
            Return Lista("")
        End Function

        Private Function Lista(filtro As String, ParamArray ps As MySqlConnector.MySqlParameter()) As List(Of DALDTOs.DTOEmailEnviado)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT e.*, (SELECT GROUP_CONCAT(Nome_Anexo SEPARATOR ', ') FROM EmailsEnviadosAnexos x WHERE x.Fk_EmailEnviado = e.Pk_EmailEnviado) AS NomesAnexos " &
                           "FROM EmailsEnviados e " & filtro & " ORDER BY e.DataEnvio DESC, e.Pk_EmailEnviado DESC LIMIT 500", ps)
            Dim s = Function(r As DataRow, c As String) If(IsDBNull(r(c)), "", CStr(r(c)))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOEmailEnviado(CInt(r("Pk_EmailEnviado")), s(r, "Utilizador"), CInt(r("Fk_Utilizador")),
                CInt(r("Fk_Pessoal")), 0, CDate(r("DataEnvio")), s(r, "Remetente"), s(r, "Destinatario"), s(r, "Assunto"), s(r, "Texto"), s(r, "NomeDestinatario"),
                CBool(r("Enviado")), s(r, "Erro"), s(r, "NomesAnexos").Split({", "}, StringSplitOptions.RemoveEmptyEntries).Select(Function(n) New DALDTOs.DTOAnexoEmail(0, CInt(r("Pk_EmailEnviado")), n, Nothing)).ToList(), 0)).ToList()
        End Function

    End Class

End Namespace
