' Hosts the management area's tab control. PopulateForm initialises the shared panel, fills the
' social-balance and DGAEP menus, then shows or hides each tab and selects the first visible one.
' A tab is shown always for Inovar programme users, or otherwise from the access-profile list.
' Other tabs are filled lazily when first selected. The Inicio flag and the per-tab refresh flags
' guard this, so each lazy tab is filled only on its first visit.
Imports InovarServices.DALDTOs
Public Class MenuGestao
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Built on the first visit to the documents tab and kept afterwards; Nothing means it has not
    ''' been built yet.
    ''' </summary>
    Dim M As MenuDocumentos = Nothing
    Private ucPanelInovar As New PanelInovar
    ''' <summary>
    ''' Blocks the selection handler until PopulateForm has run the panel Init; tab changes raised
    ''' before then are ignored.
    ''' </summary>
    Dim Inicio As Boolean = True
    Dim needRefreshMapasDGAEP As Boolean = True
    Dim needRefreshFiltros As Boolean = True
    Dim needRefreshMinFinancas As Boolean = True

    Public Overloads Sub PopulateForm()
        ucPanelInovar.Init(TabGestao, UserHelper.TipoUtilizadorProgramaInovar_Base)
        Inicio = False

        TabGestao.SelectedTab = TabBalancoSocial
        MenuBalancoSoc1.PopulateForm()
        ' needRefreshMapasDGAEP is still True after this call, so the first switch to the DGAEP
        ' tab fills it once more.
        MenuDGAEP1.PopulateForm()

        ' Runs after Inicio is cleared, so if the documents tab ends up selected, the selection
        ' handler builds it straight away.
        HideShowTabs()

    End Sub

    Private Sub PopulateMenuDocumentos()
        If M Is Nothing Then
            M = New MenuDocumentos
            M.Dock = DockStyle.Fill
            M.PopulateForm()
            tabDocumentos.Controls.Add(M)
        End If
    End Sub

    Private Sub TabGestao_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabGestao.SelectedIndexChanged
        If Not Inicio Then
            Select Case TabGestao.SelectedItem.Name
                Case tabDocumentos.Name
                    PopulateMenuDocumentos()
                Case TabDGAEP.Name
                    If needRefreshMapasDGAEP Then
                        MenuDGAEP1.PopulateForm()
                        needRefreshMapasDGAEP = False
                    End If
                Case TabMinFinanc.Name
                    If needRefreshMinFinancas Then
                        ' The second argument depends only on the session's civil year: 2019 or
                        ' later passes 2 and earlier years pass 4, so 2018 passes 4.
                        MenuRemunSuplementos1.PopulateForm(UserHelper.AnoCivilAtivoNaSessao, If(UserHelper.AnoCivilAtivoNaSessao >= 2019, 2, 4))
                        needRefreshMinFinancas = False
                    End If
                Case TabFiltros.Name
                    If needRefreshFiltros Then
                        MenuFiltros1.PopulateForm()
                        needRefreshFiltros = False
                    End If
                Case Else
            End Select
        End If
    End Sub

    Private Sub HideShowTabs()
        ' Documents is always hidden when EscolaEscolaContinente is set; otherwise Inovar
        ' programme users see every tab and other users get the visibility stored in their access
        ' profile.
        tabDocumentos.Visible = If(UserHelper.EscolaEscolaContinente, False, _
                                   If(UserHelper.TipoUtilizadorProgramaInovar, True, DaVisibilidadeTab("Gestão", "Documentos")))
        TabBalancoSocial.Visible = If(UserHelper.TipoUtilizadorProgramaInovar, True, DaVisibilidadeTab("Gestão", "Balanço Social"))
        TabDGAEP.Visible = If(UserHelper.TipoUtilizadorProgramaInovar, True, DaVisibilidadeTab("Gestão", "DGAEP"))
        TabMinFinanc.Visible = If(UserHelper.TipoUtilizadorProgramaInovar, True, DaVisibilidadeTab("Gestão", "RemunSuplementos"))
        TabFiltros.Visible = If(UserHelper.TipoUtilizadorProgramaInovar, True, DaVisibilidadeTab("Gestão", "Filtros"))

        ' Select Case True takes the first visible tab in this order, so documents wins over the
        ' balance tab when both show; if none is visible the selection is left unchanged.
        Select Case True
            Case tabDocumentos.Visible
                TabGestao.SelectedItem = tabDocumentos
            Case TabBalancoSocial.Visible
                TabGestao.SelectedItem = TabBalancoSocial
            Case TabDGAEP.Visible
                TabGestao.SelectedItem = TabDGAEP
            Case TabMinFinanc.Visible
                TabGestao.SelectedItem = TabMinFinanc
            Case TabFiltros.Visible
                TabGestao.SelectedItem = TabFiltros
        End Select
    End Sub

    ''' <summary>
    ''' Returns Visivel of the first access-profile entry whose parent menu and submenu descriptions
    ''' both match exactly.
    ''' </summary>
    Private Function DaVisibilidadeTab(nomeMenu As String, nomeSubMenu As String) As Boolean
        Return UserHelper.LPerfis_Acesso_.Find(Function(x) _
                                                   x.DescMenuPai = nomeMenu _
                                                   AndAlso x.DescSubMenu = nomeSubMenu).Visivel
    End Function
End Class
