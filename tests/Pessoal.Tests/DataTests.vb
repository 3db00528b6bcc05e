Imports InovarDal
Imports InovarDal.DALPESSOAL

''' <summary>The data layer against the MariaDB that ./test.sh loads from db/.</summary>
Public Class DataTests

    <Fact>
    Public Sub Escola_EConfig_DaBaseDeDados()
        ' Key 1 must exist in the loaded data. The keyed constructor fills the object from that
        ' row, and IsNew stays False only when a row was found.
        Dim escola As New Escola(1)
        Assert.False(escola.IsNew)
        Assert.Equal("Escola", escola.NomeEscolaImpressao)
        Assert.False(escola.Fk_DreHasValue)
        Assert.False(New Config(1).IsNew)
        ' A key with no row gives a new, empty object instead of an exception.
        Assert.True(New Escola(999999).IsNew)
    End Sub

    ''' <summary>FaltasLoader and TabTabelas: a new type saved gets its key, is read back, changed and deleted.</summary>
    <Fact>
    Public Sub Falta_GravaLeAlteraApaga()
        ' Deleting by letter first removes a row left by an interrupted earlier run. Without it,
        ' the constructor below would load that row and IsNew would be False.
        DALPESSOAL.Falta.Delete(DALPESSOAL.Falta.Columns.Letra, "TST1")
        Dim f As New DALPESSOAL.Falta(DALPESSOAL.Falta.Columns.Letra, "TST1")
        Assert.True(f.IsNew)
        f.Letra = "TST1"
        f.Descr = "Teste"
        f.DiasUteis = True
        f.Antigas = False
        ' The first Save of a new object inserts it and writes the generated key back, so Pk_Falta
        ' is positive afterwards.
        f.Save()
        Assert.False(f.IsNew)
        Assert.True(f.Pk_Falta > 0)

        Dim lida As New DALPESSOAL.Falta(f.Pk_Falta)
        Assert.False(lida.IsNew)
        Assert.Equal("Teste", lida.Descr)
        Assert.True(lida.DiasUteis)
        Assert.False(lida.Antigas)

        lida.Descr = "Alterada"
        ' Save with a user name on a loaded object updates it. The lookup by letter below must
        ' still return the same key, which shows the update added no second row.
        lida.Save("admin@escola.example")
        Assert.Equal("Alterada", New DALPESSOAL.Falta(f.Pk_Falta).Descr)
        Assert.Equal(f.Pk_Falta, New DALPESSOAL.Falta(DALPESSOAL.Falta.Columns.Letra, "TST1").Pk_Falta)

        ' After deleting by key, reading that key again gives a new object, which shows the row is
        ' gone.
        DALPESSOAL.Falta.Delete(f.Pk_Falta)
        Assert.True(New DALPESSOAL.Falta(f.Pk_Falta).IsNew)
    End Sub

    ''' <summary>JDespachoDocente: "rectificar" clears Deferido, which reads back as no value.</summary>
    <Fact>
    Public Sub FaltasFuncionario_HasValueFalseGravaNulo()
        ' Id -7 cannot match a real employee. Clearing it first matters because the reads below
        ' find the row by that id, and a row left by a failed run would be found too.
        FaltasFuncionario.Delete(FaltasFuncionario.Columns.Id_Funcionario, -7)
        Dim ff As New FaltasFuncionario With {.Id_Funcionario = -7, .Id_Falta = 1, .Data_Falta = #2026-10-05#, .Deferido = True}
        ff.Save()
        Dim reg As New FaltasFuncionario(FaltasFuncionario.Columns.Id_Funcionario, -7)
        Assert.True(reg.DeferidoHasValue)
        Assert.False(reg.RectificarRegistoFaltaHasValue)
        reg.RectificarRegistoFalta = True
        ' Setting DeferidoHasValue to False makes Save write NULL for Deferido, although Deferido
        ' was True when loaded.
        reg.DeferidoHasValue = False
        reg.DataDeferido = #2026-10-06#
        reg.Save("admin")

        Dim lida As New FaltasFuncionario(FaltasFuncionario.Columns.Id_Funcionario, -7)
        Assert.False(lida.DeferidoHasValue)
        ' A NULL column reads back as the type's default, False, with HasValue False to tell it
        ' apart from a stored False.
        Assert.False(lida.Deferido)
        Assert.True(lida.RectificarRegistoFalta)
        ' Columns the update did not touch keep their saved values.
        Assert.Equal(#2026-10-05#, lida.Data_Falta)
        Assert.Equal(#2026-10-06#, lida.DataDeferido)
        FaltasFuncionario.Delete(FaltasFuncionario.Columns.Id_Funcionario, -7)
        Assert.True(New FaltasFuncionario(FaltasFuncionario.Columns.Id_Funcionario, -7).IsNew)
    End Sub

    ''' <summary>ctrAtualizaDados_Transf: an imported row from XML, its key cleared, saves as a new row.</summary>
    <Fact>
    Public Sub PessoalEscalo_FromXML()
        Dim xml = "<PessoalEscaloes xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""><Pk_PessoalEscaloes>77</Pk_PessoalEscaloes><IDFuncionario>12</IDFuncionario>" &
                  "<DataAlteracao>2019-09-01T00:00:00</DataAlteracao><DataPrevista xsi:nil=""true"" /><Desconhecida>1</Desconhecida></PessoalEscaloes>"
        Dim esc As New PessoalEscalo
        ' FromXML returns a new object rather than filling esc, hence the assignment. The
        ' unmatched Desconhecida element does not stop the load, and xsi:nil leaves DataPrevista
        ' without a value.
        esc = esc.FromXML(xml)
        ' Even with key 77 taken from the XML, the object counts as new, so Save inserts rather
        ' than updating row 77.
        Assert.True(esc.IsNew)
        Assert.Equal(77, esc.Pk_PessoalEscaloes)
        Assert.Equal(12, esc.IDFuncionario)
        Assert.Equal(#2019-09-01#, esc.DataAlteracao)
        Assert.False(esc.DataPrevistaHasValue)

        ' The key is cleared so the insert gets a generated key instead of the imported 77.
        esc.Pk_PessoalEscaloes = 0
        esc.Save()
        Assert.NotEqual(0, esc.Pk_PessoalEscaloes)
        Dim lida As New PessoalEscalo(esc.Pk_PessoalEscaloes)
        Assert.Equal(12, lida.IDFuncionario)
        Assert.Equal(#2019-09-01#, lida.DataAlteracao)
        PessoalEscalo.Delete(esc.Pk_PessoalEscaloes)
    End Sub

    ''' <summary>UserNameCache's query: user names through the teacher links of the Ident database.</summary>
    <Fact>
    Public Sub DALIDENT_SelectInnerJoin()
        Dim prof As New DALIDENT.Professor With {.Nome = "Professora Teste"}
        prof.Save()
        ' The link needs the professor's generated key, which is read after Save through
        ' GetColumnValue.
        Dim lig As New DALIDENT.LigacaoUtilizadorProfessor With {.Fk_Utilizador = 4242, .Fk_Professor = prof.GetColumnValue(Of Integer)(DALIDENT.Professor.Columns.Pk_Professor)}
        lig.Save()
        Try
            ' Each selected column gets an alias, so the DataTable's columns carry the plain names
            ' that the row filter and the indexer below use.
            Dim p As DataTable = DALIDENT.DB.Select(New String() {DALIDENT.LigacaoUtilizadorProfessor.Columns.Fk_Utilizador & " Fk_Utilizador", DALIDENT.Professor.Columns.Nome & " Nome"}).
                From(DALIDENT.LigacaoUtilizadorProfessor.Schema).
                InnerJoin(DALIDENT.Professor.Pk_ProfessorColumn, DALIDENT.LigacaoUtilizadorProfessor.Fk_ProfessorColumn).
                ExecuteDataSet().Tables(0)
            ' Single fails if user 4242 has no link or more than one.
            Dim r = p.Select("Fk_Utilizador = 4242").Single()
            Assert.Equal("Professora Teste", r("Nome"))
        Finally
            ' The link is deleted first because it points at the professor deleted next.
            DALIDENT.LigacaoUtilizadorProfessor.Delete(DALIDENT.LigacaoUtilizadorProfessor.Columns.Fk_Utilizador, 4242)
            DALIDENT.Professor.Delete(DALIDENT.Professor.Columns.Nome, "Professora Teste")
        End Try
    End Sub

    ''' <summary>MenuValidacaoPessoal: the family allowance brackets of a year corrected, then two removed.</summary>
    <Fact>
    Public Sub SubsidioFamiliar_CorrigeEApaga()
        Dim ano = 1999
        ' It is a function so each call queries again and sees the changes made in between. Rows
        ' are ordered by bracket name, so bracket "1" is row 0.
        Dim escaloes = Function() InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "SELECT * FROM TabelaSubsidioFamiliar WHERE Ano = @ano ORDER BY Nome_Escalao", InovarMais.Core.SQL.Parameter("ano", ano))
        ' The argument is a parenthesised SQL list passed as text. Clearing these brackets first
        ' lets the counts below hold on every run.
        ActualizacoesFuncoes.DeleteValoresTabelaSubsidioFamiliar("('1', '5', '6')", ano)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", ano, 1, 2934.54D, 100D, 30D, "admin")
        ' Correcting bracket "1" a second time replaces the values of the first call instead of
        ' adding a row. With three brackets set, the count is 3 and row 0 holds 140.76 and 35.19.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", ano, 1, 2934.54D, 140.76D, 35.19D, "admin")
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", ano, 8803.63D, 999999.99D, 0, 0, "admin")
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("6", ano, 8803.63D, 999999.99D, 0, 0, "admin")
        Dim dt = escaloes()
        Assert.Equal(3, dt.Rows.Count)
        Assert.Equal(140.76D, dt.Rows(0)("Ate12_Meses"))
        Assert.Equal(35.19D, dt.Rows(0)("Maior12_Meses"))

        ' Only brackets 5 and 6 are removed; bracket 1 stays.
        ActualizacoesFuncoes.DeleteValoresTabelaSubsidioFamiliar("('5', '6')", ano)
        dt = escaloes()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("1", dt.Rows(0)("Nome_Escalao"))
    End Sub

    ''' <summary>
    ''' The providers as the settings name them (system.web/membership and roleManager). They are
    ''' made here, not through Membership and Roles: in the test runner's AppDomain Mono's
    ''' System.Web reads the machine settings only.
    ''' </summary>
    Private Shared Function Config() As Specialized.NameValueCollection
        ' These are the values each provider's Initialize reads: the connection string name and
        ' the application name.
        Return New Specialized.NameValueCollection From {{"connectionStringName", "Utilizadores"}, {"applicationName", "GESTPESSOALACORES"}}
    End Function

    ''' <summary>Sign-in data: the administrator, its password and its Supervisor profile.</summary>
    <Fact>
    Public Sub Administrador_EntraComPerfilSupervisor()
        Dim m As New UtilizadoresMembershipProvider
        m.Initialize("Utilizadores", Config())
        ' Only the right password for an existing user validates. A wrong password and an unknown
        ' name both give False.
        Assert.True(m.ValidateUser("admin@escola.example", "admin"))
        Assert.False(m.ValidateUser("admin@escola.example", "errada"))
        Assert.False(m.ValidateUser("ninguem", "admin"))
        ' ProviderUserKey holds the numeric user key, 1 for the administrator, and GetUser with
        ' that key finds the same user again.
        Assert.Equal(1, CInt(m.GetUser("admin@escola.example", False).ProviderUserKey))
        Assert.Null(m.GetUser("ninguem", False))
        Assert.Equal("admin@escola.example", m.GetUser(1, False).UserName)
        Dim total As Integer
        ' This asks for page 0 with size 100, and total receives the full count. Equality with the
        ' page's count therefore holds only while there are at most 100 users.
        Dim todos = m.GetAllUsers(0, 100, total)
        Assert.Equal(total, todos.Count)
        Assert.NotNull(todos("admin@escola.example"))

        Dim r As New UtilizadoresRoleProvider
        r.Initialize("Utilizadores", Config())
        ' Assert.Equal on arrays compares length and order, so the administrator must have exactly
        ' this one profile.
        Assert.Equal({"Supervisor"}, r.GetRolesForUser("admin@escola.example"))
        Assert.Empty(r.GetRolesForUser("ninguem"))
        Assert.Contains("Não Docente", r.GetAllRoles())
    End Sub

    ''' <summary>JEditarPerfil: profiles given and taken away.</summary>
    <Fact>
    Public Sub Perfis_AdicionaERemove()
        Dim r As New UtilizadoresRoleProvider
        r.Initialize("Utilizadores", Config())
        r.AddUsersToRoles({"admin@escola.example"}, {"Consulta"})
        Try
            Assert.True(r.IsUserInRole("admin@escola.example", "Consulta"))
            ' The added profile comes after Supervisor in the returned order.
            Assert.Equal({"Supervisor", "Consulta"}, r.GetRolesForUser("admin@escola.example"))
        Finally
            ' Removing it in Finally leaves the administrator with Supervisor only for the other
            ' tests, even when an assertion fails.
            r.RemoveUsersFromRoles({"admin@escola.example"}, {"Consulta"})
        End Try
        Assert.Equal({"Supervisor"}, r.GetRolesForUser("admin@escola.example"))
    End Sub

    Private Class RepositorioOrgaos
        Inherits SqlServerRepositoryBase
        ''' <summary>
        ''' The query for the last id runs in the same batch as the insert, so Execute returns the
        ''' new key from that one command.
        ''' </summary>
        Public Function Insere(nome As String) As Integer
            Return Execute(Of Integer)("INSERT INTO Orgao (Nome_Orgao) VALUES ('" & nome & "'); " & GetLastId)
        End Function
        Public Function Nome(pk As Integer) As String
            ' Rows(0) throws when no row has the key.
            Return Query("SELECT Nome_Orgao FROM Orgao WHERE Pk_Orgao = " & pk).Rows(0)(0)
        End Function
        Public Sub ExecutaTexto(sql As String)
            Execute(sql)
        End Sub
    End Class

    ''' <summary>SqlServerRepositoryBase: the new key comes back in the same command; a failing batch leaves nothing.</summary>
    <Fact>
    Public Sub Repositorio_InsereDevolveChaveEFalhaDesfazTudo()
        Dim repo As New RepositorioOrgaos
        Dim pk = repo.Insere("Orgao de teste")
        Assert.True(pk > 0)
        Assert.Equal("Orgao de teste", repo.Nome(pk))
        ' The second statement names a table that does not exist, so the batch fails as a whole.
        Assert.ThrowsAny(Of Exception)(Sub() repo.ExecutaTexto("INSERT INTO Orgao (Nome_Orgao) VALUES ('Orgao desfeito'); INSERT INTO TabelaQueNaoExiste VALUES (1)"))
        ' The first statement's insert must be undone as well, leaving no row with that name.
        Assert.Equal(0, InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "SELECT * FROM Orgao WHERE Nome_Orgao = 'Orgao desfeito'").Rows.Count)
        repo.ExecutaTexto("DELETE FROM Orgao WHERE Pk_Orgao = " & pk)
    End Sub

    ''' <summary>UserNameCache: a manual profile created, listed, renamed and deleted (with its links) by name, case ignored.</summary>
    <Fact>
    Public Sub UserNameCache_PerfisManuais()
        UserNameCache.CriaNovoTipoUtilizadorPrograma("Perfil Teste")
        Try
            Assert.Contains("Perfil Teste", UserNameCache.GetListaPerfisManuais())
            ' Lookups by name ignore case: the lower-case name finds the profile created with
            ' capitals.
            Assert.False(UserNameCache.TemUtilizadoresAssociados("perfil teste"))
            UserNameCache.AlteraTipoUtilizadorPrograma("perfil teste", "Perfil Novo")
            Assert.Contains("Perfil Novo", UserNameCache.GetListaPerfisManuais())
        Finally
            ' Both names are deleted because the rename may not have run when an assertion failed.
            ' Deleting a name that no longer exists must not throw.
            UserNameCache.ApagaTipoUtilizadorPrograma("perfil novo")
            UserNameCache.ApagaTipoUtilizadorPrograma("perfil teste")
        End Try
        Assert.DoesNotContain("Perfil Novo", UserNameCache.GetListaPerfisManuais())
    End Sub

End Class
