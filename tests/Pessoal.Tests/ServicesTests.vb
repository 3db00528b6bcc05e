Imports System.IO
Imports System.Web
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports Pessoal.Vars

''' <summary>The start-up hubs (Variaveis filling UserHelper) over the services, against the MariaDB that ./test.sh loads.</summary>
<Collection("Sessao")>
Public Class ServicesTests

    Private Const Admin As String = "admin@escola.example"

    ''' <summary>A session for UserHelper, as the start gives one, signed in as the shipped administrator.</summary>
    Private Shared Sub Sessao()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = Admin
    End Sub

    <Fact>
    Public Sub CarregaVariaveisGlobais_AdministradorPreencheEscolaAnosEPerfil()
        Sessao()
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()

        Assert.Equal("Escola", UserHelper.EscolaNomeEscolaImpressao)
        Assert.True(UserHelper.EscolaEscolaContinente)
        Assert.Equal(2026, UserHelper.AnoCivilPrograma)
        Assert.Equal("2026/2027", UserHelper.AnoLectivoTexto)
        Assert.True(UserHelper.TipoUtilizadorProgramaAdministrador)
        Assert.False(UserHelper.TipoUtilizadorProgramaServicos)
        Assert.Equal("Supervisor", UserHelper.TipoTipoUtilizadorPrograma)
        Assert.Equal(1, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
        Assert.Equal(0, UserHelper.TipoIDUtilizadorProgramaPKPessoal)
        Assert.Equal("Administrador", UserHelper.TipoUtilizadorProgramaNome)
        Assert.True(UserHelper.LPerfis_Acesso_.TrueForAll(Function(a) a.NomePerfil = "Supervisor"))
        Assert.Equal(1, UserHelper.LogotiposRelatoriosDataTable.Rows.Count)
        Assert.False(UserHelper.Escola_PermiteLigacaoSIGA)
    End Sub

    ''' <summary>The header of the main window: the first profile is announced and the session takes the program's years.</summary>
    <Fact>
    Public Sub IdentificaPessoal_PopulateForm_PerfilEAnosDaSessao()
        Sessao()
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        Dim cabecalho As New IdentificaPessoal
        Dim janela As New Gizmox.WebGUI.Forms.Form
        janela.Controls.Add(cabecalho)
        Dim perfil As String = Nothing
        AddHandler cabecalho.MudouPerfil, Sub(p) perfil = p
        cabecalho.PopulateForm()

        Assert.Equal("Supervisor", perfil)
        Assert.Equal(2026, UserHelper.AnoCivilAtivoNaSessao)
        Assert.Equal(2026, UserHelper.AnoLetivoAtivoNaSessao)
    End Sub

    ''' <summary>Supervisor ends the role loop: roles after it are not read, and Consulta set before it is cleared.</summary>
    <Fact>
    Public Sub PreencheDadosUtilizador_SupervisorTerminaOsPerfis()
        Sessao()
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.PreencheDadosUtilizador({"Consulta", "Supervisor", "Docente"}, Admin)

        Assert.Equal("Consulta/Supervisor", UserHelper.TipoTipoUtilizadorPrograma)
        Assert.False(UserHelper.TipoUtilizadorProgramaConsulta)
        Assert.True(UserHelper.TipoUtilizadorProgramaAdministrador)
        Assert.False(UserHelper.TipoUtilizadorProgramaProfessor)
    End Sub

    ''' <summary>A user linked to a staff record takes its key and name.</summary>
    <Fact>
    Public Sub PreencheDadosUtilizador_UtilizadorLigadoAFuncionario()
        Sessao()
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Numproc, Fk_TabelaUtilizadores) VALUES ('Ana Teste', 9001, 1); SELECT LAST_INSERT_ID()").Rows(0)(0))
        Try
            Variaveis.PreencheDadosUtilizador({"Docente"}, Admin)
            Assert.Equal(pk, UserHelper.TipoIDUtilizadorProgramaPKPessoal)
            Assert.Equal("Ana Teste", UserHelper.TipoUtilizadorProgramaNome)
            Assert.True(UserHelper.TipoUtilizadorProgramaProfessor)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", pk))
        End Try
    End Sub

    ''' <summary>
    ''' A new screen is stored for every profile, with the rights the JSON list last held for that
    ''' profile or else the default ones; a screen that no longer exists loses its stored rows.
    ''' </summary>
    <Fact>
    Public Sub ReuneListadeAcessos_InsereDoJsonOuDefeitoEApagaEcrasQueSairam()
        Sessao()
        Dim vm As New AcessoMenusViewModel
        Dim perfis = vm.CarregaDcPerfis()
        Assert.Contains("Supervisor", perfis.Values)
        ' The screens' stored rows (those db/ ships included) are put back afterwards.
        SQL.X(SQL.BdItem.Utilizadores, "DROP TABLE IF EXISTS AcessosPerfilAntes; CREATE TABLE AcessosPerfilAntes AS SELECT * FROM AcessosPerfil")
        Dim antigo As New configuracaodeAcesso(0, "Ecra antigo (teste)", 0, "Teste", "", True, True, True, False, "")
        vm.ReuneListadeAcessos(perfis, New List(Of configuracaodeAcesso) From {antigo}, Nothing)

        InovarServices.Pessoal.ModelPressistencePessoal.SerializeModel(New List(Of configuracaodeAcesso) From {
            New configuracaodeAcesso(0, "Ecra novo (teste)", 0, "Teste", "Consulta", False, False, False, True, "")})
        Dim novo As New configuracaodeAcesso(0, "Ecra novo (teste)", 0, "Teste", "", True, True, True, False, "")
        Dim master = vm.ReuneListadeAcessos(perfis, New List(Of configuracaodeAcesso) From {novo}, InovarServices.Pessoal.ModelPressistencePessoal.DesserializeModel())
        Try
            Assert.Equal(perfis.Count, master.Count)
            Dim consulta = master.Find(Function(a) a.NomePerfil = "Consulta")
            Assert.True(consulta.SoLeitura AndAlso consulta.Visivel AndAlso Not consulta.AcessoTotal)
            Assert.True(master.Find(Function(a) a.NomePerfil = "Supervisor").AcessoTotal)
            Dim guardados = vm.DaListaAcessosSemFiltro().FindAll(Function(a) a.DescMenuPai = "Teste")
            Assert.Equal(perfis.Count, guardados.Count)
            Assert.True(guardados.TrueForAll(Function(a) a.DescSubMenu = "Ecra novo (teste)" AndAlso a.Pk_AcessosPerfil > 0))
        Finally
            SQL.X(SQL.BdItem.Utilizadores, "DELETE FROM AcessosPerfil WHERE DescMenuPai = 'Teste'; INSERT IGNORE INTO AcessosPerfil SELECT * FROM AcessosPerfilAntes; DROP TABLE AcessosPerfilAntes")
            File.Delete(InovarServices.Pessoal.ModelPressistencePessoal.Ficheiro)
        End Try
    End Sub

    <Fact>
    Public Sub CarregaVariaveisVencimentos_MesActivoDaEscola()
        Sessao()
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (9001, 2026, 9, 0), (9001, 2026, 10, 1)")
        Try
            Variaveis.CarregaVariaveisVencimentos(9001)
            Assert.Equal(2026, UserHelper.VencimentosAnoActivo)
            Assert.Equal(10, UserHelper.VencimentosMesActivo)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM VencimentosMeses WHERE Fk_Escola = 9001")
        End Try
        Variaveis.CarregaVariaveisVencimentos(9001)
        Assert.Equal(0, UserHelper.VencimentosMesActivo)
    End Sub

    ''' <summary>A logo set to the right goes to the right and centre columns of the report logos, none to the left.</summary>
    <Fact>
    Public Sub CarregaLogotiposRelatorios_LogotipoADireita()
        Sessao()
        Dim logo As Byte() = {1, 2, 3}
        SQL.X(SQL.BdItem.Imagens, "INSERT INTO LogotiposRelatoriosPessoal (Fk_Escola, LogotipoEscola, LogotipoEscolaDireita) VALUES (9001, @logo, 1)", SQL.Parameter("logo", logo))
        Try
            Variaveis.CarregaLogotiposRelatorios(9001)
            Dim r = UserHelper.LogotiposRelatoriosDataTable.Rows(0)
            Assert.Equal(logo, CType(r("EscolaDireita"), Byte()))
            Assert.Equal(logo, CType(r("EscolaCentro"), Byte()))
            Assert.True(IsDBNull(r("EscolaEsquerda")))
            Assert.Equal("D", UserHelper.LogotiposRelatoriosPessoal.LogotipoEscola_Posicao)
        Finally
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM LogotiposRelatoriosPessoal WHERE Fk_Escola = 9001")
        End Try
    End Sub

End Class
