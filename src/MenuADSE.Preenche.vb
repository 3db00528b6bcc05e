' Fills the ADSE file screen for one school. PopulateForm sets up input validation, reads the
' active salary year and month and fills the year list. Given a year and month, PreencheADSE
' decides whether the window is locked, fetches the ADSE file for that period and fills the header
' fields. PreencheGridFicheiro then turns the file's lines into grid rows and marks totals that
' disagree with their per-code parts. It also collects the distinct names and funding sources that
' PreencheComboNomes and PreencheComboFF turn into filter lists. Inicio, DictNomes, DictFF and
' FichADSE are state these methods share.
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Utilizadores.UI
Imports i9.Utilizadores.UI
Imports i9.SingleSession.UI
Imports MembershipRolesProfiles
Imports Relatorios.Pessoal
Imports InovarServices
Imports InovarServices.ComboItem
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs

Partial Public Class MenuADSE
    Inherits UserControlBase
    Implements IConfigureAccess

    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        Inicio = True

        ' Service code, NIPC, OE retention and file number accept only positive integers; name and
        ' DUC reference keep free text.
        txtCodigoServico.Validator = Utils.PositiveInteger()
        txtNIPC.Validator = Utils.PositiveInteger()
        txtRetencaoOE.Validator = Utils.PositiveInteger()
        txtNumFicheiro.Validator = Utils.PositiveInteger()

        ' Both values come from the salary settings of the current school, so the screen opens on
        ' the period being processed.
        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)

        LimpaRegistos()

        PreencheComboAnos()

        ' Inicio is True only while the records are cleared and the year list is rebuilt; the year
        ' and month are selected after it is cleared.
        Inicio = False

        cmbAno.SelectedValue = AnoActivo
        ' A month of zero means there is no active month, so the last month with a saved ADSE file
        ' for the active year is used instead.
        cmbMes.SelectedValue = If(MesActivo = 0, ServicoADSE.DaUltimoMesGravadoFicheiroADSE(UserHelper.IDDaEscola, AnoActivo), MesActivo)

        Cursor = Cursors.Default
    End Sub


    Private Sub PreencheComboAnos()
        ' The data source is detached before clearing the items, because a bound combo's items are
        ' supplied by its source.
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))

        Dim Lista As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For i As Integer = 0 To Lista.Count - 1
            ' The year is both key and text, so year 2024 becomes ID 2024 shown as "2024".
            dt.Rows.Add(Lista(i), Lista(i))
        Next
        dt.AcceptChanges()

        Gui.FillCombo(cmbAno, dt, "Valor", "ID")
        ' No year is selected after the rebuild; every combo rebuilt in this file also gets Tag
        ' -1000.
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000

    End Sub

    Private Sub PreencheComboMeses(Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))

        ' Keys are month numbers and values their display text, added in the order the dictionary
        ' enumerates them.
        Dim Lista As Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)
        For Each Chave As Integer In Lista.Keys
            dt.Rows.Add(Chave, Lista(Chave))
        Next
        dt.AcceptChanges()

        Gui.FillCombo(cmbMes, dt, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    Private Sub PreencheComboNomes()
        cmbNome.DataSource = Nothing
        cmbNome.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))

        dt.Rows.Add(0, "<Todos>")

        ' DictNomes is filled by PreencheGridFicheiro, so this list only holds people present in
        ' the current file.
        Dim Lista As Dictionary(Of Integer, String) = InovarServices.GLOBAL_.UtilService.SortDictionary(DictNomes)

        For Each Chave As Integer In Lista.Keys
            dt.Rows.Add(Chave, Lista(Chave))
        Next
        dt.AcceptChanges()

        cmbNome.Tag = -1000

        Gui.FillCombo(cmbNome, dt, "Valor", "ID")
        cmbNome.SelectedItem = 0
    End Sub

    Private Sub PreencheComboFF()
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))

        ' ID 0 is the "<Todas>" entry; the other keys are either a funding source code or the
        ' negative keys for combined sources.
        dt.Rows.Add(0, "<Todas>")

        For Each Chave As Integer In DictFF.Keys
            dt.Rows.Add(Chave, DictFF(Chave))
        Next

        dt.AcceptChanges()

        cmbFF.Tag = -1000

        Gui.FillCombo(cmbFF, dt, "Valor", "ID")
        cmbFF.SelectedItem = 0
    End Sub


    Private Sub PreencheADSE(Ano As Integer, Mes As Integer)
        Cursor = Cursors.WaitCursor

        ' The selected period is kept in ReportingHelper so reports started from this screen use
        ' the same year and month.
        ReportingHelper.Reporting_MenuADSE_AnoSeleccionado = Ano
        ReportingHelper.Reporting_MenuADSE_MesSeleccionado = Mes

        ' Administrators are locked only by the period's lock, consultation or read-only users are
        ' always locked, and other users are locked when the school uses process management but
        ' not for salaries and they are not its salary manager.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        ElseIf UserHelper.TipoUtilizadorProgramaConsulta OrElse confp.SoLeitura Then
            BloquearJanela = True
            btGerarFicheiro.Visible = False
        Else
            ': Se a escola usar gestor processos e gestao processos vencimentos
            '  pode alterar apenas o gestor de processos de vencimentos
            If UserHelper.EscolaUsaGestaoProcessos And Not UserHelper.EscolaUsaGestaoProcessosVenc And Not (UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal) Then
                BloquearJanela = True
            Else
                BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
            End If
        End If

        ': Verifica se o utilizador tem permissao para cancelar mapas fechados
        '  cancelar mapa fechado implica que tenha de alterar
        btRecalcular.Visible = Not BloquearJanela OrElse confp.PEditar
        ' Each button stays visible on a locked period if the user holds the matching permission;
        ' a locked month with PEditar still shows Recalcular.
        btNovoFicheiroADSE.Visible = Not BloquearJanela OrElse confp.PCriar
        btApagarFicheiroADSE.Visible = Not BloquearJanela OrElse confp.PApagar

        ' Only these four header fields follow the lock here; DUC reference and OE retention are
        ' left as they were.
        txtCodigoServico.Enabled = Not BloquearJanela
        txtNIPC.Enabled = Not BloquearJanela
        txtNome.Enabled = Not BloquearJanela
        txtNumFicheiro.Enabled = Not BloquearJanela

        ' The lock state, the user's IP and the Angola flag are passed along with the school and
        ' period.
        FichADSE = ServicoADSE.DaFicheiroADSE(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, UserHelper.LogUtilizadorIP, UserHelper.EscolaPortuguesaAngola)

        txtCodigoServico.Text = FichADSE.Codigo_Servico
        txtNIPC.Text = FichADSE.NIPC_Escola
        txtNome.Text = FichADSE.Nome_Escola
        txtReferenciaDUC.Text = FichADSE.Referencia_DUC
        txtRetencaoOE.Text = FichADSE.Retencao_OE

        txtNumFicheiro.Text = CStr(FichADSE.Numero_Ficheiro)
        PreencheGridFicheiro()

        ' A key of zero means the file has no saved record, so there are no creation or change
        ' dates to show.
        If FichADSE.PK_FicheriroADSE = 0 Then
            lbLog.Text = ""
        Else
            Dim DataCriacao As String = ServicoADSE.DaDataCriacaoFicheiroADSE(FichADSE.PK_FicheriroADSE)
            Dim DataAlteracao As String = ServicoADSE.DaUltimaDataAlteracaoFicheiroADSE(FichADSE.PK_FicheriroADSE)

            lbLog.Text = "Criado em " & DataCriacao & ", ultima alteração em " & DataAlteracao & ""
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub PreencheGridFicheiro()
        Cursor = Cursors.WaitCursor

        ' Grid and both filter dictionaries are emptied first so rows and filter entries come only
        ' from the file just loaded.
        DGListaFicheirosADSE.Clear()

        DictNomes.Clear()
        DictFF.Clear()

        ReportingHelper.Reporting_MenuADSE_Listagem.Clear()
        ' The reporting list is cleared and then replaced with the result of Clone on the file's
        ' lines.
        ReportingHelper.Reporting_MenuADSE_Listagem = FichADSE.FicheiroADSE_Valores.Clone()

        For Each ItmLin As DTOLinhaFicheiroADSE In FichADSE.FicheiroADSE_Valores
            ' Manual records get " (M)" after the name so they can be told apart in the grid.
            DGListaFicheirosADSE.Rows.Add(ItmLin.NUB_Beneficiario, ItmLin.Nome_Beneficiario & If(ItmLin.Registo_Manual = True, " (M)", ""), ItmLin.Tipo_Movimento, ItmLin.AnoMes_Reporte, ItmLin.Fonte_Financiamento, ItmLin.Remuneracao_Final, ItmLin.Desconto_Final, ItmLin.Contribuicao_Final, " ")
            Dim Lin As DataGridViewRow = DGListaFicheirosADSE.LastRow()

            ' The row keeps its source line in Tag so later code can reach the full record from
            ' the grid row.
            Lin.Tag = ItmLin

            ': Verifica se o valor de remuneracao do beneficiario é igual à soma do mesmo por codigo remuneracao
            '   caso exista diferença o valor é registado a vermelho
            If UtilService.Arredonda(ItmLin.Remun111_Valor + ItmLin.Remun123_Valor + ItmLin.Remun242_Valor, 2) <> ItmLin.Remuneracao_Final Then
                Lin.Cells(dgtRemuneracao_.Name).Style.ForeColor = Color.Red
            Else
                Lin.Cells(dgtRemuneracao_.Name).Style.ForeColor = Color.DimGray
            End If

            ': Verifica se o valor de descontos do beneficiario é igual à soma do mesmo por codigo Desconto
            '   caso exista diferença o valor é registado a vermelho
            If UtilService.Arredonda(ItmLin.Desconto111_Valor + ItmLin.Desconto123_Valor + ItmLin.Desconto242_Valor, 2) <> ItmLin.Desconto_Final Then
                Lin.Cells(dgtDesconto.Name).Style.ForeColor = Color.Red
            Else
                Lin.Cells(dgtDesconto.Name).Style.ForeColor = Color.DimGray
            End If

            ': Valida o total de contribuicoes do registo por codigo (111, 123, 242)
            If UtilService.Arredonda(ItmLin.Contrib111_Valor + ItmLin.Contrib123_Valor + ItmLin.Contrib242_Valor, 2) <> ItmLin.Contribuicao_Final Then
                Lin.Cells(dgtContribuicao.Name).Style.ForeColor = Color.Red
            Else
                Lin.Cells(dgtContribuicao.Name).Style.ForeColor = Color.DimGray
            End If

            ': Alimenta dicionario para filtro por nome de pessoal
            If Not DictNomes.ContainsKey(ItmLin.Numero_Processo) Then
                DictNomes.Add(ItmLin.Numero_Processo, ItmLin.Nome_Beneficiario)
            End If

            ': Alimenta dicionario para filtro por FF

            Select Case ItmLin.Fonte_Financiamento
                ' Single sources use the code itself as the key, while the three two-source
                ' combinations below use the fixed keys -1, -2 and -3.
                Case FFService.GetFF_111(cmbAno.SelectedValue, "")
                    If Not DictFF.ContainsKey(FFService.GetFF_111(cmbAno.SelectedValue, "")) Then
                        DictFF.Add(FFService.GetFF_111(cmbAno.SelectedValue, ""), FFService.GetFF_111(cmbAno.SelectedValue, ""))
                    End If

                Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                    If Not DictFF.ContainsKey(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")) Then
                        DictFF.Add(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))
                    End If

                Case InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not DictFF.ContainsKey(InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue)) Then
                        DictFF.Add(InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue), InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If

                Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not DictFF.ContainsKey(-1) Then
                        DictFF.Add(-1, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If

                Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & ""
                    If Not DictFF.ContainsKey(-2) Then
                        DictFF.Add(-2, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "")
                    End If

                Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not DictFF.ContainsKey(-3) Then
                        DictFF.Add(-3, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If

            End Select
        Next

        ' Inicio is raised while both filter combos are rebuilt and cleared before the totals run.
        Inicio = True

        PreencheComboFF()
        PreencheComboNomes()

        Inicio = False

        CalculaTotalRemunDescontoEntidade()

        Cursor = Cursors.Default
    End Sub

End Class
