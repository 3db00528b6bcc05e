' Groups several data-export sub-menus into tabs, shows only the tabs the current user may see,
' and fills only the sub-menu of the selected tab. PopulateForm must run first: it sets tab
' visibility and a default tab, populates that tab, and subscribes to staff selection on
' MenuMisi1. While it runs, the Inicio flag stops tab-change events from populating tabs. Staff
' selections from MenuMisi1 are stored in ReportingHelper and then raised again to this control's
' own listeners.
Imports InovarServices
Imports InovarMais.Utilizadores

Imports ReportSource

Public Class MenuExportacaoDados
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Raised with the same ID that MenuMisi1 reports, after that ID has been stored for reporting.
    ''' </summary>
    Public Event PessoalSeleccionadoChanged(IDFuncionario As Integer)

    ''' <summary>
    ''' "Diversos" is also the parent-menu name that HideShowTabs passes to DaVisibilidadeTab.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Exportação Dados"
        End Get
    End Property

    ''' <summary>
    ''' Starts True, so tab-change events that fire before the first PopulateForm are ignored.
    ''' PopulateForm sets it again so that setting SelectedItem in HideShowTabs does not populate a
    ''' tab early.
    ''' </summary>
    Private Inicio As Boolean = True

    Public Sub PopulateForm()
        Inicio = True

        HideShowTabs()
        PopulateTabs()
        ' Removing before adding keeps exactly one subscription when PopulateForm is called
        ' repeatedly. Otherwise each selection would raise PessoalSeleccionadoChanged once per
        ' call.
        RemoveHandler MenuMisi1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuMisi1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario

        Inicio = False
    End Sub

    Private Sub MudouSeleccaoFuncionario(IDFuncionario As Integer)
        ' Stored before raising, so listeners that read ReportingHelper see the new ID.
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc = IDFuncionario
        RaiseEvent PessoalSeleccionadoChanged(IDFuncionario)
    End Sub

    Private Sub TabP_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabPExp.SelectedIndexChanged
        If Inicio Then Exit Sub
        PopulateTabs()
    End Sub

    Private Sub PopulateTabs()

        ' Only the visible tab's sub-menu is loaded; the others load when the user switches to
        ' them. A tab with no matching case loads nothing.
        Select Case TabPExp.SelectedItem.Name

            Case TabReqFundos.Name
                MenuMisi1.PopulateForm()

            Case tabPessoalDocenteND.Name
                MenuIGEFE1.PopulateForm()

            Case TabPSepa.Name
                MenuIGEFE_SEPA1.PopulateForm()

            Case TabPMunicipio.Name
                MenuMunicipio1.PopulateForm()

            Case TabPMunicipioEVVOTOR.Name
                MenuMunicipioEVVOTOR1.PopulateForm()

            Case TabPMunicipioSIGA.Name
                MenuMunicipioSIGA1.PopulateForm()

            Case TabSIOE.Name
                MenuSIOE.PopulateForm()

            Case TabPReact.Name
                MenuPessoalReact1.PopulateForm()

        End Select

    End Sub

    Private Sub HideShowTabs()

        ' Inovar users see every tab except Municipio and React. Those two depend on the
        ' Administrador type or the access profile instead.
        TabReqFundos.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Requisição Fundos")
        tabPessoalDocenteND.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Dados PD / PND")
        TabPSepa.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » IGEFE-SEPA")
        TabSIOE.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » SIOE")
        TabPMunicipio.Visible = UserHelper.TipoUtilizadorProgramaAdministrador OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Municipio")
        ' Outside Inovar users, the EVVOTOR and SIGA tabs also need their school flag to be set.
        TabPMunicipioEVVOTOR.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse (UserHelper.Escola_Municipio_LORRIRIA AndAlso (UserHelper.TipoUtilizadorProgramaAdministrador OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Municipio")))
        TabPMunicipioSIGA.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse (UserHelper.Escola_EnviaFaltasSIGA AndAlso (UserHelper.TipoUtilizadorProgramaAdministrador OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Municipio")))
        TabPReact.Visible = UserHelper.TipoUtilizadorProgramaAdministrador OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » React")

        'Se entrar utilizador porque tem perfil a dar acesso a menu de exportação EVVOTOR então esconde aba de exportação Municipio MISI
        If UserHelper.Escola_Municipio_LORRIRIA AndAlso Not UserHelper.TipoUtilizadorProgramaInovar Then
            TabPMunicipio.Visible = False
            TabPMunicipioEVVOTOR.Text = "Municípios"   'e renomeia aba de exportação Municipio EVVOTOR para simplesmente Municípios (singular que dá um tipo de ficheiro ou outro)

            TabPMunicipioSIGA.Visible = False
        End If

        ' This must stay after the block above, so that an LORRIRIA school that also sends absences to
        ' SIGA still sees the SIGA tab.
        If UserHelper.Escola_EnviaFaltasSIGA AndAlso Not UserHelper.TipoUtilizadorProgramaInovar Then
            TabPMunicipioSIGA.Visible = UserHelper.TipoUtilizadorProgramaAdministrador OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Municipio")
        End If

        ' And does not short-circuit, so every operand is evaluated. For example, a
        ' non-administrator at a school using process management without Venc, who is not the
        ' responsible staff member, loses both tabs.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And (UserHelper.EscolaUsaGestaoProcessos And Not UserHelper.EscolaUsaGestaoProcessosVenc) And Not UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
            TabReqFundos.Hide()
            tabPessoalDocenteND.Hide()
        End If

        ' Selects the first visible tab in this fixed order. For example, if Requisição Fundos and
        ' PD/PND are hidden but SEPA is visible, SEPA is selected. If no tab is visible, the
        ' selection is left as it was.
        Select Case True
            Case TabReqFundos.Visible
                TabPExp.SelectedItem = TabReqFundos
            Case tabPessoalDocenteND.Visible
                TabPExp.SelectedItem = tabPessoalDocenteND
            Case TabPSepa.Visible
                TabPExp.SelectedItem = TabPSepa
            Case TabPMunicipio.Visible
                TabPExp.SelectedItem = TabPMunicipio
            Case TabPMunicipioEVVOTOR.Visible
                TabPExp.SelectedItem = TabPMunicipioEVVOTOR
            Case TabPMunicipioSIGA.Visible
                TabPExp.SelectedItem = TabPMunicipioSIGA
            Case TabSIOE.Visible
                TabPExp.SelectedItem = TabSIOE
            Case TabPReact.Visible
                TabPExp.SelectedItem = TabPReact
        End Select

    End Sub

    Private Function DaVisibilidadeTab(nomeMenu As String, nomeSubMenu As String) As Boolean
        ' Uses the first access profile whose parent menu and submenu descriptions both match
        ' exactly.
        Return UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = nomeMenu AndAlso x.DescSubMenu = nomeSubMenu).Visivel
    End Function
End Class
