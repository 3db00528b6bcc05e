' Drives a payroll sheet screen. The year, month and funding-source combos form a cascade: each
' change clears the grids and refills the next level, and the last one loads the sheet into
' FolhaVenc and its discounts into FolhaVencDescontos. Picking a sheet row fills the rubric and
' discount grids. Edits, numbering and deletions come back from modal dialogs through events and
' update the shared in-memory DTOs and grid rows. Saving and recalculating first check state on
' the server, and recalculation runs as an async task that reports through fields. The Inicio flag
' and each combo's Tag value must be kept in step so that handlers triggered by code are ignored.
Imports Gizmox.WebGUI.Forms

Imports Utils
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Partial Public Class MenuFolhas
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

#Region "Vencimentos - Eventos"
    ''' <summary>
    ''' Resets the screen before any reload so totals and rows from the previous selection never
    ''' stay visible. The totals use a comma decimal to match the rest of the screen. Both sheet
    ''' buttons are hidden here and only reappear when other code sets them visible, as
    ''' ClicouNumRegisto does for the delete button.
    ''' </summary>
    Private Sub LimpaRegistos()
        Clear(DGDescricaoFolhas)
        Clear(DGRubricasPorFolha)
        Clear(DGDescricaoTipoDesconto)
        txtTotalFolhas.Text = "0,00"
        txtTotalRubricas.Text = "0,00"
        txtTOTAL.Text = "0,00"
        txtTotalDesc.Text = "0,00"
        txtTotalLiquido.Text = "0,00"
        lbLog.Text = ""
        btNovaFolha.Visible = False
        btApagarFolha.Visible = False
    End Sub
    ''' <summary>
    ''' Tag holds the last year actually handled, so choosing the same year again does nothing. For
    ''' example, with Tag 2023, picking 2023 exits, while picking 2024 clears the grids, stores 2024
    ''' and rebuilds the months. On first use Tag is Nothing, CInt gives 0, and any real year
    ''' passes.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged

        If Inicio Then
            Exit Sub
        End If
        If cmbAno.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If CInt(cmbAno.Tag) = CInt(cmbAno.SelectedValue) Then Exit Sub
        LimpaRegistos()
        cmbAno.Tag = cmbAno.SelectedValue
        ' Clearing the lower combos raises their handlers, but they leave at once because their
        ' SelectedItem is now Nothing, so no stale month or source reloads the sheet.
        cmbMes.SelectedItem = Nothing
        cmbFF.SelectedItem = Nothing
        PreencheComboMeses(cmbAno.SelectedValue)
        Inicio = False

    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged

        If Inicio Then
            Exit Sub
        End If
        If cmbAno.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If cmbMes.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If CInt(cmbMes.Tag) = CInt(cmbMes.SelectedValue) Then Exit Sub

        LimpaRegistos()

        cmbMes.Tag = cmbMes.SelectedValue
        cmbFF.SelectedItem = Nothing
        ' Resetting the stored source means the next source selection is compared with -2000
        ' instead of the previous month's value, so the same source chosen for a new month still
        ' loads.
        cmbFF.Tag = -2000
        ' Inicio is raised while the source combo is refilled, so every SelectedValueChanged fired
        ' by the fill is ignored by all three handlers. It must be lowered again before the source
        ' is preselected below.
        Inicio = True
        PreencheComboFonteFinanc(cmbAno.SelectedValue, cmbMes.SelectedValue)



        Inicio = False

        ' Unless Inicio2 is set, the last source saved for this school, year and month is
        ' preselected. Because Inicio is already False, this assignment fires
        ' cmbFF_SelectedValueChanged, which loads the sheet.
        If Not Inicio2 Then
            cmbFF.SelectedValue = ServicoFolhasVenc.GetUltimaFFGravadaFolhasVenc(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue)
        End If

        ToolTip1.SetToolTip(cmbMes, cmbMes.Text)

    End Sub
    ''' <summary>
    ''' Last step of the cascade: the sheet loads only when all three combos have a value and the
    ''' source differs from the one stored in Tag.
    ''' </summary>
    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged

        If Inicio Then
            Exit Sub
        End If
        If cmbAno.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If cmbMes.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If cmbFF.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If CInt(cmbFF.Tag) = CInt(cmbFF.SelectedValue) Then Exit Sub

        LimpaRegistos()

        cmbFF.Tag = cmbFF.SelectedValue

        PreencheFolhaVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)

    End Sub
    ''' <summary>
    ''' Reads the selected row's DTO from its Tag and refreshes the detail grids and the delete
    ''' button for it.
    ''' </summary>
    Private Sub ClicouNumRegisto()

        Dim d As DTOFolhaVencimentosDescricao = DGDescricaoFolhas.CurrentRow.Tag
        ' The delete button needs FK_Vinculo -1 or a manual record, a sheet that is already saved
        ' (non-zero key), a payment date shorter than 5 characters, an unlocked window and delete
        ' permission in confp.
        btApagarFolha.Visible = d.FK_Vinculo = -1 AndAlso FolhaVenc.PK_FolhaVencimentos <> 0 AndAlso d.Data_Pagamento.Length < 5 AndAlso (Not BloquearJanela) AndAlso confp.PApagar
        If btApagarFolha.Visible = False Then

            ' Only evaluated when the first test failed, so together the two act as an OR on the
            ' first condition. For example, a manual record with FK_Vinculo 7 fails the first test
            ' but can pass this one.
            btApagarFolha.Visible = d._RegistoManual AndAlso FolhaVenc.PK_FolhaVencimentos <> 0 AndAlso d.Data_Pagamento.Length < 5 AndAlso (Not BloquearJanela) AndAlso confp.PApagar

        End If

        PreencheRubricasFolha(d.Descricao_Folha, d.FolhaVencDescr_Rubricas)

        Dim Idx = d.PK_FolhaVencDescricao
        Dim Folha = d.Descricao_Folha
        Dim fds As DTOFolhaVencimentosDescontos = Nothing

        ' An unsaved row has key 0, so its discounts are matched by description text. A saved row
        ' is matched by foreign key. When Find matches nothing, the discount grid stays empty and
        ' only the total is reset.
        If Idx = 0 Then
            fds = FolhaVencDescontos.Find(Function(p) p.Descricao_Folha = Folha)
        Else
            fds = FolhaVencDescontos.Find(Function(p) p.FK_FolhaVencDescricao = Idx)
        End If
        txtTOTAL.Text = "0,00"
        If fds IsNot Nothing Then
            PreencheDescontosFolha(fds.Descontos_Folha)
        End If

    End Sub
    Private Sub DGDescricaoFolhas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDescricaoFolhas.CellClick
        ' A header click has RowIndex -1 and carries no row to show.
        If e.RowIndex = -1 Then Exit Sub
        If DGDescricaoFolhas.CurrentRow Is Nothing Then Exit Sub
        ClicouNumRegisto()

    End Sub
    ''' <summary>
    ''' Validates the selection and the loaded sheet, then saves the sheet only if its payment state
    ''' still agrees with the cash-book service.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If cmbAno.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Ano inválido")
            Exit Sub
        End If
        If cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Mês inválido")
            Exit Sub
        End If
        If cmbFF.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Fonte de Financiamento inválida")
            Exit Sub
        End If

        If FolhaVenc Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Não existem dados para gravar")
            Exit Sub
        End If

        ' The wait cursor is set back to the default before each early exit below.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        'Ver se não existirão folhas da folha de cofre entretanto já registadas
        For Each r As DataGridViewRow In DGDescricaoFolhas.Rows
            Dim d As DTOFolhaVencimentosDescricao = r.Tag
            ' A saved row whose trimmed payment date is under 8 characters is treated locally as
            ' unpaid. Saving is refused if the service now reports it as paid.
            If d.PK_FolhaVencDescricao <> 0 AndAlso Trim(d.Data_Pagamento).Length < 8 Then
                Dim ECCservice As New InovarServices.Pessoal.ContabilidadeService
                If ECCservice.CheckFolhaVencimentosEstaPaga(d.PK_FolhaVencDescricao) Then
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                    Utils.MostraMessageBox("Validação de Dados", "A folha já foi registada na folha de cofre")
                    Exit Sub
                End If
            End If
        Next
        'Ver se não existirão folhas apagadas da folha de cofre
        For Each r As DataGridViewRow In DGDescricaoFolhas.Rows
            Dim d As DTOFolhaVencimentosDescricao = r.Tag
            ' The reverse case: a row holding a full payment date that the service no longer
            ' reports as paid also blocks the save.
            If d.PK_FolhaVencDescricao <> 0 AndAlso Trim(d.Data_Pagamento).Length >= 8 Then
                Dim ECCservice As New InovarServices.Pessoal.ContabilidadeService
                If Not ECCservice.CheckFolhaVencimentosEstaPaga(d.PK_FolhaVencDescricao) Then
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                    Utils.MostraMessageBox("Validação de Dados", "A folha já foi apagada da folha de cofre")
                    Exit Sub
                End If
            End If
        Next

        ServicoFolhasVenc.GravaFolhaVencimentos(UserHelper.IDDaEscola,
                                                cmbAno.SelectedValue,
                                                cmbMes.SelectedValue,
                                                cmbFF.SelectedValue,
                                                FolhaVenc,
                                                UserHelper.LogUtilizadorIP)

        ' After storing, the sheet is filled again from the current combos so the grids show what
        ' the service stored.
        PreencheFolhaVencimentos(cmbAno.SelectedValue,
                                 cmbMes.SelectedValue,
                                 cmbFF.SelectedValue)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Validates the selection, asks the service for reasons that block recalculation, and then
    ''' asks the user to confirm.
    ''' </summary>
    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click

        If cmbAno.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Ano inválido")
            Exit Sub
        End If
        If cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Mês inválido")
            Exit Sub
        End If
        If cmbFF.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Dados", "Fonte de Financiamento inválida")
            Exit Sub
        End If

        Dim L = ServicoFolhasVenc.CheckPodeRecalcularFolhasVencimentos(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
        Dim Msg As String
        ' Each reason becomes its own line. With two reasons the message is the heading, a blank
        ' line, then " - first" and " - second".
        If L.Count <> 0 Then
            Msg = "Não é possivel recalcular porque :" & vbCrLf
            For i = 0 To L.Count - 1
                Msg = Msg & vbCrLf & " - " & L(i)
            Next
            Utils.MostraMessageBox("Validação de Dados", Msg)
            Exit Sub

        End If

        Msg = "Recalcular a Folha de Vencimentos?" & vbCrLf & vbCrLf & " - Ao recalcular irá eliminar os dados já gravados."
        Dim ServicoNovoVenc As New UtilVencimentosNew
        ' The Social Security warning line is added only when the service reports that the month
        ' has additional months.
        If ServicoNovoVenc.CheckMesComMesesAdicionais(cmbAno.SelectedValue, cmbMes.SelectedValue) Then
            Msg = Msg & vbCrLf & " - Ao recalcular poderá mudar o valor da entidade patronal da Segurança Social."
        End If


        Dim sim As New MyYesOrNoMessageBox With {
                   .TituloMensagem = "Recalcular Folha",
                   .ConteudoMensagem = Msg
                }
        ' Only the Yes button starts the recalculation. Closing or answering No leaves the sheet
        ' untouched.
        AddHandler sim.BotaoSimClicked, AddressOf RecalculaFolha
        sim.ShowDialog()

    End Sub
    ''' <summary>
    ''' Copies the selection into fields before starting the task, because the background body reads
    ''' these fields instead of the combos. AbreBarraProgresso is the work and MostraResultado is
    ''' the completion callback.
    ''' </summary>
    Private Sub RecalculaFolha()

        _IDEscola = UserHelper.IDDaEscola
        _AnoRecalcular = cmbAno.SelectedValue
        _MesRecalcular = cmbMes.SelectedValue
        _FFRecalcular = cmbFF.SelectedValue
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _VerificaExportacaoParaRecalculo = True
        _ErroBarraProgresso = ""
        StartAsyncTask(AddressOf AbreBarraProgresso, AddressOf MostraResultado, 300, "", Nothing)

    End Sub
    ''' <summary>
    ''' Recalculates only a sheet that has already been saved. Any exception is kept as text in
    ''' _ErroBarraProgresso instead of being thrown. The Finally block always marks the task
    ''' finished, so MostraResultado runs after a failure as well.
    ''' </summary>
    Private Sub AbreBarraProgresso()

        Try
            If FolhaVenc.PK_FolhaVencimentos <> 0 Then ServicoFolhasVenc.RecalculaFolhasVencimentos(_IDEscola, _AnoRecalcular, _MesRecalcular, _FFRecalcular, _VerificaExportacaoParaRecalculo, _EscolaContinente, _TratarDiasHorarioIncompleto, _UtilizMexeuVencimentos, New List(Of Integer), _NIFEscola)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try

    End Sub
    ''' <summary>
    ''' Runs when the task ends. A non-blank error text opens the error popup; otherwise the sheet
    ''' is filled again to show the recalculated values.
    ''' </summary>
    Private Sub MostraResultado()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else

            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

            PreencheFolhaVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        End If

    End Sub
    ''' <summary>
    ''' Needs a selected rubric row. The deletion itself happens in ApagaRubrica, and only after the
    ''' user answers Yes.
    ''' </summary>
    Private Sub btApagarRubrica_Click(sender As Object, e As EventArgs) Handles btApagarRubrica.Click

        If DGRubricasPorFolha.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Apagar Rubrica", "Não indicou a Rubrica que pretende Apagar.")
            Exit Sub
        End If

        Dim sim As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Apagar Rubrica",
            .ConteudoMensagem = "Apagar a Rubrica seleccionada?"
        }
        AddHandler sim.BotaoSimClicked, AddressOf ApagaRubrica
        sim.ShowDialog()

    End Sub
    ''' <summary>
    ''' Opens the edit dialog for a sheet row unless the window is locked. ClicouNumRegisto runs
    ''' first so the detail grids match the row being edited.
    ''' </summary>
    Private Sub DGDescricaoFolhas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDescricaoFolhas.CellDoubleClick

        If DGDescricaoFolhas.CurrentRow Is Nothing Then Exit Sub

        If BloquearJanela Then Exit Sub

        ClicouNumRegisto()
        'Ver se não existirá folha da folha de cofre entratanto já registada
        Dim descr As DTOFolhaVencimentosDescricao = DGDescricaoFolhas.CurrentRow.Tag
        ' These are the same two cash-book consistency checks as in btGravar_Click, applied to
        ' this one row.
        If descr.PK_FolhaVencDescricao <> 0 AndAlso Trim(descr.Data_Pagamento).Length < 8 Then
            Dim ECCservice As New InovarServices.Pessoal.ContabilidadeService
            If ECCservice.CheckFolhaVencimentosEstaPaga(descr.PK_FolhaVencDescricao) Then
                Utils.MostraMessageBox("Validação de Dados", "A folha já foi registada na folha de cofre")
                Exit Sub
            End If
        End If
        'Ver se não existirá folha apagada da folha de cofre
        If descr.PK_FolhaVencDescricao <> 0 AndAlso Trim(descr.Data_Pagamento).Length >= 8 Then
            Dim ECCservice As New InovarServices.Pessoal.ContabilidadeService
            If Not ECCservice.CheckFolhaVencimentosEstaPaga(descr.PK_FolhaVencDescricao) Then
                Utils.MostraMessageBox("Validação de Dados", "A folha já foi apagada da folha de cofre")
                Exit Sub
            End If
        End If

        ' Collects the distinct sheet numbers of every row other than descr (by Equals) and passes
        ' them to the dialog as ListaNumerosUsados.
        Dim numerosUsados As New List(Of Integer)
        For Each y In FolhaVenc.FolhaVenc_Descricao
            If y.Equals(descr) = False Then
                If numerosUsados.Contains(y.Numero_Folha) = False Then
                    numerosUsados.Add(y.Numero_Folha)
                End If
            End If
        Next

        Dim frm As New JFolhaVencimento With {
            .FDescricao = descr,
            .idFolhaVenc = FolhaVenc.PK_FolhaVencimentos,
            .ListaNumerosUsados = numerosUsados
        }

        ' The dialog reports its saved values through GravouDados, which GravouDadosFolhaDescricao
        ' applies to the selected row.
        AddHandler frm.GravouDados, AddressOf GravouDadosFolhaDescricao

        frm.PopulateForm(cmbAno.SelectedValue)

        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Applies the dialog's values to the selected row's DTO and grid cells, marks the screen
    ''' dirty, and may offer to number the other sheets.
    ''' </summary>
    Private Sub GravouDadosFolhaDescricao(ByVal F As DTOFolhaVencimentosDescricao)

        Dim nrant As Integer = 0

        dirtyWarning.IsInEditMode = True

        Dim Dest As DTOFolhaVencimentosDescricao = DirectCast(DGDescricaoFolhas.CurrentRow.Tag, DTOFolhaVencimentosDescricao)

        ' The previous number is read from cell 1 before it is overwritten, so a real change can
        ' be detected below.
        nrant = DGDescricaoFolhas.CurrentRow.Cells(1).Value

        Dest.Numero_Folha = F.Numero_Folha
        Dest.Data_Pagamento = F.Data_Pagamento
        DGDescricaoFolhas.CurrentRow.Tag = Dest
        DGDescricaoFolhas.CurrentRow.Cells(dgtNumeroFolha.Name).Value = F.Numero_Folha
        ' Valor_Folha is written only to the grid cell. The DTO's own value is not copied from F.
        DGDescricaoFolhas.CurrentRow.Cells(dgtValorFolha.Name).Value = F.Valor_Folha
        DGDescricaoFolhas.CurrentRow.Cells(dgtDataPagamento.Name).Value = F.Data_Pagamento

        ' The offer is made only when the new number is non-zero and differs from the old one, and
        ' some other row still has number 0. For example, changing a row from 0 to 3 while two
        ' others are 0 prompts, and Yes numbers them 4 and 5.
        If F.Numero_Folha <> 0 And nrant <> F.Numero_Folha Then
            Dim temRestantes As Boolean = False
            For Each y In FolhaVenc.FolhaVenc_Descricao
                If y.Equals(Dest) = False Then
                    If y.Numero_Folha = 0 Then
                        temRestantes = True
                        Exit For
                    End If
                End If
            Next

            If temRestantes Then
                Dim mymsg As New MyYesOrNoMessageBox With {
                                .TituloMensagem = "Numeração Folhas",
                                .ConteudoMensagem = "Colocar numeração nas restantes Folhas?"
                            }
                AddHandler mymsg.BotaoSimClicked, AddressOf ColocaNumeracaoFolhas
                mymsg.ShowDialog()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Starts from the current row's number and gives each other row numbered 0 the next integer,
    ''' in list order.
    ''' </summary>
    Private Sub ColocaNumeracaoFolhas()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim Dest As DTOFolhaVencimentosDescricao = DirectCast(DGDescricaoFolhas.CurrentRow.Tag, DTOFolhaVencimentosDescricao)

        Dim novonr As Integer = Dest.Numero_Folha
        For Each x In FolhaVenc.FolhaVenc_Descricao
            If x.Equals(Dest) = False Then
                If x.Numero_Folha = 0 Then
                    novonr = novonr + 1
                    x.Numero_Folha = novonr
                    ' On a saved sheet each new number is stored at once. On an unsaved sheet the
                    ' numbers stay in memory until btGravar_Click.
                    If FolhaVenc.PK_FolhaVencimentos <> 0 Then
                        ServicoFolhasVenc.ActualizaRegistoFolhaVencimentosDescricao(x.PK_FolhaVencDescricao, novonr, x.Data_Pagamento, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
                    End If
                End If
            End If
        Next

        ' The grid is rebuilt from the list so the new numbers are shown.
        PreencheFolhasDescricao()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Removes the selected rubric from the selected sheet and recalculates that sheet's value.
    ''' </summary>
    Private Sub ApagaRubrica()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim DS As DTOFolhaVencDescrRubricas = DirectCast(DGRubricasPorFolha.CurrentRow.Tag, DTOFolhaVencDescrRubricas)
        Dim DD As DTOFolhaVencimentosDescricao = DirectCast(DGDescricaoFolhas.CurrentRow.Tag, DTOFolhaVencimentosDescricao)

        ' From 2017 on, a sheet with a full payment date (8 or more characters) cannot lose
        ' rubrics.
        If cmbAno.SelectedValue >= 2017 AndAlso DD.Data_Pagamento.Length >= 8 Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Utils.MostraMessageBox("Validações", "A Folha já está Paga")
            Exit Sub
        End If

        DD.FolhaVencDescr_Rubricas.Remove(DS)
        DGRubricasPorFolha.Rows.Remove(DGRubricasPorFolha.CurrentRow)

        ' CalculaTotalRubricas writes txtTotalRubricas, so it must run before the text is copied
        ' into Valor_Folha and cell 2.
        Call CalculaTotalRubricas()
        DD.Valor_Folha = txtTotalRubricas.Text

        DGDescricaoFolhas.CurrentRow.Cells(2).Value = DD.Valor_Folha


        ' The service is called only when both the sheet and the rubric have keys. A rubric that
        ' was never saved is removed in memory only.
        If FolhaVenc.PK_FolhaVencimentos <> 0 And DS.PK_FolhaVencDescrRubricas <> 0 Then

            ServicoFolhasVenc.ActualizaValorTotalFolhaDescricao(DD.PK_FolhaVencDescricao, txtTotalRubricas.Text, UserHelper.LogUtilizadorIP)
            ServicoFolhasVenc.ApagaRubricaDaFolhaVencimentos(FolhaVenc.PK_FolhaVencimentos, DD.PK_FolhaVencDescricao, DS.PK_FolhaVencDescrRubricas, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        End If


        PreencheRubricasFolha(DD.Descricao_Folha, DD.FolhaVencDescr_Rubricas)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Opens the rubric dialog for a new rubric on the selected sheet, offering only rubrics the
    ''' service allows.
    ''' </summary>
    Private Sub btNovaRubrica_Click(sender As Object, e As EventArgs) Handles btNovaRubrica.Click

        If DGDescricaoFolhas.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Nova Rubrica", "Não seleccionou a Folha onde pretende inserir.")
            Exit Sub
        End If
        Dim FolhaDestino As DTOFolhaVencimentosDescricao = DirectCast(DGDescricaoFolhas.CurrentRow.Tag, DTOFolhaVencimentosDescricao)

        If cmbAno.SelectedValue >= 2017 AndAlso FolhaDestino.Data_Pagamento.Length >= 8 Then
            Utils.MostraMessageBox("Validações", "A Folha já está Paga")
            Exit Sub
        End If

        Dim L As New List(Of DTORubricasDescontos)
        'Rubricas Já inscritas
        Dim RubsJSIns As New List(Of Integer)
        ' Gathers every rubric key already used on any sheet, without repeats, so the service can
        ' take them into account.
        For Each y In FolhaVenc.FolhaVenc_Descricao
            For Each z In y.FolhaVencDescr_Rubricas
                If RubsJSIns.Contains(z.FK_Rubrica) = False Then
                    RubsJSIns.Add(z.FK_Rubrica)
                End If
            Next
        Next
        Dim NIFGAllowed As New List(Of Integer)
        Dim UseProgram As Boolean = False
        ' Select Case True takes the first employer flag that is true, in the order ADSE, CGA, SS,
        ' and allows only that flag's code with UseProgram True. When no flag is set, all three
        ' codes are allowed and UseProgram stays False.
        Select Case True
            Case FolhaDestino.EntidadePatronal_ADSE
                NIFGAllowed.Add(24)
                UseProgram = True
            Case FolhaDestino.EntidadePatronal_CGA
                NIFGAllowed.Add(14)
                UseProgram = True
            Case FolhaDestino.EntidadePatronal_SS
                NIFGAllowed.Add(15)
                UseProgram = True
            Case Else
                NIFGAllowed.Add(14)
                NIFGAllowed.Add(15)
                NIFGAllowed.Add(24)
        End Select

        L = ServicoFolhasVenc.DaListaRubricasPodeInserirFolhaVencimentos(RubsJSIns,
                                                                         NIFGAllowed,
                                                                         UseProgram,
                                                                         UserHelper.EscolaMultiMoeda)


        ' A blank rubric DTO with NovoRegisto True tells the save handler to append it to the
        ' sheet.
        Dim mys As New JFolhaVencimentoRubrica With {
            .FDescricao = FolhaDestino,
            .FDescrRubrica = New DTOFolhaVencDescrRubricas(0, 0, "", "", "", False, False, 0, 0, 0, 0, 0, 0, 0, 0, 0),
            .idFolhaVenc = FolhaVenc.PK_FolhaVencimentos,
            .ListaRubricas = L,
            .NovoRegisto = True
        }

        AddHandler mys.GravouDados, AddressOf GravouDadosFolhaDescricaoRubrica

        mys.PopulateForm(cmbAno.SelectedValue, False, cmbMes.SelectedValue)

        mys.ShowDialog()

    End Sub

    Private Sub btApagarFolha_Click(sender As Object, e As EventArgs) Handles btApagarFolha.Click
        If DGDescricaoFolhas.CurrentRow Is Nothing Then Exit Sub
        Dim sim As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Folha", .ConteudoMensagem = "Apagar a Folha seleccionada?"}
        AddHandler sim.BotaoSimClicked, AddressOf ApagaFolha
        sim.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only a row with a key is deleted on the server. The grids are then filled again for the
    ''' current year, month and source.
    ''' </summary>
    Private Sub ApagaFolha()
        Dim d As DTOFolhaVencimentosDescricao = DirectCast(DGDescricaoFolhas.CurrentRow.Tag, DTOFolhaVencimentosDescricao)
        If d.PK_FolhaVencDescricao <> 0 Then ServicoFolhasVenc.ApagaFolhaVencimentosDescricao(d.PK_FolhaVencDescricao)
        PreencheFolhaVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
    End Sub

    Private Sub DGRubricasPorFolha_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGRubricasPorFolha.CellDoubleClick
        ' Editing needs both a rubric and a sheet row selected, an unlocked window and edit
        ' permission in confp.
        If DGRubricasPorFolha.CurrentRow Is Nothing OrElse DGDescricaoFolhas.CurrentRow Is Nothing OrElse BloquearJanela OrElse Not confp.PEditar Then Exit Sub
        ' The existing DTOs are passed as they are, and the rubric list is requested with empty
        ' filters, unlike btNovaRubrica_Click.
        Dim mys As New JFolhaVencimentoRubrica With {
            .FDescricao = DirectCast(DGDescricaoFolhas.CurrentRow.Tag, DTOFolhaVencimentosDescricao),
            .FDescrRubrica = DirectCast(DGRubricasPorFolha.CurrentRow.Tag, DTOFolhaVencDescrRubricas),
            .idFolhaVenc = FolhaVenc.PK_FolhaVencimentos,
            .ListaRubricas = ServicoFolhasVenc.DaListaRubricasPodeInserirFolhaVencimentos(New List(Of Integer), New List(Of Integer), False, UserHelper.EscolaMultiMoeda),
            .NovoRegisto = False
        }
        AddHandler mys.GravouDados, AddressOf GravouDadosFolhaDescricaoRubrica
        mys.PopulateForm(cmbAno.SelectedValue, False, cmbMes.SelectedValue)
        mys.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shared by new and edited rubrics. Only a new one is appended, because an edited one is
    ''' already in the sheet's list.
    ''' </summary>
    Private Sub GravouDadosFolhaDescricaoRubrica(ByVal FDescr As DTOFolhaVencimentosDescricao, ByVal FDescrRubrica As DTOFolhaVencDescrRubricas, ByVal NovoRegisto As Boolean)
        dirtyWarning.IsInEditMode = True
        If NovoRegisto Then FDescr.FolhaVencDescr_Rubricas.Add(FDescrRubrica)
        PreencheRubricasFolha(FDescr.Descricao_Folha, FDescr.FolhaVencDescr_Rubricas)
        ' The total must be recalculated before txtTotalRubricas is copied into Valor_Folha.
        CalculaTotalRubricas()
        FDescr.Valor_Folha = txtTotalRubricas.Text
        DGDescricaoFolhas.CurrentRow.Cells(dgtValorFolha.Name).Value = FDescr.Valor_Folha
        ' The sheet total is stored on the server only when both the sheet and the row have keys.
        If FolhaVenc.PK_FolhaVencimentos <> 0 AndAlso FDescr.PK_FolhaVencDescricao <> 0 Then ServicoFolhasVenc.ActualizaValorTotalFolhaDescricao(FDescr.PK_FolhaVencDescricao, FDescr.Valor_Folha, UserHelper.LogUtilizadorIP)
        CalculaTotalFolhas()
    End Sub

    ''' <summary>
    ''' Binds the dirty warning to the save button and to the two grids that can be edited.
    ''' </summary>
    Private Sub MenuFolhas_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {DGDescricaoFolhas, DGRubricasPorFolha})
    End Sub

    Private Sub btMudarFF_Click(sender As Object, e As EventArgs) Handles btMudarFF.Click
        ' The menu opens just below the button, at a vertical offset equal to the button's height.
        ContextMenu1.Show(btMudarFF, New System.Drawing.Point(0, btMudarFF.Height))
    End Sub

    ''' <summary>
    ''' Needs a full selection. After the dialog changes the source, the sheet is filled again.
    ''' </summary>
    Private Sub MenuItemMudarFF_Click(sender As Object, e As EventArgs) Handles MenuItemMudarFF.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse cmbFF.SelectedItem Is Nothing Then Exit Sub
        Dim frm As New JRelFuncMudarFF
        AddHandler frm.MudouFF, AddressOf AtualizaFolha
        frm.PopulateForm(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
        frm.ShowDialog()
    End Sub

    Private Sub MenuItemAjustarTotais_Click(sender As Object, e As EventArgs) Handles MenuItemAjustarTotais.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse cmbFF.SelectedItem Is Nothing Then Exit Sub
        Dim frm As New JAjustarTotaisMudaFF
        AddHandler frm.AjustouFF, AddressOf AtualizaFolha
        frm.PopulateForm(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
        frm.ShowDialog()
    End Sub

    Private Sub btReposicaoSetembro2014_Click(sender As Object, e As EventArgs) Handles btReposicaoSetembro2014.Click
        Dim frm As New JAuxReporEntidadePatronalSet2014
        ' The lambda ignores the month argument and simply fills the sheet again.
        AddHandler frm.GravouDados, Sub(NumMes) AtualizaFolha()
        frm.PopulateForm()
        frm.ShowDialog()
    End Sub

    Private Sub btQUALATIA_Click(sender As Object, e As EventArgs) Handles btQUALATIA.Click
        ' The current cell must lie in a column whose header is numeric. That header, as an
        ' integer, is passed to the dialog with the rubric and the selection.
        If DGRubricasPorFolha.CurrentCell Is Nothing OrElse Not IsNumeric(DGRubricasPorFolha.Columns(DGRubricasPorFolha.CurrentCell.ColumnIndex).HeaderText) Then
            Utils.MostraMessageBox("QUALATIA", "Não indicou a Rubrica e a Atividade.")
            Exit Sub
        End If
        Dim r As DTOFolhaVencDescrRubricas = DGRubricasPorFolha.CurrentRow.Tag
        Dim frm As New JAuxilioFolhasQUALATIARubrica
        AddHandler frm.GravouDados, Sub(Ano, Mes, FF) AtualizaFolha()
        frm.PopulateForm(r.FK_Rubrica, r.Sigla_Rubrica, cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue, CInt(DGRubricasPorFolha.Columns(DGRubricasPorFolha.CurrentCell.ColumnIndex).HeaderText))
        frm.ShowDialog()
    End Sub

    Private Sub DGDescricaoTipoDesconto_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDescricaoTipoDesconto.CellDoubleClick
        ' Opens the discount detail for the selected period, the sheet's FK_Vinculo and the chosen
        ' discount.
        If e.RowIndex = -1 OrElse DGDescricaoTipoDesconto.CurrentRow Is Nothing OrElse DGDescricaoFolhas.CurrentRow Is Nothing Then Exit Sub
        Dim Folha As DTOFolhaVencimentosDescricao = DGDescricaoFolhas.CurrentRow.Tag
        Dim Desconto As DTODescontos = DGDescricaoTipoDesconto.CurrentRow.Tag
        Dim frm As New JRelDescontos With {.anoVenc = cmbAno.SelectedValue, .mesVenc = cmbMes.SelectedValue, .ffVenc = cmbFF.SelectedValue, .idVinculo = Folha.FK_Vinculo, .idDesconto = Desconto.PK_Desconto, .nomeDesconto = Desconto.Abreviatura}
        frm.PopulateForm()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Common refresh callback for the dialogs, always using the current combo values.
    ''' </summary>
    Private Sub AtualizaFolha()
        PreencheFolhaVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
    End Sub

    Private Sub btNotasMensais_Click(sender As Object, e As EventArgs) Handles btNotasMensais.Click
        Dim frm As New JListarNotasMensais
        frm.PopulateForm(New InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados("Folhas", Nothing, Nothing))
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Needs a loaded sheet. The new manual row starts as number 1, "Vencimentos", id 0, and every
    ''' existing number (repeats included) is passed to the dialog.
    ''' </summary>
    Private Sub btNovaFolha_Click(sender As Object, e As EventArgs) Handles btNovaFolha.Click
        If FolhaVenc Is Nothing Then Exit Sub
        Dim frm As New JFolhaVencimento With {
            .FDescricao = New DTOFolhaVencimentosDescricao With {.Numero_Folha = 1, .Descricao_Folha = "Vencimentos", ._RegistoManual = True},
            .idFolhaVenc = 0,
            .ListaNumerosUsados = FolhaVenc.FolhaVenc_Descricao.Select(Function(x) x.Numero_Folha).ToList()
        }
        AddHandler frm.GravouDados, AddressOf CriouNovaFolha
        frm.PopulateForm(cmbAno.SelectedValue)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds the new row in memory only and marks the screen dirty, so it is stored by
    ''' btGravar_Click. The button is hidden until other code shows it again.
    ''' </summary>
    Private Sub CriouNovaFolha(ByVal F As DTOFolhaVencimentosDescricao)
        dirtyWarning.IsInEditMode = True
        FolhaVenc.FolhaVenc_Descricao.Add(F)
        PreencheFolhasDescricao()
        btNovaFolha.Visible = False
    End Sub

    ''' <summary>
    ''' Program-type users get a fixed configuration object. Other users get the profile whose
    ''' parent menu and submenu match Grupo and NomeDescritivo; Find returns Nothing when none
    ''' matches. confp is what ClicouNumRegisto and DGRubricasPorFolha_CellDoubleClick check.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
        End If
    End Sub

#End Region

End Class
