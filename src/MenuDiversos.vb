' Builds the "Diversos" menu: it decides from the user type and access profile which tabs to show,
' selects and loads the first visible one, and loads each other tab's child control when the user
' switches to it. A print bar follows the current view: the absences sub-control raises events
' that load one report code or another, and the other tabs clear the bar. The employee chosen in
' the data export view is copied into ReportingHelper and re-raised as PessoalSeleccionadoChanged.
' PopulateForm must run first, since it wires these handlers and sets tab visibility.
Imports InovarDal
Imports InovarServices.DALDTOs
Imports InovarMais.Utilizadores

Public Class MenuDiversos
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' While True, TabGestao_SelectedIndexChanged does nothing, so selecting a tab during setup
    ''' does not trigger a second load of its control.
    ''' </summary>
    Private Inicio As Boolean = True
    Private ucPanelInovar As New PanelInovar

    ''' <summary>
    ''' Re-raised from MudouSeleccaoFuncionario with the same employee ID.
    ''' </summary>
    Public Event PessoalSeleccionadoChanged(ByVal IDFuncionario As Integer)

    ' <summary>
    ' Popula Form
    ' </summary>
    Public Sub PopulateForm()
        Me.ucPanelInovar.Init(Me.Panel2, UserHelper.TipoUtilizadorProgramaInovar_Base)

        ' Set again on every call, not only the first, so a repeated PopulateForm also keeps the
        ' tab handler quiet while HideShowTabs picks a tab.
        Me.Inicio = True

        ' The two absences tabs each load their own report code into the print bar;
        ' AnulaImpressoes empties it.
        AddHandler TabsFaltas1.ClicouTabFaltasTempoServico, AddressOf PreencheImpressoesFaltasAntiguidade

		AddHandler TabsFaltas1.ClicouTabFaltasVencimentos, AddressOf PreencheImpressoesFaltasVencimentos
		AddHandler TabsFaltas1.AnulaImpressoes, AddressOf AnulaImpressoes

        'Colocar o código do funcionário no ReportingHelper
        AddHandler MenuExportacaoDados1.PessoalSeleccionadoChanged, AddressOf MudouSeleccaoFuncionario

        HideShowTabs()
		' The print bar starts out with the report code used by the service-time absences tab.
		PreencheImpressoesFaltasAntiguidade()

        ' From here on, tab changes made by the user load the chosen tab's control.
        Me.Inicio = False
    End Sub

    Private Sub MudouSeleccaoFuncionario(ByVal IDFuncionario As Integer)
        ' Stored in a shared property of ReportingHelper before the event fires, so listeners that
        ' print already see the new ID.
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc = IDFuncionario
        RaiseEvent PessoalSeleccionadoChanged(IDFuncionario)
    End Sub

    Private Sub TabGestao_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabGestao.SelectedIndexChanged
        If Not Me.Inicio Then
            ' Tabs are matched by name. Each listed tab loads its own child control and then
            ' clears the print bar. Any tab not listed leaves the bar as it was.
            Select Case Me.TabGestao.SelectedItem.Name
                Case Me.TabTabelasConfig.Name

                    ' AnoCivil is set before PopulateForm, and both take the session's active
                    ' civil year.
                    Me.TabsFaltas1.AnoCivil = UserHelper.AnoCivilAtivoNaSessao

                    Me.TabsFaltas1.PopulateForm(UserHelper.AnoCivilAtivoNaSessao)

                    AnulaImpressoes()

                Case Me.tabConfiguracoes.Name

                    Me.MenuConfiguracoes1.PopulateForm()

                    AnulaImpressoes()

                Case Me.tabEscola.Name

                    Me.DadosEscola1.PopulateForm()

                    AnulaImpressoes()

                Case Me.tabUtilizadores.Name

                    Me.MenuUtilizadores1.PopulateForm()

                    AnulaImpressoes()

                Case Me.tabEmails.Name
                    Me.MenuEmails1.PopulateForm()

                    AnulaImpressoes()

                Case Me.tabFotos.Name
                    Me.MenuFotos1.PopulateForm()

                    AnulaImpressoes()

                Case Me.TabPExportacaoDados.Name
                    Me.MenuExportacaoDados1.PopulateForm()

                    AnulaImpressoes()

                Case Me.TabAuxilios.Name
                    Me.MenuAuxilios1.PopulateForm()

                    AnulaImpressoes()

                Case Me.TabPMunicipios.Name
                    ' The municipality tabs load nothing here and only clear the bar.
                    AnulaImpressoes()
                Case Me.TabPMunicipiosEVVOTOR.Name
                    AnulaImpressoes()
            End Select

        End If

    End Sub

    Private Sub PreencheImpressoesFaltasAntiguidade()
        Dim lista As New System.Collections.Generic.List(Of String)
        ' The list holds a single report code for the print bar to offer.
        lista.Add("PE0971") ' faltas completo
        Me.BarraImpressoesVencimentos1.Populate(lista)
    End Sub

    Private Sub PreencheImpressoesFaltasVencimentos()
        Dim lista As New System.Collections.Generic.List(Of String)
        lista.Add("PE0981") ' faltas completo
        Me.BarraImpressoesVencimentos1.Populate(lista)
    End Sub

    Private Sub AnulaImpressoes()
        ' An empty list leaves the print bar with no reports.
        Dim lista As New System.Collections.Generic.List(Of String)
        Me.BarraImpressoesVencimentos1.Populate(lista)
    End Sub

    Private Sub HideShowTabs()
        'Determina quais as tabs visíveis

        Me.TabTabelasConfig.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse Me.DaVisibilidadeTab("Diversos", "Tabelas"))
        ' Each tab is shown to Inovar-type users, or to anyone whose profile marks the matching
        ' "Diversos" submenu as visible.
        Me.tabConfiguracoes.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse Me.DaVisibilidadeTab("Diversos", "Configurações"))
        Me.tabEscola.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse Me.DaVisibilidadeTab("Diversos", "Escola"))
        Me.tabUtilizadores.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse Me.DaVisibilidadeTab("Diversos", "Utilizadores"))
        Me.tabEmails.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse Me.DaVisibilidadeTab("Diversos", "Emails"))
        Me.tabFotos.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse Me.DaVisibilidadeTab("Diversos", "Fotos"))
        Me.TabPExportacaoDados.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse Me.DaVisibilidadeTab("Diversos", "Exportação Dados"))
        ' Auxilios ignores the profile and depends only on the user being Inovar, administrator or
        ' services type.
        Me.TabAuxilios.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse UserHelper.TipoUtilizadorProgramaAdministrador OrElse UserHelper.TipoUtilizadorProgramaServicos)

        'Fica Visível a alguns users
        Me.TabPMunicipios.Visible = (UserHelper.TipoUtilizadorProgramaAdministrador OrElse Me.DaVisibilidadeTab("Diversos", "Exportação Dados » Municipio"))
        ' Inovar users always see this tab. Other users see it only at a LORRIRIA school, and then
        ' only as administrators or through the municipality profile entry.
        Me.TabPMunicipiosEVVOTOR.Visible = (UserHelper.TipoUtilizadorProgramaInovar OrElse (UserHelper.Escola_Municipio_LORRIRIA AndAlso (UserHelper.TipoUtilizadorProgramaAdministrador OrElse Me.DaVisibilidadeTab("Diversos", "Exportação Dados » Municipio"))))

        ' For non-Inovar users at a LORRIRIA school, the plain municipality tab is hidden and the
        ' EVVOTOR tab takes the generic "Municípios" label.
        If UserHelper.Escola_Municipio_LORRIRIA AndAlso Not UserHelper.TipoUtilizadorProgramaInovar Then
            Me.TabPMunicipios.Visible = False
            Me.TabPMunicipiosEVVOTOR.Text = "Municípios"
        End If

        ' The first visible tab in this order is selected and loaded. This order differs from the
        ' order in the tab handler. For example, a user who can see only Emails and Fotos gets
        ' Emails. If none is visible, the current selection stays as it is.
        Select Case True
            Case Me.tabEscola.Visible
                Me.TabGestao.SelectedItem = Me.tabEscola
                Me.DadosEscola1.PopulateForm()

            Case Me.tabConfiguracoes.Visible
                Me.TabGestao.SelectedItem = Me.tabConfiguracoes
                Me.MenuConfiguracoes1.PopulateForm()

            Case Me.tabUtilizadores.Visible
                Me.TabGestao.SelectedItem = Me.tabUtilizadores
                Me.MenuUtilizadores1.PopulateForm()

            Case Me.TabTabelasConfig.Visible
                Me.TabGestao.SelectedItem = Me.TabTabelasConfig
                Me.TabsFaltas1.PopulateForm(UserHelper.AnoCivilAtivoNaSessao)

            Case Me.tabEmails.Visible
                Me.TabGestao.SelectedItem = Me.tabEmails
                Me.MenuEmails1.PopulateForm()

            Case Me.tabFotos.Visible
                Me.TabGestao.SelectedItem = Me.tabFotos
                Me.MenuFotos1.PopulateForm()

            Case Me.TabAuxilios.Visible
                Me.TabGestao.SelectedItem = Me.TabAuxilios
                Me.MenuAuxilios1.PopulateForm()

            Case Me.TabPExportacaoDados.Visible
                Me.TabGestao.SelectedItem = Me.TabPExportacaoDados
                Me.MenuExportacaoDados1.PopulateForm()
        End Select

        If Me.TabGestao.SelectedItem.Name = Me.tabUtilizadores.Name Then
            Me.MenuUtilizadores1.PopulateForm()
        Else
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End If

        Me.TabPMunicipios.Visible = False
        Me.TabPMunicipiosEVVOTOR.Visible = False

    End Sub

    ''' <summary>
    ''' Builds a new UserHelper and returns Visivel from the first access-profile entry whose parent
    ''' menu and submenu descriptions equal both arguments.
    ''' </summary>
    Private Function DaVisibilidadeTab(ByVal nomeMenu As String, ByVal nomeSubMenu As String) As Boolean
        With New UserHelper

            Return .LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = nomeMenu AndAlso x.DescSubMenu = nomeSubMenu).Visivel
        End With
    End Function


End Class
