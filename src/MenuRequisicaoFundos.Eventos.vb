' Handles the user actions of the funds-request screen: double-clicks on the request grid and the
' spending-plan grid, and the buttons for recalculating, correcting balances, the log,
' attachments, the summary, monthly notes and the revenue guide. Each detail dialog is modal, and
' its save or close event is wired with AddHandler before ShowDialog. The handler then updates the
' shown DTOs or reloads a grid. Everything shares the loaded Requisicao, PlanoAplicacao and
' _guiaReceita objects, the BloquearJanela lock, the year, month and FF combos, and dirtyWarning.
' Destructive actions first validate the combos and the payment state, then ask a yes/no question,
' and the work runs only from the Yes event.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

Partial Public Class MenuRequisicaoFundos
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Together with NomeDescritivo, this value is the key DefineAcesso uses to find this screen's
    ''' entry in the user's access profiles.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Requisição de Fundos"
        End Get
    End Property

#Region "Folhas de Vencimentos"

    ''' <summary>
    ''' Handler for the salary-sheet dialog's GravouDados event. It updates the row still selected
    ''' in DGRubricasReqFundos, which is the row whose double-click opened the dialog, so the
    ''' selection must not change while the dialog is open.
    ''' </summary>
    Private Sub GravouDadosFolhaVenc(ByVal FDescr As DTOFolhaVencimentosDescricao,
                                     ByVal FDescrRubrica As DTOFolhaVencDescrRubricas,
                                     ByVal NovoRegisto As Boolean)

        Dim RubDescVencimneto As DTORequisicaoFundosRubrica
        RubDescVencimneto = DGRubricasReqFundos.CurrentRow.Tag
        Dim VTotalFolha = FDescrRubrica.Valor_Total
        ' The next balance is the previous balance plus the requested total minus the sheet total,
        ' rounded to 2 decimals. For example, 100 + 500 - 550.25 gives 49.75.
        Dim Saldo = UtilService.Arredonda(RubDescVencimneto.Saldo_Anterior + RubDescVencimneto.Valor_Total - VTotalFolha, 2)

        ' Marks the screen as edited so the warning wired to btGravar in Load shows that there are
        ' unsaved changes.
        dirtyWarning.IsInEditMode = True
        RubDescVencimneto.Valor_Folhas = VTotalFolha
        RubDescVencimneto.Saldo_Seguinte = Saldo

        ' Redraws the request grid from the DTOs so the new sheet value and balance appear.
        PreencheRubricasRequisicao()
    End Sub

#End Region

#Region "Grelha 1 : rubricas da Requisição"

    ''' <summary>
    ''' Opens one of two editors for the double-clicked request line: the linked salary sheet, or
    ''' the line's own detail dialog.
    ''' </summary>
    Private Sub DGRubricas_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGRubricasReqFundos.CellDoubleClick
        If DGRubricasReqFundos.CurrentRow Is Nothing Or BloquearJanela Then Exit Sub

        Dim RubDescVencimneto As DTORequisicaoFundosRubrica
        RubDescVencimneto = DGRubricasReqFundos.CurrentRow.Tag
        ' Rows whose key is negative do not open an editor.
        If RubDescVencimneto.PK_RequisicaoFundos_Rubrica < 0 Then Exit Sub

        ' The line has no payment date of at least 8 characters, yet the accounting service
        ' reports the request as paid. Editing is refused because the local data and the cash
        ' sheet disagree.
        If Requisicao.PK_RequisicaoFundos <> 0 AndAlso Trim(RubDescVencimneto.Data_Pagamento).Length < 8 Then

            Dim _ContabService = New InovarServices.Pessoal.ContabilidadeService
            If _ContabService.CheckReqFundosEstaPaga(Requisicao.PK_RequisicaoFundos) = True Then
                Utils.MostraMessageBox("Validação de Dados", "A requisição já foi registada na folha de cofre")
                Exit Sub
            End If

        End If

        ' This is the reverse mismatch: some non-zero line carries a payment date, but the service
        ' says the request is no longer paid. Both checks run only for a request that has already
        ' been stored (key not 0).
        If Requisicao.PK_RequisicaoFundos <> 0 Then
            If Requisicao.ReqFundos_Rubricas.Exists(Function(x) x.Valor_Total <> 0 AndAlso Trim(x.Data_Pagamento).Length >= 8) Then
                Dim _ContabService = New InovarServices.Pessoal.ContabilidadeService
                If _ContabService.CheckReqFundosEstaPaga(Requisicao.PK_RequisicaoFundos) = False Then
                    Utils.MostraMessageBox("Validação de Dados", "A requisição já foi apagada da folha de cofre")
                    Exit Sub
                End If
            End If
        End If

        ' A one-element list built from this row's rubric, with zeros, False and empty strings for
        ' the remaining constructor arguments. The dialog therefore offers only this rubric.
        Dim _listaRubricas As List(Of DTORubricasDescontos) = New List(Of DTORubricasDescontos)

        Dim descRubrica As New DTORubricasDescontos(0, RubDescVencimneto.FK_Rubrica, RubDescVencimneto.Rubrica_Docente,
                                                    RubDescVencimneto.Sigla_Rubrica, RubDescVencimneto.Descricao_Rubrica,
                                                    RubDescVencimneto.Abreviatura_Rubrica,
                                                    0, False, False, False, False, False, "", "", "", "", "", False,
                                                0, False, 0)

        _listaRubricas.Add(descRubrica)

        ' Only the dgtFolhas column opens the salary sheet. A double-click on any other column
        ' opens the request-line editor.
        If e.ColumnIndex = dgtFolhas.Index Then


            ' A foreign key of 0 means no sheet is linked, so there is nothing to open.
            If RubDescVencimneto.FK_FolhasVencimentosDescricaoRubricas = 0 Then
                Utils.MostraMessageBox("Folhas de Vencimentos", "Não existem dados")
                Exit Sub
            End If

            Dim _Util As New UtilVencimentosFolhas

            Dim _folhaVencDescr = _Util.GetDadosFolhasVencimentosDescricao(RubDescVencimneto.FK_FolhasVencimentosDescricaoRubricas)

            If _folhaVencDescr Is Nothing Then
                Utils.MostraMessageBox("Folhas de Vencimentos", "Não existem dados")
                Exit Sub
            End If

            Dim Form = New JFolhaVencimentoRubrica
            Form.FDescricao = _folhaVencDescr
            ' The dialog receives the first rubric line of the fetched sheet description, together
            ' with the sheet key looked up from the same foreign key.
            Form.FDescrRubrica = _folhaVencDescr.FolhaVencDescr_Rubricas(0)
            Form.idFolhaVenc = _Util.GetPKFolhaVencimento(RubDescVencimneto.FK_FolhasVencimentosDescricaoRubricas)

            Form.ListaRubricas = _listaRubricas
            Form.NovoRegisto = False

            ' The handler is attached before the modal ShowDialog so that saving in the dialog
            ' flows back through GravouDadosFolhaVenc into the current row.
            AddHandler Form.GravouDados, AddressOf GravouDadosFolhaVenc
            Form.PopulateForm(CInt(cmbAno.SelectedValue), True, CInt(cmbMes.SelectedValue))
            Form.ShowDialog()
        Else

            Dim Form = New JRequisicaoFundosRubrica
            Form.ReqFundosRubrica = RubDescVencimneto
            Form.idReqFundos = Requisicao.PK_RequisicaoFundos
            Form.ListaRubricas = _listaRubricas
            Form.NovoRegisto = False
            ' The line editor reports its save through GravouDadosReqFundosRubrica, and it gets
            ' the same single-rubric list as the sheet dialog.
            AddHandler Form.GravouDados, AddressOf GravouDadosReqFundosRubrica
            Form.PopulateForm(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
            Form.ShowDialog()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Recalculation is refused without a year and month, or when the request is already paid. The
    ''' confirmed action then deletes and rebuilds both the request and the spending plan.
    ''' </summary>
    Private Sub btRecalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRecalcular.Click

        If cmbAno.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Ano inválido")
            Exit Sub
        End If

        If cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Mês inválido")
            Exit Sub
        End If

        If Requisicao IsNot Nothing AndAlso Requisicao.ReqFundos_Rubricas IsNot Nothing Then
            ' Any line whose payment date text is at least 8 characters long counts as paid.
            If Requisicao.ReqFundos_Rubricas.Exists(Function(x) x.Data_Pagamento.Length >= 8) Then
                Utils.MostraMessageBox("Validações", "A requisição já está Paga")
                Exit Sub
            End If
            ' For requests from year 2023 onward, payments recorded in the request summary also
            ' block recalculation.
            If Requisicao.Ano_Requisicao >= 2023 Then
                If ServicoReqFundos.CheckRequisicaoFundosResumoTemPagamentos(Requisicao.PK_RequisicaoFundos) = True Then
                    Utils.MostraMessageBox("Validações", "A requisição já tem pagamentos (ver resumo)")
                    Exit Sub
                End If
            End If
        End If

        Dim myform As MyYesOrNoMessageBox
        myform = New MyYesOrNoMessageBox
        myform.TituloMensagem = "Recalcular"
        myform.ConteudoMensagem = "Recalcular a requisição de Fundos?"
        ' Nothing is recalculated unless the user clicks Yes, which raises BotaoSimClicked.
        AddHandler myform.BotaoSimClicked, AddressOf RecalculaReqFundosAplicacaoVerbas
        myform.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the stored request, logging it under a user name built from the caller's IP. It then
    ''' reloads the request for the same year, month and FF, keeping the previous request number.
    ''' Finally it deletes the school's "R. Fundos" monthly notes for that year and month.
    ''' </summary>
    Private Sub RecalculaReqFundos()
        Me.Cursor = Cursors.WaitCursor

        ' Stays 0 when no request is loaded.
        Dim Numero As Integer = 0

        If Not Requisicao Is Nothing Then
            Numero = Requisicao.Numero_Requisicao
        End If

        ServicoReqFundos.ApagaRequisicaoFundos(Requisicao.PK_RequisicaoFundos,
                        Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        PreencheRequisicaoFundos(cmbAno.Text, cmbMes.SelectedValue, cmbFF.SelectedValue, Numero)

        Dim NService As New NotasMensaisService
        NService.ApagarNotasMensais(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "R. Fundos", True)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same delete-then-reload pattern as RecalculaReqFundos, applied to the spending plan for the
    ''' selected year, month and FF.
    ''' </summary>
    Private Sub RecalculaAplicacaoVerbas()
        Me.Cursor = Cursors.WaitCursor

        ServicoReqFundos.ApagaPlanoAplicacaoVerbas(PlanoAplicacao.PK_PlanoAplicacaoVerbas,
                        Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        PreenchePlanoAplicacaoVerbas(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The request is rebuilt before the spending plan, in that fixed order.
    ''' </summary>
    Private Sub RecalculaReqFundosAplicacaoVerbas()
        RecalculaReqFundos()
        RecalculaAplicacaoVerbas()
    End Sub

#Region "Aplicação de Verbas"

    ''' <summary>
    ''' Opens the detail dialog for a spending-plan line. Unlike the request grid, the only check
    ''' here is the window lock and the presence of a selected row, with no payment check.
    ''' </summary>
    Private Sub DGRubricas_PlanoActividades_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGRubricas_PlanoActividades.CellDoubleClick

        If DGRubricas_PlanoActividades.CurrentRow Is Nothing Or BloquearJanela Then Exit Sub
        Dim ReqFundosRubrica As DTOPlanoAplicacaoVerbasRubrica
        ReqFundosRubrica = DGRubricas_PlanoActividades.CurrentRow.Tag

        Dim _listaRubricas As List(Of DTORubricasDescontos) = New List(Of DTORubricasDescontos)

        ' As in the request grid, the dialog's rubric list holds only this line's rubric.
        Dim descRubrica As New DTORubricasDescontos(0, ReqFundosRubrica.FK_Rubrica, ReqFundosRubrica.Rubrica_Docente,
                                                    ReqFundosRubrica.Sigla_Rubrica, ReqFundosRubrica.Descricao_Rubrica,
                                                    ReqFundosRubrica.Abreviatura_Rubrica,
                                                    0, False, False, False, False, False, "", "", "", "", "", False,
                                                0, False, 0)

        _listaRubricas.Add(descRubrica)

        Dim Form = New JPlanoAplicacaoVerbasRubrica
        Form.PlanoVerbasRubrica = ReqFundosRubrica
        Form.idPlanoVerbas = PlanoAplicacao.PK_PlanoAplicacaoVerbas

        Form.ListaRubricas = _listaRubricas

        ' After a save, GravouDadosPlanoVerbasRubrica reloads the plan grid.
        AddHandler Form.GravouDados, AddressOf GravouDadosPlanoVerbasRubrica
        Form.PopulateForm()
        Form.ShowDialog()


    End Sub

    Private Sub GravouDadosPlanoVerbasRubrica(ByVal R As DTOPlanoAplicacaoVerbasRubrica)

        ' The grid is rebuilt from data rather than from the DTO passed by the event.
        PreencheRubricasPlanoAplicacao()

    End Sub

#End Region

    ''' <summary>
    ''' Balance correction uses the same year, month and paid-line checks as recalculation, but it
    ''' does not check for payments in the summary.
    ''' </summary>
    Private Sub btCorrigeSaldo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCorrigeSaldo.Click

        If cmbAno.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Ano inválido")
            Exit Sub
        End If

        If cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Mês inválido")
            Exit Sub
        End If

        If Requisicao IsNot Nothing AndAlso Requisicao.ReqFundos_Rubricas IsNot Nothing Then
            If Requisicao.ReqFundos_Rubricas.Exists(Function(x) x.Data_Pagamento.Length >= 8) Then
                Utils.MostraMessageBox("Validações", "A requisição já está Paga")
                Exit Sub
            End If
        End If

        Dim myform As MyYesOrNoMessageBox
        myform = New MyYesOrNoMessageBox
        myform.TituloMensagem = "Saldos"
        myform.ConteudoMensagem = "Corrigir Saldos?"
        AddHandler myform.BotaoSimClicked, AddressOf CorrigeSaldos
        myform.ShowDialog()

    End Sub

    ''' <summary>
    ''' Each request line with a non-zero next balance has that balance subtracted from the largest
    ''' of its eight Valor_Activ fields, rounded to 2 decimals. The line is then saved. For example,
    ''' with a next balance of 12.50, Valor_Activ190 = 300 and Valor_Activ192 = 800, field 192 is
    ''' chosen and becomes 787.50.
    ''' </summary>
    Private Sub CorrigeSaldos()

        Me.Cursor = Cursors.WaitCursor

        For Each Item As DataGridViewRow In DGRubricasReqFundos.Rows


            Dim RubDescVencimneto As DTORequisicaoFundosRubrica
            RubDescVencimneto = DirectCast(Item, Gizmox.WebGUI.Forms.DataGridViewRow).Tag

            If RubDescVencimneto.Saldo_Seguinte <> 0 Then

                Dim FK_Rubrica As Integer = 0

                Dim ValorADeduzir As Double
                ValorADeduzir = RubDescVencimneto.Valor_Activ190
                ' The scan starts from the 190 field. Each later field replaces it only when
                ' strictly greater, so on a tie the earlier field in this order wins.
                FK_Rubrica = 190

                If RubDescVencimneto.Valor_Activ191 > ValorADeduzir Then
                    ValorADeduzir = RubDescVencimneto.Valor_Activ191
                    FK_Rubrica = 191
                End If

                If RubDescVencimneto.Valor_Activ192 > ValorADeduzir Then
                    ValorADeduzir = RubDescVencimneto.Valor_Activ192
                    FK_Rubrica = 192
                End If

                If RubDescVencimneto.Valor_Activ197 > ValorADeduzir Then
                    ValorADeduzir = RubDescVencimneto.Valor_Activ197
                    FK_Rubrica = 197
                End If

                If RubDescVencimneto.Valor_Activ198 > ValorADeduzir Then
                    ValorADeduzir = RubDescVencimneto.Valor_Activ198
                    FK_Rubrica = 198
                End If

                If RubDescVencimneto.Valor_Activ199 > ValorADeduzir Then
                    ValorADeduzir = RubDescVencimneto.Valor_Activ199
                    FK_Rubrica = 199
                End If

                If RubDescVencimneto.Valor_Activ957 > ValorADeduzir Then
                    ValorADeduzir = RubDescVencimneto.Valor_Activ957
                    FK_Rubrica = 957
                End If

                If RubDescVencimneto.Valor_Activ519 > ValorADeduzir Then
                    ValorADeduzir = RubDescVencimneto.Valor_Activ519
                    FK_Rubrica = 519
                End If

                ' Nothing is deducted only when the largest value is exactly 0. A line with a
                ' non-zero balance is saved either way.
                If ValorADeduzir <> 0 Then

                    Select Case FK_Rubrica
                        Case 190
                            RubDescVencimneto.Valor_Activ190 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ190 - RubDescVencimneto.Saldo_Seguinte, 2)
                        Case 191
                            RubDescVencimneto.Valor_Activ191 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ191 - RubDescVencimneto.Saldo_Seguinte, 2)
                        Case 192
                            RubDescVencimneto.Valor_Activ192 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ192 - RubDescVencimneto.Saldo_Seguinte, 2)
                        Case 197
                            RubDescVencimneto.Valor_Activ197 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ197 - RubDescVencimneto.Saldo_Seguinte, 2)
                        Case 198
                            RubDescVencimneto.Valor_Activ198 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ198 - RubDescVencimneto.Saldo_Seguinte, 2)
                        Case 199
                            RubDescVencimneto.Valor_Activ199 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ199 - RubDescVencimneto.Saldo_Seguinte, 2)
                        Case 957
                            RubDescVencimneto.Valor_Activ957 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ957 - RubDescVencimneto.Saldo_Seguinte, 2)
                        Case 519
                            RubDescVencimneto.Valor_Activ519 = UtilService.Arredonda(RubDescVencimneto.Valor_Activ519 - RubDescVencimneto.Saldo_Seguinte, 2)
                    End Select

                End If

                ServicoReqFundos.SaveLinhaRequisicaoFundos(RubDescVencimneto, UserHelper.LogUtilizadorIP)

            End If
        Next

        ' After all rows are saved, the request is reloaded with number 0, so the grid shows the
        ' stored values.
        PreencheRequisicaoFundos(cmbAno.SelectedValue, CInt(cmbMes.SelectedValue), CInt(cmbFF.SelectedValue), 0)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Users of the program type get a fixed access configuration. All other users get the profile
    ''' whose parent menu and submenu match Grupo and NomeDescritivo, and confp is Nothing when no
    ''' profile matches.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo And x.DescSubMenu = NomeDescritivo)
        End If
    End Sub

    ''' <summary>
    ''' Registers btGravar as the control that signals unsaved changes, and the request grid as a
    ''' control watched for edits.
    ''' </summary>
    Private Sub MenuRequisicaoFundos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty((New Control() {DGRubricasReqFundos}))
    End Sub

    Private Sub lbLog_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbLog.DoubleClick
        ' The log opens only when the label holds more than 10 characters after trimming and all
        ' three combos have a selection.
        If Trim(lbLog.Text).Count <= 10 OrElse cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse cmbFF.SelectedItem Is Nothing Then Return

        Dim _form As JRequisicaoFundosLog = New JRequisicaoFundosLog
        _form.PopulateForm(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), CInt(cmbFF.SelectedValue))
        _form.ShowDialog()
    End Sub

    Private Sub btFicheiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFicheiro.Click

        ' An attachment needs a stored request, so it is refused while the key is 0.
        If Requisicao.PK_RequisicaoFundos = 0 Then
            MyMsg.W("A requisição de fundos ainda não foi gravada")
            Exit Sub
        End If

        Dim _form As JAnexarFicheiroReqF = New JAnexarFicheiroReqF
        ' When the attachment dialog closes, the button icon is refreshed. The lock flag is passed
        ' on to the dialog.
        AddHandler _form.Fechou, AddressOf RefreshBotaoFicheiro
        _form.PopulateForm(Requisicao.PK_RequisicaoFundos, BloquearJanela)
        _form.ShowDialog()
    End Sub

    ''' <summary>
    ''' The button shows a checked-document icon and an edit tooltip when an attachment exists, and
    ''' a details icon with an attach prompt when none does. Nothing changes for an unsaved request.
    ''' </summary>
    Private Sub RefreshBotaoFicheiro()
        If Requisicao.PK_RequisicaoFundos <= 0 Then Return

        If ServicoReqFundos.CheckRequisicaoFundosTemAnexo(Requisicao.PK_RequisicaoFundos) Then
            btFicheiro.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.DocCheck1)
            ToolTip1.SetToolTip(btFicheiro, "Consultar/editar anexo da requisição de fundos")
        Else
            btFicheiro.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Detalhes)
            ToolTip1.SetToolTip(btFicheiro, "Anexar o documento da requisição de fundos assinado digitalmente")
        End If
    End Sub

    Private Sub btResumo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btResumo.Click
        Dim _form As JRequisicaoFundosResumo = New JRequisicaoFundosResumo
        ' Shows the summary for the loaded request key.
        _form.PopulateForm(Requisicao.PK_RequisicaoFundos)
        _form.ShowDialog()
    End Sub

    Private Sub btNotasMensais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNotasMensais.Click
        Dim _form As JListarNotasMensais = New JListarNotasMensais
        ' Lists the "R. Fundos" monthly notes with no other filter values set, limited to those in
        ' the Errado state.
        Dim _filtro = New InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados("R. Fundos", Nothing, Nothing)
        _filtro.Estado = InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados.EstadoAtual.Errado
        _form.PopulateForm(_filtro)
        _form.ShowDialog()
    End Sub

    Private Sub btnCriarEditarGuia_Click(sender As Object, e As EventArgs) Handles btnCriarEditarGuia.Click
        ' The Using block disposes of the guide dialog once it closes. The currently loaded guide
        ' is passed in so that it can be edited.
        Using _formField As New JCriarEditarGuiaReceita()
            _formField.PopulateForm(_guiaReceita, cmbAno.SelectedValue, cmbMes.SelectedValue)
            AddHandler _formField.GravouGuiaReceita, AddressOf HandleGuiaReceita
            _formField.ShowDialog()
        End Using
    End Sub

    Private Sub HandleGuiaReceita()
        ' Reloads the guide from the selected FF, the request number and total as typed, the
        ' session's civil year and the school.
        _guiaReceita = (New ContabilidadeService()).GetGuiaReceita(cmbFF.SelectedValue, Utils.CInteger(txtNumeroRequisicao.Text, 0), (New UtilService).CDouble(txtTotalRequisicao.Text), True, UserHelper.AnoCivilAtivoNaSessao, UserHelper.IDDaEscola)
        ' A guide key of 0 means no guide exists yet. In that case the button offers Criar and the
        ' guide-number box is cleared, and otherwise the button offers Editar and shows the
        ' number.
        btnCriarEditarGuia.Text = String.Format("{0} nota de receita", If(_guiaReceita._PKGuia = 0, "Criar", "Editar"))
        txtNumeroGuia.Text = If(_guiaReceita._PKGuia = 0, "", _guiaReceita._NumeroGuia)
    End Sub

End Class
