Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

' The screen's members its code pieces call and no piece holds: the load, the combos, the two grids and the line edits.
Partial Public Class MenuRequisicaoFundos

    ''' <summary>
    ''' Inicio stays set while the year list is built, so the combo handlers below do nothing during
    ''' the fill. Once it is cleared, assigning the active year and month starts a chain: the year
    ''' handler fills the months, the month handler fills the FF list and picks its first entry, and
    ''' the FF handler then loads both grids.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        DefineAcesso()
        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(Integer)) : DT.Columns.Add("Valor", GetType(String))
        For Each a In ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
            DT.Rows.Add(a, a)
        Next
        Gui.FillCombo(cmbAno, DT, "Valor", "ID")
        ' The year selection is cleared while Inicio is still set, so that assigning AnoActivo
        ' afterwards is a real change and raises the year handler.
        cmbAno.SelectedItem = Nothing
        Inicio = False
        cmbAno.SelectedValue = AnoActivo
        ' A zero active month leaves cmbMes empty, so no FF list and no grids are loaded.
        If MesActivo <> 0 Then cmbMes.SelectedValue = MesActivo
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Inicio OrElse cmbAno.SelectedItem Is Nothing Then Exit Sub
        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(Integer)) : DT.Columns.Add("Valor", GetType(String))
        Dim Meses = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue))
        For Each m In Meses.Keys
            DT.Rows.Add(m, Meses(m))
        Next
        ' Inicio2 makes the month handler ignore the selection changes that happen while the month
        ' list is replaced, so no FF list is loaded for a stale month.
        Inicio2 = True
        Gui.FillCombo(cmbMes, DT, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        Inicio2 = False
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If Inicio OrElse Inicio2 OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(Integer)) : DT.Columns.Add("Valor", GetType(String))
        For Each ff In ServicoReqFundos.DaListaFFRequisicao(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
            DT.Rows.Add(ff, ff)
        Next
        ' The FF handler is held off by Inicio2 during the refill. The first entry is then
        ' selected after Inicio2 is cleared, and that selection is what loads the grids. If the
        ' list is empty, nothing is selected and nothing is reloaded.
        Inicio2 = True
        Gui.FillCombo(cmbFF, DT, "Valor", "ID")
        cmbFF.SelectedItem = Nothing
        Inicio2 = False
        If DT.Rows.Count > 0 Then cmbFF.SelectedIndex = 0
    End Sub

    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged
        If Inicio OrElse Inicio2 OrElse cmbFF.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        Dim Ano = CInt(cmbAno.SelectedValue), Mes = CInt(cmbMes.SelectedValue)
        ' A consultation user or a read-only profile always locks the screen. Otherwise the lock
        ' depends only on whether the service reports that year and month as blocked. The
        ' new-line, delete and save buttons all check BloquearJanela.
        If UserHelper.TipoUtilizadorProgramaConsulta OrElse (confp IsNot Nothing AndAlso confp.SoLeitura) Then
            BloquearJanela = True
        Else
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        End If
        ' Every call to PreencheRequisicaoFundos in this class passes 0 as the number.
        PreencheRequisicaoFundos(Ano, Mes, CInt(cmbFF.SelectedValue), 0)
        PreenchePlanoAplicacaoVerbas(Ano, Mes, CInt(cmbFF.SelectedValue))
        HandleGuiaReceita()
        RefreshBotaoFicheiro()
    End Sub

    Private Sub PreencheRequisicaoFundos(Ano As Integer, Mes As Integer, FF As Integer, Numero As Integer)
        ' Requisicao is replaced on each load. The grid rows, the buttons and
        ' GravouDadosReqFundosRubrica all work on this object.
        Requisicao = ServicoReqFundos.GetRequisicaoFundos(UserHelper.IDDaEscola, Ano, Mes, FF, Numero, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        txtNumeroRequisicao.Text = Requisicao.Numero_Requisicao
        ' The reporting selection is copied here so that reports use the same year, month, FF,
        ' number and key that the screen shows.
        ReportingHelper.Reporting_ReqFundos_Ano = Ano : ReportingHelper.Reporting_ReqFundos_Mes = Mes : ReportingHelper.Reporting_ReqFundos_FF = FF
        ReportingHelper.Reporting_ReqFundos_Numero = Requisicao.Numero_Requisicao : ReportingHelper.Reporting_ReqFundos_PK = Requisicao.PK_RequisicaoFundos
        txtObservacoes.Text = ServicoReqFundos.GetObservacoesRequisicao(UserHelper.IDDaEscola, Ano, Mes, FF)
        ' Only the first log entry is shown. With no entries, the label is emptied.
        Dim Log = (New InovarServices.Pessoal.UtilVencimentosNew).GetRequisicaoFundosLOG(Ano, Mes, FF).FirstOrDefault
        lbLog.Text = If(Log Is Nothing, "", Log.Tipo_Log & " " & Log.Data_Log & " " & Log.Nome_Utilizador)
        PreencheRubricasRequisicao()
        ' The edit flag is reset after loading, so freshly loaded data does not count as unsaved
        ' changes.
        dirtyWarning.IsInEditMode = False
    End Sub

    Private Sub PreencheRubricasRequisicao()
        DGRubricasReqFundos.Rows.Clear()
        ' Slots 0 to 7 follow the order of the V and C arrays. Slots 8 to 11 hold previous
        ' balance, total, sheets and next balance, in the same order as the TT boxes. All three
        ' arrays must stay aligned.
        Dim T(11) As Double
        For Each L In Requisicao.ReqFundos_Rubricas
            Dim i = DGRubricasReqFundos.Rows.Add()
            Dim R = DGRubricasReqFundos.Rows(i)
            ' The row's Tag keeps its DTO, which is how the delete button finds the line to
            ' remove.
            R.Tag = L
            R.Cells(dgtRubrica.Index).Value = L.Sigla_Rubrica & " " & L.Descricao_Rubrica
            R.Cells(dgtSaldoAnterior.Index).Value = Utils.FormatarTexto2CasaDecimais(L.Saldo_Anterior)
            R.Cells(dgtTotal.Index).Value = Utils.FormatarTexto2CasaDecimais(L.Valor_Total)
            Dim V = {L.Valor_Activ190, L.Valor_Activ191, L.Valor_Activ192, L.Valor_Activ197, L.Valor_Activ198, L.Valor_Activ199, L.Valor_Activ957, L.Valor_Activ519}
            Dim C = {dgtActiv190, dgtActiv191, dgtActiv192, dgtActiv197, dgtActiv198, dgtActiv199, dgtActiv957, dgtActiv519}
            For k = 0 To 7
                R.Cells(C(k).Index).Value = Utils.FormatarTexto2CasaDecimais(V(k))
                T(k) += V(k)
            Next
            R.Cells(dgtDataPag.Index).Value = L.Data_Pagamento
            R.Cells(dgtFolhas.Index).Value = Utils.FormatarTexto2CasaDecimais(L.Valor_Folhas)
            R.Cells(dgtSaldoSeguinte.Index).Value = Utils.FormatarTexto2CasaDecimais(L.Saldo_Seguinte)
            T(8) += L.Saldo_Anterior : T(9) += L.Valor_Total : T(10) += L.Valor_Folhas : T(11) += L.Saldo_Seguinte
        Next
        Dim TT = {txtTotalActiv190, txtTotalActiv191, txtTotalActiv192, txtTotalActiv197, txtTotalActiv198, txtTotalActiv199, txtTotalActiv957, txtTotalActiv519, txtSaldoAnterior, txtTotalRequisicao, txtFolhas, txtSaldoSeguinte}
        For k = 0 To 11
            ' Totals are rounded to two places before formatting because the double sums drift.
            ' For example, 0.1 + 0.2 sums to 0.30000000000000004 and is shown as 0.30.
            TT(k).Text = Utils.FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T(k), 2))
        Next
    End Sub

    Private Sub PreenchePlanoAplicacaoVerbas(Ano As Integer, Mes As Integer, FF As Integer)
        PlanoAplicacao = ServicoReqFundos.GetPlanoAplicacaoVerbas(UserHelper.IDDaEscola, Ano, Mes, FF)
        PreencheRubricasPlanoAplicacao()
    End Sub

    Private Sub PreencheRubricasPlanoAplicacao()
        DGRubricas_PlanoActividades.Rows.Clear()
        Dim Req, Disp, Enc As Double
        For Each L In PlanoAplicacao.PlanoAplicacao_Rubricas
            ' Unlike the request grid, these totals are formatted without rounding first.
            Dim R = DGRubricas_PlanoActividades.Rows(DGRubricas_PlanoActividades.Rows.Add())
            R.Tag = L
            R.Cells(dgtRubrica_PlanoActividade.Index).Value = L.Sigla_Rubrica & " " & L.Descricao_Rubrica
            R.Cells(dgtRequisitadoAcumulado.Index).Value = Utils.FormatarTexto2CasaDecimais(L.Requisitado_Acumulado)
            R.Cells(dgtDispendidoAcumulado.Index).Value = Utils.FormatarTexto2CasaDecimais(L.Dispendido_Acumulado)
            R.Cells(dgtEncargosMes.Index).Value = Utils.FormatarTexto2CasaDecimais(L.Encargos_Mes)
            Req += L.Requisitado_Acumulado : Disp += L.Dispendido_Acumulado : Enc += L.Encargos_Mes
        Next
        txtTotalReqAcumulado.Text = Utils.FormatarTexto2CasaDecimais(Req)
        txtTotalDispAcumulado.Text = Utils.FormatarTexto2CasaDecimais(Disp)
        TotalEncargosMes.Text = Utils.FormatarTexto2CasaDecimais(Enc)
    End Sub

    ''' <summary>A line saved by JRequisicaoFundosRubrica: a stored request is read again; an unsaved one keeps the line in memory.</summary>
    Private Sub GravouDadosReqFundosRubrica(R As DTORequisicaoFundosRubrica, NovoRegisto As Boolean)
        ' A request with a key is reloaded from the service for the current year, month and FF. A
        ' request without one exists only in memory, so the grid is simply redrawn from
        ' Requisicao.
        If Requisicao.PK_RequisicaoFundos <> 0 Then
            PreencheRequisicaoFundos(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), CInt(cmbFF.SelectedValue), 0)
        Else
            If NovoRegisto Then Requisicao.ReqFundos_Rubricas.Add(R)
            PreencheRubricasRequisicao()
        End If
    End Sub

    Private Sub btNovaRubrica_Click(sender As Object, e As EventArgs) Handles btNovaRubrica.Click
        ' Requisicao stays Nothing until an FF has been loaded, so the button does nothing before
        ' that.
        If Requisicao Is Nothing OrElse BloquearJanela Then Exit Sub
        Dim Lista = ServicoReqFundos.DaListaRubricasRequisicao()
        Dim Form = New JRequisicaoFundosRubrica
        Form.NovoRegisto = True
        Form.ReqFundosRubrica = New DTORequisicaoFundosRubrica
        Form.idReqFundos = Requisicao.PK_RequisicaoFundos
        Form.ListaRubricas = Lista
        AddHandler Form.GravouDados, AddressOf GravouDadosReqFundosRubrica
        Form.PopulateForm(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        Form.ShowDialog()
    End Sub

    Private Sub btApagarRubrica_Click(sender As Object, e As EventArgs) Handles btApagarRubrica.Click
        If DGRubricasReqFundos.CurrentRow Is Nothing OrElse BloquearJanela Then Exit Sub
        Dim L As DTORequisicaoFundosRubrica = DGRubricasReqFundos.CurrentRow.Tag
        ' A payment value of eight or more characters counts as paid and blocks deletion. A
        ' shorter or empty value allows it.
        If L.Data_Pagamento.Length >= 8 Then
            Utils.MostraMessageBox("Validações", "A requisição já está Paga")
            Exit Sub
        End If
        ' The service delete and the reload both run only inside the confirmation callback, and
        ' only if the user answers yes.
        MyMsg.YN("Apagar a rubrica da requisição de fundos?",
                 Sub()
                     ServicoReqFundos.ApagaLinhaRequisicaoFundos(Requisicao.PK_RequisicaoFundos, L.PK_RequisicaoFundos_Rubrica, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
                     PreencheRequisicaoFundos(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), CInt(cmbFF.SelectedValue), 0)
                 End Sub)
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If Requisicao Is Nothing OrElse BloquearJanela Then Exit Sub
        ' Each line in memory is saved, then the observations, and then everything is reloaded.
        ' The reload replaces Requisicao with the stored state, including any key the service has
        ' now assigned.
        For Each L In Requisicao.ReqFundos_Rubricas
            ServicoReqFundos.SaveLinhaRequisicaoFundos(L, UserHelper.LogUtilizadorIP)
        Next
        ServicoReqFundos.GravaObservacoesRequisicao(Requisicao.PK_RequisicaoFundos, txtObservacoes.Text)
        PreencheRequisicaoFundos(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), CInt(cmbFF.SelectedValue), 0)
    End Sub

End Class
