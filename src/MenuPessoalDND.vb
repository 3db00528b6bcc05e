Imports System.Web
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

''' <summary>
''' The individual record (menu "Ficha Individual") of a teacher or non-teaching staff member: their own record, which
''' they change through data-update requests, and the maps of their absences (BarraImpressoesFaltas); one who has a record
''' in each category switches between the two.
''' </summary>
Public Class MenuPessoalDND
    Inherits UserControlWithAnoLectivo

    Public Event PessoalMudouOutraFicha(IDFuncionario As Integer)

    Friend WithEvents btOutraFicha As New Button With {.Dock = DockStyle.Top, .Visible = False}
    Friend WithEvents TabPPessoal1 As New TabsPessoal With {.Dock = DockStyle.Fill}
    Friend WithEvents BarraImpressoesFaltas1 As New BarraImpressoesFaltas With {.Dock = DockStyle.Top}

    Private ReadOnly ServicoPessoal As New PessoalService
    Private _IDFuncionario As Integer
    Private _OutraFicha As Integer

    Public Sub New()
        Controls.Add(TabPPessoal1)
        Controls.Add(btOutraFicha)
        Controls.Add(BarraImpressoesFaltas1)
    End Sub

    ''' <summary>Opens the signed-in staff member's own record.</summary>
    Public Sub PopulateForm()
        Vars.Variaveis.PreencheDadosUtilizador(UserHelper.Roles, CType(HttpContext.Current.Session("MyUserName"), String))
        AnoCivil = UserHelper.AnoCivilPrograma
        Anolectivo = UserHelper.AnoLetivoAtivoNaSessao
        UserHelper.AnoCivilAtivoNaSessao = AnoCivil
        BarraImpressoesFaltas1.Populate()
        AbreFicha(UserHelper.TipoIDUtilizadorProgramaPKPessoal)
    End Sub

    Private Sub AbreFicha(IDFuncionario As Integer)
        _IDFuncionario = IDFuncionario
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = IDFuncionario
        TabPPessoal1.AnoCivil = AnoCivil
        TabPPessoal1.Anolectivo = Anolectivo
        TabPPessoal1.PopulateForm(IDFuncionario, True)
        ' The record of the same person (same NIF) in the other category, if there is one.
        Dim eu = ServicoPessoal.LeDadosFuncionarioIdentificacao(IDFuncionario, AnoCivil)
        Dim nif = eu.DTO_DadosFuncFiscaisBancarios.NumContribuinte
        Dim outra = If(Trim(nif) = "", Nothing, ServicoPessoal.DaListaPessoal(True, If(eu.DTO_DadosFuncIdentificacao.Docente = "S", 2, 1)).
                                                  FirstOrDefault(Function(p) p.NIF_Funcionario = nif))
        _OutraFicha = If(outra Is Nothing, 0, outra.PK_Pessoal)
        btOutraFicha.Visible = _OutraFicha <> 0
        btOutraFicha.Text = If(eu.DTO_DadosFuncIdentificacao.Docente = "S", "Ver a ficha de Não Docente", "Ver a ficha de Docente")
    End Sub

    Private Sub btOutraFicha_Click(sender As Object, e As EventArgs) Handles btOutraFicha.Click
        AbreFicha(_OutraFicha)
        RaiseEvent PessoalMudouOutraFicha(_IDFuncionario)
    End Sub

End Class
