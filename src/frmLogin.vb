Imports System.Configuration
Imports System.Web
Imports System.Web.Security
Imports Gizmox.WebGUI.Forms
Imports Pessoal.Vars

''' <summary>
''' The sign-in form: the start's first window, and where log-out and time-out return. The user and
''' password are checked by the Membership provider; the sign-in service itself is stood in for by
''' Entrar, which fills the session as that service would and then loads the user's start-up values.
''' </summary>
Public Class frmLogin
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents lblNomeEscola As New Label With {.Dock = DockStyle.Top, .Height = 40, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 11.25!, FontStyle.Bold)}
    Friend WithEvents TxtUtilizador As New TextBox With {.Location = New Point(130, 60), .Width = 200}
    Friend WithEvents TxtPassword As New TextBox With {.Location = New Point(130, 95), .Width = 200, .PasswordChar = "*"c}
    Friend WithEvents BtEntrar As New Button With {.Location = New Point(230, 135), .Size = New Size(100, 26), .Text = "Entrar"}

    Public Sub New()
        Text = "Gestão de Pessoal"
        Size = New Size(400, 220)
        Controls.AddRange({lblNomeEscola, TxtUtilizador, TxtPassword, BtEntrar,
            New Label With {.Location = New Point(20, 60), .Size = New Size(105, 23), .Text = "Utilizador"},
            New Label With {.Location = New Point(20, 95), .Size = New Size(105, 23), .Text = "Palavra-passe"}})
        AcceptButton = BtEntrar
        TxtUtilizador.Text = ConfigurationManager.AppSettings("UtilizadorSessao")
    End Sub

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Variaveis.CarregaPoliticas()
        Variaveis.CarregaDadosEscolaPaginaLogin()
        lblNomeEscola.Text = UserHelper.NomeEscolaPaginaLogin
    End Sub

    Private Sub BtEntrar_Click(sender As Object, e As EventArgs) Handles BtEntrar.Click
        If Not Entrar(Trim(TxtUtilizador.Text), TxtPassword.Text) Then
            TxtPassword.Text = ""
            Utils.MostraMessageBox("Entrar", "O utilizador ou a palavra-passe não estão corretos.")
            Exit Sub
        End If
        Context.Redirect("Inicial.wgx")
    End Sub

    ''' <summary>
    ''' Signs the user in when the provider accepts the password: the session gets the user, the
    ''' caller's address, the maker's-staff flag and the portal entries the settings turn on; the access rows and the global
    ''' values are loaded in the order Variaveis needs.
    ''' </summary>
    Public Function Entrar(utilizador As String, password As String) As Boolean
        If Not Membership.ValidateUser(utilizador, password) Then Return False
        Dim ip = UserHelper.GetCallerIp(Context)
        HttpContext.Current.Session("MyUserName") = utilizador
        UserHelper.TipoUtilizadorProgramaInovar = False
        ' The maker's support staff: users in the INOVAR profile (Inicial gives full access to those of its domain).
        UserHelper.TipoUtilizadorProgramaInovar_Base = Roles.IsUserInRole(utilizador, "INOVAR")
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            ' Variaveis looks no such user up in the school's staff: the sign-in names them.
            UserHelper.TipoIDUtilizadorProgramaPKUtilizador = InovarServices.InovarMembership.GetPkUtilizador(utilizador)
            UserHelper.TipoUtilizadorProgramaNome = utilizador
        End If
        UserHelper.IDDaEscola = 1
        UserHelper.IDControloDeAcesso = 0
        UserHelper.PortaIGEFE = ConfigurationManager.AppSettings("PortalIGEFE") = "true"
        UserHelper.PortalIGEFE_NIFPesquisa = If(ConfigurationManager.AppSettings("PortalIGEFE_NIFPesquisa"), "")
        UserHelper.PortalMunicipio = ConfigurationManager.AppSettings("PortalMunicipio") = "true"
        UserHelper.LogIPAdress = Mid(ip, 1, 20)
        UserHelper.LogUtilizadorIP = Mid(Utils.ConstroiNomeUtilizadorParaLOGS(ip), 1, 50)
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        Return True
    End Function
End Class
