' A user control that hosts the payroll area as a set of tabs and coordinates its child menus, the
' print bar and the reporting state. PopulateForm must be called first: it loads the year/month
' menu and the abonos tab with the session's civil year, wires every child's employee-selection
' event into one relay, fills the print bar, and then applies per-user tab visibility. After that,
' each tab change reloads the chosen child menu and replaces the print bar's report list. Employee
' selections and year/month saves are re-raised as this control's own events for the parent.
Imports Gizmox.WebGUI.Forms

Public Class MenuVencimentos
    Inherits UserControlWithAnoLectivo

#Region "Membros"

    Public Event PessoalSeleccionadoChanged(ByVal IDFuncionario As Integer)
    Public Event EscondeFotoPessoal()
    Public Event AlterouAnoMesAtivo()

    ''' <summary>
    ''' Guard flag that makes the tab-change handler do nothing while PopulateForm is wiring up the
    ''' children; it starts True, so nothing is handled before the first PopulateForm.
    ''' </summary>
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Only cleared, never set back to True here, so the validator menu is populated on the first
    ''' visit to its tab and not reloaded on later visits or later PopulateForm calls.
    ''' </summary>
    Private needRefreshValidador As Boolean = True
    Private needRefreshIGEFE As Boolean = True

#End Region

#Region "Metodos Publicos"

    ''' <summary>
    ''' The order matters: the children are populated while Inicio is True, and HideShowTabs runs
    ''' only after Inicio is False. So the tab selection it sets at the end goes through the
    ''' tab-change handler normally.
    ''' </summary>
    Public Sub PopulateForm()
        Inicio = True

        Me.Cursor = Cursors.WaitCursor

        ' The session's civil year is handed to each child before that child's PopulateForm call.
        MenuAnoMes1.AnoCivil = UserHelper.AnoCivilAtivoNaSessao
        MenuAnoMes1.PopulateForm()

        TabAbonos1.TabVencimento1.PreencheComboAnos()
        TabAbonos1.TabVencimento1.SetVisibleTo(False)

        TabAbonos1.AnoCivil = UserHelper.AnoCivilAtivoNaSessao
        TabAbonos1.PopulateForm()
        ' Every employee-list child is routed to the same MudouSeleccaoFuncionario handler, so the
        ' stored report key and the outgoing event behave the same whichever tab made the
        ' selection.
        AddHandler TabAbonos1.ListaPessoalAbonos1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuAnoMes1.MudouAnoMesVencimento, AddressOf GravouMenuAnoMes
        AddHandler MenuCGA1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuSS1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuINSS1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuINSS_Angola1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuADSE1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuADM1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuIRSAnual1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuIRSAnualFinal1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuBanco1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuBancoMultiMoeda1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario
        AddHandler MenuBancoAngola1.PessoalSelecionadoChanged, AddressOf MudouSeleccaoFuncionario

        Inicio = False

        ' Starting report list for the print bar. The abonos case in the tab handler uses these
        ' four codes plus PEADEx1, and multi-currency schools get further codes there.
        Dim lImpressoes As New List(Of String)
        lImpressoes.Add("PE030")
        lImpressoes.Add("PE031")
        lImpressoes.Add("PE032")
        lImpressoes.Add("PE042")

        BarraImpressoesVencimentos1.Populate(lImpressoes)

        HideShowTabs()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Metodos Privados"

    ''' <summary>
    ''' Single funnel for employee selection. It first records the ID in ReportingHelper so reports
    ''' printed from the bar target that employee, then re-raises the ID to the parent.
    ''' </summary>
    Private Sub MudouSeleccaoFuncionario(ByVal IDFuncionario As Integer)
        'preciso guardar que funcionario estamos
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc = IDFuncionario
        RaiseEvent PessoalSeleccionadoChanged(IDFuncionario)
    End Sub

    ''' <summary>
    ''' Builds a fresh report list on every tab change and always hands it to the print bar. A tab
    ''' with no codes, such as INSS, INSS Angola, Validação, or any tab not matched here like MISI
    ''' or IGEFE, therefore leaves the bar with an empty list. Most cases also call the child's
    ''' PopulateForm, so that child reloads each time its tab is shown.
    ''' </summary>
    Private Sub TabVencimentos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabVencimentos.SelectedIndexChanged
        If Not Inicio Then
            Dim lImpressoes As New List(Of String)
            Select Case TabVencimentos.SelectedItem.Name
                Case tabAnoMes.Name
                    'em vez do indice, e porque todos verificam o nome
                    RaiseEvent EscondeFotoPessoal()
                Case tabAbonos.Name
                    'devolve a lista de impressões que existem!??
                    lImpressoes.Add("PEADEx1")
                    lImpressoes.Add("PE030")
                    lImpressoes.Add("PE031")
                    lImpressoes.Add("PE032")
                    lImpressoes.Add("PE042")

                    If UserHelper.EscolaMultiMoeda Then
                        lImpressoes.Add("PeadEx_21")
                        lImpressoes.Add("PeINSSEx_1")
                        lImpressoes.Add("PEPrimavera1")
                    End If

                ' Tabs that are not about one employee raise EscondeFotoPessoal, so the parent
                ' clears the photo and identification left from an earlier selection.
                Case tabFolhas.Name
                    MenuFolhas1.PopulateForm()
                    lImpressoes.Add("PE0471")
                    lImpressoes.Add("PE025")
                    lImpressoes.Add("PE0891")
                    lImpressoes.Add("PE0901")
                    'tenho de esconder a foto
                    RaiseEvent EscondeFotoPessoal()
                Case tabGuias.Name
                    lImpressoes.Add("PE036")
                    MenuGuias1.PopulateForm()
                    'limpar foto/identificacao
                    RaiseEvent EscondeFotoPessoal()
                Case tabCGA.Name
                    MenuCGA1.PopulateForm()
                    lImpressoes.Add("PECGAex_1")
                    lImpressoes.Add("PE037")
                    lImpressoes.Add("PE0381")
                Case tabSS.Name
                    MenuSS1.PopulateForm()
                    lImpressoes.Add("PESSex1")
                    lImpressoes.Add("PE0751")
                Case tabINSS.Name
                    MenuINSS1.PopulateForm()
                Case tabINSSAngola.Name
                    MenuINSS_Angola1.PopulateForm()
                Case tabADSE.Name
                    lImpressoes.Add("PEADSEex_1")
                    lImpressoes.Add("PE035")
                    MenuADSE1.PopulateForm()
                Case tabADM.Name
                    lImpressoes.Add("PEADMex_1")
                    lImpressoes.Add("PE1011")
                    MenuADM1.PopulateForm()
                Case tabRequisicaoFundos.Name
                    lImpressoes.Add("PE0741")
                    lImpressoes.Add("PerfEx1")

                    MenuRequisicaoFundos1.PopulateForm()
                    RaiseEvent EscondeFotoPessoal()
                Case TabBanco.Name
                    lImpressoes.Add("PE033")
                    MenuBanco1.PopulateForm()
                Case TabBancoMultiMoeda.Name
                    lImpressoes.Add("PE033")
                    MenuBancoMultiMoeda1.PopulateForm()
                Case TabBancoAngola.Name
                    lImpressoes.Add("PE033")
                    MenuBancoAngola1.PopulateForm()
                Case TabIRSMensal.Name
                    MenuIRSAnual1.PopulateForm()
                    'impressão
                    ReportingHelper.Reporting_Menu_IRSAnual = False
                    lImpressoes.Add("PE028")
                    'as novas impressões
                    lImpressoes.Add("PE292")
                    lImpressoes.Add("PE031a1")
                Case tabIRSAnual.Name
                    MenuIRSAnualFinal1.PopulateForm()
                    'impressão
                    ReportingHelper.Reporting_Menu_IRSAnual = True
                    lImpressoes.Add("PE029")
                    'as novas impressões
                    lImpressoes.Add("PE031a1")
                    lImpressoes.Add("PE31c1")

                    ' How PE31b1 is chosen: for civil year 2013 it is always added; for 2014 or
                    ' later it is added only when the school's NIF is in the fixed list. For
                    ' example, year 2015 with a NIF outside the list gives just PE029, PE031a1 and
                    ' PE31c1.
                    If UserHelper.AnoCivilAtivoNaSessao >= 2014 Then
                        'a partir do ano civil 2014 só apresenta PE31b1 para estas escolas
                        Select Case UserHelper.EscolaNIFEscola
                            Case "600079554", "600076342", "600075567", "600078469", "600085805", "600065111", "600079619"
                                lImpressoes.Add("PE31b1")
                        End Select
                    Else
                        lImpressoes.Add("PE31b1")
                    End If
                Case TabValidacao.Name
                    ' Lazy, one-time load of the validator; see the needRefreshValidador field.
                    If needRefreshValidador Then
                        MenuValidacao1.PopulateForm()
                        needRefreshValidador = False
                    End If
            End Select

            BarraImpressoesVencimentos1.Populate(lImpressoes)
        End If
    End Sub

    ''' <summary>
    ''' Relays the year/month menu's save event unchanged, so the parent can react to the active
    ''' year/month changing.
    ''' </summary>
    Private Sub GravouMenuAnoMes()
        RaiseEvent AlterouAnoMesAtivo()
    End Sub

#End Region

#Region "Permissões"

    ''' <summary>
    ''' Each permission-driven tab is shown when the user is an Inovar-type user or when the access
    ''' profile marks that menu/submenu visible. Country and currency rules then hide tabs, and the
    ''' last rules win: the Angola block runs after the multi-currency block, and the MISI/IGEFE
    ''' lines at the end override their permission result. Finally the first visible tab is
    ''' selected.
    ''' </summary>
    Private Sub HideShowTabs()
        'ano/mes
        tabAnoMes.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Ano/Mês")
        'abonos
        tabAbonos.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Abonos")
        'folhas
        tabFolhas.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Folhas de Vencimento")
        'guias
        tabGuias.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Guias")
        'cga
        tabCGA.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Caixa Geral de Aposentações")
        'ss
        tabSS.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Segurança Social")
        'adse
        tabADSE.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "ADSE")

        'requisição de fundos
        tabRequisicaoFundos.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Requisição de Fundos")

        ' Multi-currency schools never see the plain bank tab or ADM. Social security stays only
        ' for São Tomé e Príncipe and Angola. Angola gets the Angola INSS and bank tabs, while the
        ' other multi-currency schools get the generic INSS and multi-currency bank tabs. Cabo
        ' Verde reuses the Angola INSS tab with the caption INPS.
        If UserHelper.EscolaMultiMoeda Then
            TabBanco.Hide()

            If UserHelper.EscolaPortuguesaSaoTomePrincipe = False AndAlso UserHelper.EscolaPortuguesaAngola = False Then
                tabSS.Hide()
            End If
            If UserHelper.EscolaPortuguesaAngola Then
                tabINSS.Hide()

                TabBancoMultiMoeda.Hide()
                TabBancoAngola.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Banco")
            Else
                tabINSSAngola.Hide()

                TabBancoAngola.Hide()
                TabBancoMultiMoeda.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Banco")
            End If
            tabADM.Hide()

            If UserHelper.EscolaPortuguesaCaboVerde Then
                Me.tabINSSAngola.Text = "INPS"
            End If

        Else
            ' Single-currency schools use only the plain bank tab; all INSS and foreign bank tabs
            ' are hidden.
            tabINSS.Hide()
            tabINSSAngola.Hide()

            TabBanco.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Banco")
            TabBancoMultiMoeda.Hide()
            TabBancoAngola.Hide()
        End If
        'IRS-M
        TabIRSMensal.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "IRS Anual Final")
        'IRS-A
        tabIRSAnual.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "IRS Anual")

        'MISI
        tabMISI.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Requisição Fundos")

        'IGEFE
        tabIGEFE.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Diversos", "Exportação Dados » Dados PD / PND")

        'validador
        TabValidacao.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse DaVisibilidadeTab("Vencimentos", "Validador")


        ' Uses And, not AndAlso, so all five conditions are evaluated. MISI is hidden for a
        ' non-administrator when the school uses process management but not for payroll, and the
        ' user is not its payroll manager.
        If (UserHelper.TipoUtilizadorProgramaAdministrador = False And UserHelper.EscolaUsaGestaoProcessos = True And UserHelper.EscolaUsaGestaoProcessosVenc = False And UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal) Then
            tabMISI.Hide()
        End If

        'angola
        If UserHelper.EscolaPortuguesaAngola Then
            'inss esconder de todo
            tabINSS.Hide()

            ' Forced visible for Angola regardless of the access profile, unlike the
            ' permission-driven tabs above.
            tabINSSAngola.Visible = True

            tabIRSAnual.Hide()

        End If

        ' bRes is always True, so each test below is just "is this tab visible". The first visible
        ' tab in this fixed order is selected, with abonos ahead of ano/mês. If none is visible,
        ' the current selection is left unchanged.
        Dim bRes As Boolean = True

        If bRes = tabAbonos.Visible Then
            TabVencimentos.SelectedItem = tabAbonos
        ElseIf bRes = tabAnoMes.Visible Then
            TabVencimentos.SelectedItem = tabAnoMes
        ElseIf bRes = tabFolhas.Visible Then
            TabVencimentos.SelectedItem = tabFolhas
        ElseIf bRes = tabGuias.Visible Then
            TabVencimentos.SelectedItem = tabGuias
        ElseIf bRes = tabCGA.Visible Then
            TabVencimentos.SelectedItem = tabCGA
        ElseIf bRes = tabSS.Visible Then
            TabVencimentos.SelectedItem = tabSS
        ElseIf bRes = tabINSS.Visible Then
            TabVencimentos.SelectedItem = tabINSS
        ElseIf bRes = tabINSSAngola.Visible Then
            TabVencimentos.SelectedItem = tabINSSAngola
        ElseIf bRes = tabADSE.Visible Then
            TabVencimentos.SelectedItem = tabADSE
        ElseIf bRes = tabADM.Visible Then
            TabVencimentos.SelectedItem = tabADM
        ElseIf bRes = tabRequisicaoFundos.Visible Then
            TabVencimentos.SelectedItem = tabRequisicaoFundos
        ElseIf bRes = TabBanco.Visible Then
            TabVencimentos.SelectedItem = TabBanco
        ElseIf bRes = TabBancoMultiMoeda.Visible Then
            TabVencimentos.SelectedItem = TabBancoMultiMoeda
        ElseIf bRes = TabBancoAngola.Visible Then
            TabVencimentos.SelectedItem = TabBancoAngola
        ElseIf bRes = TabIRSMensal.Visible Then
            TabVencimentos.SelectedItem = TabIRSMensal
        ElseIf bRes = tabIRSAnual.Visible Then
            TabVencimentos.SelectedItem = tabIRSAnual
        ElseIf bRes = tabMISI.Visible Then
            TabVencimentos.SelectedItem = tabMISI
        ElseIf bRes = tabIGEFE.Visible Then
            TabVencimentos.SelectedItem = tabIGEFE
        ElseIf bRes = TabValidacao.Visible Then
            TabVencimentos.SelectedItem = TabValidacao
        End If

        'começa sempre invisivel
        tabMISI.Visible = False
        ' These two are hidden only after the selection cascade, so the cascade sees them with
        ' their permission-based visibility.
        tabIGEFE.Visible = False

    End Sub

    ''' <summary>
    ''' Called only when the user is not Inovar, because OrElse short-circuits. Every menu/submenu
    ''' pair must exist in LPerfis_Acesso_, since a missing one leaves r as Nothing and reading
    ''' Visivel throws.
    ''' </summary>
    Private Function DaVisibilidadeTab(ByVal nomeMenu As String, ByVal nomeSubMenu As String) As Boolean
        ' List.Find returns the first matching entry, so when a menu/submenu pair appears more
        ' than once only the first entry's Visivel counts.
        Dim r = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = nomeMenu AndAlso x.DescSubMenu = nomeSubMenu)

        Return r.Visivel
    End Function

#End Region

End Class
