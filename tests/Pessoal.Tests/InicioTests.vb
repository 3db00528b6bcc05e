Imports System.Reflection
Imports System.Web
Imports Pessoal

''' <summary>The start: sign-in through frmLogin, then the main window's header and menu bar as Inicial uses them.</summary>
<Collection("Sessao")>
Public Class InicioTests

    Private Const Admin As String = "admin@escola.example"

    ''' <summary>The start's session, signed in through the sign-in form as the shipped administrator.</summary>
    Private Shared Function Entrar(password As String) As Boolean
        HttpContext.Current = Programa.CriaContexto()
        Return New frmLogin().Entrar(Admin, password)
    End Function

    ''' <summary>The header as Inicial builds it: in the window, filled for the signed-in user.</summary>
    Private Shared Function NovoCabecalho() As Cabecalho
        Dim c As New Cabecalho
        Dim janela As New Gizmox.WebGUI.Forms.Form
        janela.Controls.Add(c)
        c.IdentificaPessoal.PopulateForm()
        Return c
    End Function

    ''' <summary>A control of a screen by its name in the screen's code.</summary>
    Private Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        Return DirectCast(ecra.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(ecra), T)
    End Function

    Private Shared Sub Clica(ecra As Object, nome As String)
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub frmLogin_RecusaPasswordErradaEAceitaACerta()
        HttpContext.Current = Programa.CriaContexto()
        Dim login As New frmLogin
        Campo(Of Gizmox.WebGUI.Forms.TextBox)(login, "TxtPassword").Text = "errada"
        Clica(login, "BtEntrar")
        Dim aviso = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Single(Function(m) m.TituloMensagem = "Entrar")
        aviso.Close()
        Assert.Null(HttpContext.Current.Session("MyUserName"))
        Assert.False(UserHelper.TipoUtilizadorProgramaAdministrador)

        Assert.True(Entrar("admin"))
        Assert.Equal(Admin, HttpContext.Current.Session("MyUserName"))
        Assert.True(UserHelper.TipoUtilizadorProgramaAdministrador)
        Assert.Equal(1, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
        Assert.NotNull(UserHelper.AcessoMenuVM)
        Assert.False(UserHelper.PortaIGEFE OrElse UserHelper.PortalMunicipio)
        Assert.StartsWith(Admin, UserHelper.LogUtilizadorIP)
    End Sub

    <Fact>
    Public Sub Cabecalho_AnosDoCabecalhoEMudancaDePerfil()
        Assert.True(Entrar("admin"))
        Dim c = NovoCabecalho()
        ' Inicial reads the years from the header when it opens a menu.
        Assert.Equal(2026, c.Anolectivo)
        Assert.Equal(2026, c.AnoCivil)

        Dim perfil As String = Nothing
        AddHandler c.MudouPerfil, Sub(p) perfil = p
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(c.IdentificaPessoal, "CmbPerfis").SelectedItem = "Docente"
        Assert.Equal("Docente", perfil)

        Dim ano As Integer
        AddHandler c.AnoLectivoChanged, Sub(a) ano = a
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(c.IdentificaPessoal, "CmbAnoLetivo").SelectedValue = 2025
        Assert.Equal(2025, ano)
        Assert.Equal(2025, c.Anolectivo)
    End Sub

    <Fact>
    Public Sub BarraMenu_CadaEtiquetaAbreOSeuMenu()
        Assert.True(Entrar("admin"))
        Dim c = NovoCabecalho()
        Dim clicados As New List(Of BarraMenu.MenuItem)
        AddHandler c.MenuClicked, Sub(item) clicados.Add(item)
        Clica(c.MenuProfessor, "LblPessoal")
        Clica(c.MenuProfessor, "lblVencimentos")
        Clica(c.MenuProfessor, "lblGestao")
        Clica(c.MenuProfessor, "lblDiversos")
        c.MenuProfessor.ClicaNoBotaoDoMenu_Pessoal()
        Assert.Equal("Pessoal Vencimentos Gestao Diversos Pessoal", String.Join(" ", clicados))
    End Sub

    <Fact>
    Public Sub SairDoPrograma_FechaOMenuELimpaASessao()
        Assert.True(Entrar("admin"))
        Dim c = NovoCabecalho()
        Dim clicados As New List(Of BarraMenu.MenuItem)
        AddHandler c.MenuClicked, Sub(item) clicados.Add(item)
        c.FindForm().Show()
        c.MenuProfessor.SairDoPrograma()
        Assert.Equal("Sair", String.Join(" ", clicados))
        ' The caller's event still reads the session; it is emptied once the event is over.
        Assert.Equal(Admin, HttpContext.Current.Session("MyUserName"))
        System.Windows.Forms.Application.DoEvents()
        Assert.Null(HttpContext.Current.Session("MyUserName"))
        Assert.False(UserHelper.TipoUtilizadorProgramaAdministrador)
        Assert.Null(UserHelper.LPerfis_Acesso_)
        c.FindForm().Close()
    End Sub
End Class
