Imports System.Web.Security
Imports InovarMais.Core

Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' The access of each profile (PerfilDaAplicacao of the Utilizadores database) to each screen,
    ''' kept in the table AcessosPerfil of that database. Kept in the session (UserHelper.AcessoMenuVM).
    ''' </summary>
    Public Class AcessoMenusViewModel

        Private Const SelectAcessos As String = "SELECT AcessosPerfil.Pk_AcessosPerfil, AcessosPerfil.FK_PerfilDaAplicacao, AcessosPerfil.DescMenuPai, AcessosPerfil.DescSubMenu, " &
            "AcessosPerfil.PCriar, AcessosPerfil.PEditar, AcessosPerfil.PApagar, AcessosPerfil.SoLeitura, PerfilDaAplicacao.Nome " &
            "FROM AcessosPerfil INNER JOIN PerfilDaAplicacao ON AcessosPerfil.FK_PerfilDaAplicacao = PerfilDaAplicacao.PK_PerfilDaAplicacao " &
            "INNER JOIN Aplicacao ON PerfilDaAplicacao.FK_Aplicacao = Aplicacao.PK_Aplicacao WHERE Aplicacao.Nome = @aplicacao"

        ''' <summary>The default accesses of every screen, as found at sign-in, for the profile editor to hand to new profiles.</summary>
        Public ReadOnly Property AcessosPorDefeito As New List(Of configuracaodeAcesso)

        ''' <summary>The program's profiles: key of PerfilDaAplicacao and its name.</summary>
        Public Function CarregaDcPerfis() As Dictionary(Of Integer, String)
            Dim dc As New Dictionary(Of Integer, String)
            Dim dt = SQL.Q(SQL.BdItem.Utilizadores, "SELECT PerfilDaAplicacao.PK_PerfilDaAplicacao, PerfilDaAplicacao.Nome FROM PerfilDaAplicacao " &
                           "INNER JOIN Aplicacao ON PerfilDaAplicacao.FK_Aplicacao = Aplicacao.PK_Aplicacao WHERE Aplicacao.Nome = @aplicacao ORDER BY PerfilDaAplicacao.PK_PerfilDaAplicacao",
                           SQL.Parameter("aplicacao", Roles.ApplicationName))
            For Each r As DataRow In dt.Rows
                dc(CInt(r(0))) = CStr(r(1))
            Next
            Return dc
        End Function

        ''' <summary>Every stored access of every profile.</summary>
        Public Function DaListaAcessosSemFiltro() As List(Of configuracaodeAcesso)
            Dim lista As New List(Of configuracaodeAcesso)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Utilizadores, SelectAcessos & " ORDER BY AcessosPerfil.Pk_AcessosPerfil", SQL.Parameter("aplicacao", Roles.ApplicationName)).Rows
                lista.Add(New configuracaodeAcesso(CInt(r("Pk_AcessosPerfil")), CStr(r("DescSubMenu")), CInt(r("FK_PerfilDaAplicacao")), CStr(r("DescMenuPai")), CStr(r("Nome")),
                                                   CBool(r("PCriar")), CBool(r("PEditar")), CBool(r("PApagar")), CBool(r("SoLeitura"))))
            Next
            Return lista
        End Function

        ''' <summary>
        ''' One access for each profile and each screen of the default list: the stored one, else one
        ''' stored now with the rights the JSON list last held for it, else with the default rights.
        ''' Stored accesses of screens that are no longer in the default list are deleted.
        ''' </summary>
        Public Function ReuneListadeAcessos(Perfis As Dictionary(Of Integer, String), ListaPorDefeito As List(Of configuracaodeAcesso),
                                            ListaAcessosJson As List(Of configuracaodeAcesso)) As List(Of configuracaodeAcesso)
            Dim guardados = DaListaAcessosSemFiltro()
            Dim master As New List(Of configuracaodeAcesso)

            For Each velho In guardados.Where(Function(g) Not ListaPorDefeito.Exists(Function(d) MesmoEcra(d, g))).ToList()
                SQL.X(SQL.BdItem.Utilizadores, "DELETE FROM AcessosPerfil WHERE Pk_AcessosPerfil = @pk", SQL.Parameter("pk", velho.Pk_AcessosPerfil))
            Next

            For Each perfil In Perfis
                For Each defeito In ListaPorDefeito
                    Dim guardado = guardados.Find(Function(g) g.FK_PerfilDaAplicacao = perfil.Key AndAlso MesmoEcra(defeito, g))
                    If guardado Is Nothing Then
                        Dim origem = If(ListaAcessosJson Is Nothing, Nothing, ListaAcessosJson.Find(Function(j) j.NomePerfil = perfil.Value AndAlso MesmoEcra(defeito, j)))
                        If origem Is Nothing Then origem = defeito
                        Dim pk = SQL.Q(SQL.BdItem.Utilizadores, "INSERT INTO AcessosPerfil (FK_PerfilDaAplicacao, DescMenuPai, DescSubMenu, PCriar, PEditar, PApagar, SoLeitura) " &
                                       "VALUES (@perfil, @menu, @submenu, @criar, @editar, @apagar, @leitura); SELECT LAST_INSERT_ID()",
                                       SQL.Parameter("perfil", perfil.Key), SQL.Parameter("menu", defeito.DescMenuPai), SQL.Parameter("submenu", defeito.DescSubMenu),
                                       SQL.Parameter("criar", origem.PCriar), SQL.Parameter("editar", origem.PEditar), SQL.Parameter("apagar", origem.PApagar),
                                       SQL.Parameter("leitura", origem.SoLeitura)).Rows(0)(0)
                        guardado = New configuracaodeAcesso(CInt(pk), defeito.DescSubMenu, perfil.Key, defeito.DescMenuPai, perfil.Value,
                                                            origem.PCriar, origem.PEditar, origem.PApagar, origem.SoLeitura)
                    End If
                    master.Add(guardado)
                Next
            Next

            Return master
        End Function

        Public Sub GuardaAcessosPorDefeitoNoVMParaTransporte(ListaPorDefeito As List(Of configuracaodeAcesso))
            AcessosPorDefeito.Clear()
            AcessosPorDefeito.AddRange(ListaPorDefeito)
        End Sub

        Private Shared Function MesmoEcra(a As configuracaodeAcesso, b As configuracaodeAcesso) As Boolean
            Return a.DescMenuPai = b.DescMenuPai AndAlso a.DescSubMenu = b.DescSubMenu
        End Function

    End Class

End Namespace
