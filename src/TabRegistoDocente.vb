' Shows one staff member's absence records for the selected school year in a grid and sends each
' user action to the matching dialog. PopulateForm has to run first. It calls DefineAcesso, which
' builds the access profile in confp and sets which buttons are visible. It then stores the
' process number, name and manager key and fills the grid. FillDGListaFaltasDocente keeps the
' loaded records in _LFaltasD and puts each record in its row's Tag, where the click, delete and
' Actualiza handlers read it back. Dialogs opened from here report back through events that either
' reload the whole grid or patch the current row in place.
Imports System.Linq
Imports Pessoal.Utils
Imports InovarServices
Imports Gizmox.WebGUI.Forms

''' <summary>
''' The school year comes from the inherited AnoLectivo. Grupo and NomeDescritivo, exposed through
''' IConfigureAccess, are the two strings DefineAcesso matches against the user's profile list.
''' </summary>
Public Class TabRegistoDocente
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    ''' <summary>
    ''' DefineAcesso compares this text with DescMenuPai, so changing it changes which profile entry
    ''' grants this tab its permissions.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    ''' <summary>
    ''' DefineAcesso compares this text with DescSubMenu, together with Grupo, to find the profile
    ''' entry.
    ''' </summary>
    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Faltas"
        End Get
    End Property

    ''' <summary>
    ''' Shared by the log lookup, the communication delete and both absence delete paths.
    ''' </summary>
    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService
    ''' <summary>
    ''' Assigned only in DefineAcesso. It stays Nothing until PopulateForm runs, and the
    ''' double-click handler and the marking dialog read AcessoTotal, PCriar, PEditar and PApagar
    ''' from it.
    ''' </summary>
    Dim confp As InovarServices.DALDTOs.configuracaodeAcesso
    Private _PK_Pessoal As Integer
    ''' <summary>
    ''' Hidden from the designer's property grid. Set this before PopulateForm, because the loader,
    ''' every dialog and every delete use it as the staff member's key.
    ''' </summary>
    <ComponentModel.Browsable(False)>
    Public Property PK_Pessoal() As Integer
        Get
            Return _PK_Pessoal
        End Get
        Set(ByVal value As Integer)
            _PK_Pessoal = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the records from the last load. The whole list is handed to JAutorizacaoDocente and
    ''' JRegistoDocente, and each reload replaces it.
    ''' </summary>
    Private _LFaltasD As New List(Of FaltaDocente)
    ''' <summary>
    ''' _Processo and _Nome are set by PopulateForm and only passed on to dialogs and to the
    ''' deletion log note.
    ''' </summary>
    Private _Processo As Integer = 0
    ''' <summary>
    ''' A value of 0 means no manager. The new-flow communication button refuses to continue in that
    ''' case, and the V2 windows receive this key.
    ''' </summary>
    Private _FKPessoalGestor As Integer = 0
    Private _Nome As String = ""

    ''' <summary>
    ''' Returns True when any of the three decision flags (Deferido, RectificarRegistoFalta,
    ''' Indeferido) is set. It returns False only when all three are clear.
    ''' </summary>
    Private Function VerificaRegistoJaDespachado(d As FaltaDocente) As Boolean
        If d.Deferido OrElse d.RectificarRegistoFalta OrElse d.Indeferido Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Order matters here. DefineAcesso must set confp and the button visibility before the grid is
    ''' filled and before any click can read confp. The three values are stored for the dialogs
    ''' opened later.
    ''' </summary>
    Public Sub PopulateForm(Processo As Integer, Nome As String, FKPessoalGestor As Integer)
        DefineAcesso()
        _Processo = Processo
        _Nome = Nome
        _FKPessoalGestor = FKPessoalGestor

        Me.Cursor = Cursors.WaitCursor
        FillDGListaFaltasDocente()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from freshly loaded data. This is why it serves as the handler for dialogs
    ''' whose changes can touch more than the current row. Any in-place row patches from the
    ''' Actualiza handlers are replaced by what the loader returns.
    ''' </summary>
    Private Sub FillDGListaFaltasDocente()
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first keeps a reload from appending duplicate rows.
        DGListaFaltasDocente.Clear()

        Dim loader As New FaltasDocenteLoader
        _LFaltasD = loader.LoadFrom(PK_Pessoal, AnoLectivo)

        Dim TempTipoFalta As String
        Dim TempTotalTempos As String
        For Each x In _LFaltasD
            ' Both display values start as the "--" placeholder. For example, a record with
            ' NumeroTempos "0" shows "--" in the periods column, while "3" shows "3".
            TempTotalTempos = "--"
            TempTipoFalta = "--"
            If x.NumeroTempos <> "0" Then
                TempTotalTempos = x.NumeroTempos
            End If
            ' The fourth column shows DataFalta only when TipoFalta is not "--". A record whose
            ' type is still "--" shows "--" there.
            If x.TipoFalta <> "--" Then
                TempTipoFalta = x.DataFalta
            End If
            Dim tempTipoDespacho As String = x.TipoDespacho
            ' This argument order fixes the cell positions used below and in ApagaRegistoFalta: 1
            ' request date, 2 authorisation, 3 absence date, 4 type, 5 weekday, 6 periods, 7
            ' second-absence flag, 8 decision, 9 salary deduction, 10 the literal "...", 11
            ' justification flag.
            DGListaFaltasDocente.Rows.Add(x.DataCriacaoComunicacao, x.DataComunicacao, x.TipoAutorizacao, TempTipoFalta, x.TipoFalta, x.DiaDaSemana, TempTotalTempos, x.SegundaFaltaDoDia, tempTipoDespacho, x.Descontou_Vencimento, "...", x._TemJustifFalta)

            ' The row just added is always the last one, so Count - 1 addresses it.
            With DGListaFaltasDocente.Rows(DGListaFaltasDocente.Rows.Count - 1)

                ' Tooltips carry the longer texts (reason, authorisation notes, decision notes)
                ' that the narrow cells don't show.
                .Cells(1).ToolTipText = x.MotivoFaltaCD
                .Cells(2).ToolTipText = x.ObservacoesAutorizacao
                .Cells(8).ToolTipText = x.ObservacoesDespacho
                .Cells(dgtLog.Name).ToolTipText = "Registo de Criação/Alteração"
                If x._TemJustifFalta Then
                    .Cells(dgtCheckJustificacao.Name).ToolTipText = "Com registo de justificação"
                End If
                ' Colours the decision cell: "Deferido" green, "Indeferido" red, "Rectificar"
                ' orange. Any other value, such as "--", keeps the default colour.
                If x.TipoDespacho = "Deferido" Then
                    .Cells(8).Style.ForeColor = Drawing.Color.Green
                ElseIf x.TipoDespacho = "Indeferido" Then
                    .Cells(8).Style.ForeColor = Drawing.Color.Red
                ElseIf x.TipoDespacho = "Rectificar" Then
                    .Cells(8).Style.ForeColor = Drawing.Color.Orange
                End If
                ' Every handler below casts Tag back with DirectCast, so a row added without a
                ' FaltaDocente tag would break them.
                .Tag = x
            End With
        Next
        DGListaFaltasDocente.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGListaFaltasDocente.AutoResizeRows()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the clicked record's two keys into ReportingHelper, so anything that reads those
    ''' shared values works on the last clicked row. Clicks on the row header (column -1) or the
    ''' column header (row -1) are ignored.
    ''' </summary>
    Private Sub DGListaFaltasDocente_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFaltasDocente.CellClick
        If e.ColumnIndex <> -1 Then
            If e.RowIndex >= 0 Then
                Dim DetalheDaFalta As FaltaDocente = DirectCast(DGListaFaltasDocente.Rows(e.RowIndex).Tag, FaltaDocente)
                ReportingHelper.Reporting_FK_FaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                ReportingHelper.Reporting_FK_ComunicacaoFaltaFuncionario = DetalheDaFalta.idComunicacaoFalta
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks a dialog from the clicked column, the user type and the record's state. The log column
    ''' shows history. The salary column, with full access, opens the deduction marking. Any other
    ''' column branches by user type.
    ''' </summary>
    Private Sub DGListaFaltasDocente_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFaltasDocente.CellDoubleClick
        If e.ColumnIndex <> -1 Then
            If e.RowIndex >= 0 Then
                Dim DetalheDaFalta As FaltaDocente = DirectCast(DGListaFaltasDocente.Rows(e.RowIndex).Tag, FaltaDocente)
                ' Sets the same shared reporting keys as a single click, because a double-click
                ' may reach here without the CellClick values being current.
                ReportingHelper.Reporting_FK_FaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                ReportingHelper.Reporting_FK_ComunicacaoFaltaFuncionario = DetalheDaFalta.idComunicacaoFalta

                Dim Editar_Autorizacao As Boolean = False
                Dim Editar_Eliminar_Despacho As Boolean = False
                ' Editar_Eliminar_Despacho is True for a registered absence (nonzero
                ' idFaltaFuncionario) with no decision date. Editar_Autorizacao is True only for a
                ' communication not yet registered (idFaltaFuncionario 0). They can never both be
                ' True.
                If DetalheDaFalta.idFaltaFuncionario <> 0 And DetalheDaFalta.DataDespacho = "" Then
                    Editar_Eliminar_Despacho = True
                End If
                If DetalheDaFalta.idFaltaFuncionario = 0 Then
                    Editar_Autorizacao = True
                End If

                If e.ColumnIndex = dgtLog.Index Then

                    ' An empty string means there is no history, and then no popup opens.
                    Dim logFalta As String = ServicoFaltas.GetLogFaltaFuncionario(DetalheDaFalta.idComunicacaoFalta, DetalheDaFalta.idFaltaFuncionario)
                    If logFalta <> "" Then
                        Utils.OpenPopupErrosProgressBar(logFalta, "REGISTO DE CRIAÇÃO/ALTERAÇÃO DA FALTA")
                    End If

                ElseIf e.ColumnIndex = dgvVencimento.Index And confp.AcessoTotal Then

                    ' Acts only on a registered absence. It then gathers every row of the grid,
                    ' not just the clicked one, whose Descontou_Vencimento is "--" or "N/A". For
                    ' example, with three rows marked "--", "Sim" and "N/A", the dialog receives
                    ' two records, and with none it doesn't open.
                    If Not DetalheDaFalta.idFaltaFuncionario = 0 Then
                        Dim _lista As New List(Of FaltaDocente)
                        For Each row As DataGridViewRow In DGListaFaltasDocente.Rows
                            Dim faltadocente As FaltaDocente = DirectCast(row.Tag, FaltaDocente)
                            If faltadocente.Descontou_Vencimento = "--" Or faltadocente.Descontou_Vencimento = "N/A" Then _lista.Add(faltadocente)
                        Next
                        If _lista.Count <> 0 Then
                            Dim j As New JMarcarFaltasDescVencimento
                            ' The save button is visible only when the profile allows creating or
                            ' editing.
                            j.CmdGravar.Visible = confp.PCriar OrElse confp.PEditar
                            j.Docente = True
                            j.listaFaltasD = _lista
                            ' A save here can change several rows, so the handler reloads the
                            ' whole grid.
                            AddHandler j.GravouDados, AddressOf FillDGListaFaltasDocente
                            j.PopulateForm()
                            j.ShowDialog()
                        End If
                    End If

                Else

                    ' Executive users get authorisation for unregistered communications, a
                    ' decision dialog for undecided or rectifiable absences, and otherwise the
                    ' full-detail dialog.
                    If UserHelper.TipoUtilizadorProgramaExecutivo Then
                        If Editar_Autorizacao Then
                            Dim jtemp As New JAutorizacaoDocente
                            jtemp.idComunicacaoFalta = DetalheDaFalta.idComunicacaoFalta
                            ' A single authorisation patches only the current row. A save that
                            ' affects more raises GravouDadosGlobal, which reloads the grid
                            ' instead.
                            AddHandler jtemp.GravouDados, AddressOf ActualizaLinhaAutorizacao
                            AddHandler jtemp.GravouDadosGlobal, AddressOf FillDGListaFaltasDocente
                            jtemp.PopulateForm(_LFaltasD, _Processo, _Nome, _PK_Pessoal)
                            jtemp.ShowDialog()
                        ElseIf Editar_Eliminar_Despacho Or DetalheDaFalta.RectificarRegistoFalta Then

                            ' Reached for a registered absence with no decision date, or for one
                            ' flagged for rectification.
                            Dim j As New JDespachoDocente
                            j.idFaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                            AddHandler j.GravouVariasLinha, AddressOf FillDGListaFaltasDocente
                            AddHandler j.GravouLinha, AddressOf ActualizaLinhaDespacho
                            j.PopulateForm()
                            j.ShowDialog()
                        Else
                            ' No handler is attached to this dialog, so the grid is not refreshed
                            ' after it closes.
                            Dim j As New JFaltasCompletaDocente
                            j.idComunicacaoFalta = DetalheDaFalta.idComunicacaoFalta
                            j.idFaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                            j.PopulateForm(confp, PK_Pessoal)
                            j.ShowDialog()
                        End If

                        'DELEGADO ACADÉMICO
                    ElseIf UserHelper.TipoUtilizadorProgramaServicos() OrElse confp.AcessoTotal OrElse confp.PCriar OrElse confp.PApagar OrElse confp.PEditar Then

                        'gestor_v2
                        If UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
                            ' With the manager/supervisor flow on, a record that has a
                            ' communication (idComunicacaoFalta > 0) goes to the V2 windows and
                            ' skips everything below. A record with no communication still reaches
                            ' the older dialogs.
                            If detalheDaFalta.idComunicacaoFalta > 0 Then
                                AbreJanelasGestor_V2(detalheDaFalta)
                                Exit Sub
                            End If
                        End If

                        ' Created before the branch but shown only in the first two cases. The
                        ' third case uses JFaltasCompletaDocente instead.
                        Dim _jregisto As New JRegistoDocente
                        ' For a record flagged for rectification, registration reopens with both
                        ' existing keys, and the save patches the current row.
                        If DetalheDaFalta.RectificarRegistoFalta Then
                            _jregisto.idComunicacaoFalta = DetalheDaFalta.idComunicacaoFalta
                            _jregisto.idFaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                            _jregisto.PK_Pessoal = PK_Pessoal
                            _jregisto.Ano_Lectivo = AnoLectivo
                            AddHandler _jregisto.ActualizouDados, AddressOf ActualizaLinhaRegistoFalta

                            _jregisto.PopulateForm(_LFaltasD, _Processo, _Nome)
                            _jregisto.ShowDialog()
                        ElseIf DetalheDaFalta.idFaltaFuncionario = 0 And DetalheDaFalta.idComunicacaoFalta <> 0 And DetalheDaFalta.DataAutorizacao <> "" Then

                            ' Applies to an authorised but unregistered communication. With
                            ' ConfigAutorizacaoFaltasExecutivo on, an authorisation of "NÃO"
                            ' blocks registration. UCase makes "não" match as well.
                            If UserHelper.ConfigAutorizacaoFaltasExecutivo AndAlso UCase(DetalheDaFalta.TipoAutorizacao) = "NÃO" Then
                                MostraMessageBox("Faltas", "Este registo não foi autorizado.")
                                Exit Sub
                            End If
                            _jregisto.idComunicacaoFalta = DetalheDaFalta.idComunicacaoFalta
                            ' Passes 0 because the branch condition guarantees no absence exists
                            ' yet for this communication.
                            _jregisto.idFaltaFuncionario = 0
                            _jregisto.PK_Pessoal = PK_Pessoal
                            _jregisto.Ano_Lectivo = AnoLectivo
                            AddHandler _jregisto.ActualizouDados, AddressOf ActualizaLinhaRegistoFalta
                            ' The registration can also raise GravouDadosGlobal, which reloads the
                            ' whole grid rather than just this row.
                            AddHandler _jregisto.GravouDadosGlobal, AddressOf FillDGListaFaltasDocente
                            _jregisto.PopulateForm(_LFaltasD, _Processo, _Nome)
                            _jregisto.ShowDialog()
                        Else
                            Dim j As New JFaltasCompletaDocente
                            j.idComunicacaoFalta = DetalheDaFalta.idComunicacaoFalta
                            j.idFaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                            AddHandler j.GravouDados, AddressOf ActualizaLinhaCompleta
                            j.PopulateForm(confp, _PK_Pessoal)
                            j.ShowDialog()
                        End If
                        'DOCENTE
                    ElseIf UserHelper.TipoUtilizadorProgramaProfessor Or UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente Then
                        ' Under the manager/supervisor flow, teachers and non-teaching auxiliaries
                        ' always go to the docente V2 windows, whatever the record's state.
                        If UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
                            AbreJanelasDocente_V2(detalheDaFalta)
                            Exit Sub
                        End If

                        ' Outside that flow, these users get the full-detail dialog, and a save
                        ' patches the current row.
                        Dim tempJRegistoDocente As New JFaltasCompletaDocente
                        tempJRegistoDocente.idComunicacaoFalta = DetalheDaFalta.idComunicacaoFalta
                        tempJRegistoDocente.idFaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                        AddHandler tempJRegistoDocente.GravouDados, AddressOf ActualizaLinhaCompleta

                        tempJRegistoDocente.PopulateForm(confp, _PK_Pessoal)
                        tempJRegistoDocente.ShowDialog()
                    Else
                        ' For any other user type, double-click opens the detail only when the
                        ' record already has a decision date or the user is an administrator.
                        ' Otherwise nothing happens.
                        If DetalheDaFalta.DataDespacho <> "" Or UserHelper.TipoUtilizadorProgramaAdministrador Then
                            Dim j As New JFaltasCompletaDocente
                            j.idComunicacaoFalta = DetalheDaFalta.idComunicacaoFalta
                            j.idFaltaFuncionario = DetalheDaFalta.idFaltaFuncionario
                            AddHandler j.GravouDados, AddressOf ActualizaLinhaCompleta
                            j.PopulateForm(confp, _PK_Pessoal)
                            j.ShowDialog()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fetches the communication DTO, then chooses a window. A registered absence opens the
    ''' decision window for that absence. An authorised record, either via detalhe.Autoriza or
    ''' Autorizacao_Falta "A", opens the decision window if Despacho_Falta is "I" or "R", and the
    ''' analysis window otherwise. An unauthorised record reopens the communication window.
    ''' </summary>
    Private Sub AbreJanelasDocente_V2(detalhe As FaltaDocente)

        Dim serv = New InovarServices.Pessoal.FaltasServiceNew
        Dim det As DALDTOs.DTOComunicacaoFaltas = serv.GetComunicacaoFalta(detalhe.idComunicacaoFalta, PK_Pessoal)
        ' Select Case on a Boolean works as an If/Else, with Case True for a registered absence.
        Select Case detalhe.idFaltaFuncionario > 0
            Case True
                Dim janela As New JDespachoFalta_V2
                AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                janela.Text = "DETALHE DO REGISTO DA FALTA"

                janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, True, detalhe.idFaltaFuncionario)
                janela.ShowDialog()

            Case Else
                ' Or evaluates both sides, so det must be non-Nothing even when detalhe.Autoriza
                ' is True.
                Select Case detalhe.Autoriza Or det.Autorizacao_Falta = "A"
                    Case True
                        Select Case det.Despacho_Falta = "I" Or det.Despacho_Falta = "R"
                            Case True
                                Dim janela As New JDespachoFalta_V2
                                AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                                janela.Text = "DETALHE DO REGISTO DA FALTA"
                                ' Passes 0 as the absence key, because no absence is registered
                                ' for this communication.
                                janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, True, 0)
                                janela.ShowDialog()

                            Case Else
                                Dim janela As New JAnaliseFaltaGestor
                                AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                                janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, True)
                                janela.ShowDialog()

                        End Select
                    Case Else
                        Dim janela As New JComunicacao_V2
                        ' The manager's email is fetched to pre-fill the communication window,
                        ' which receives this record's communication key where btNovaComunicacao
                        ' passes 0.
                        Dim email As String = (New InovarServices.Pessoal.PessoalService).GetEmailFuncionario(_FKPessoalGestor, True)
                        AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                        janela.PopulateForm(True, detalhe.idComunicacaoFalta, PK_Pessoal, _FKPessoalGestor, email, AnoLectivo, False)
                        janela.ShowDialog()


                End Select

        End Select


    End Sub
    ''' <summary>
    ''' Follows the same pattern as the docente version with three differences. Authorisation is
    ''' judged from the DTO alone. An authorised but undecided record opens the decision window only
    ''' when CheckUtilizadoresPodeDespacharFaltas allows it. For an unauthorised record, the
    ''' analysis window's last argument depends on whether the manager is the current user.
    ''' </summary>
    Private Sub AbreJanelasGestor_V2(detalhe As FaltaDocente)

        Dim serv = New InovarServices.Pessoal.FaltasServiceNew
        Dim det As DALDTOs.DTOComunicacaoFaltas = serv.GetComunicacaoFalta(detalhe.idComunicacaoFalta, PK_Pessoal)


        Select Case detalhe.idFaltaFuncionario > 0
            Case True
                ' This window has no GravouDados handler attached, so the grid does not reload
                ' after it closes.
                Dim janela As New JDespachoFalta_V2
                janela.Text = "DETALHE DO REGISTO DA FALTA"
                janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, True, detalhe.idFaltaFuncionario)
                janela.ShowDialog()

            Case Else
                Select Case det.Autorizacao_Falta = "A"
                    Case True
                        Select Case det.Despacho_Falta = "I" OrElse det.Despacho_Falta = "R"
                            Case True
                                Dim janela As New JDespachoFalta_V2
                                AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                                janela.Text = "DETALHE DO REGISTO DA FALTA"
                                janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, True, 0)
                                janela.ShowDialog()

                            Case Else
                                ' The permission is checked per school and per logged-in user each
                                ' time this branch runs.
                                Dim perm As Boolean = (New InovarServices.Pessoal.ConfiguracoesService).CheckUtilizadoresPodeDespacharFaltas(UserHelper.IDDaEscola, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
                                If perm Then
                                    Dim janela As New JDespachoFalta_V2
                                    AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                                    ' Passes False as the seventh argument here, where every other
                                    ' V2 call in this file passes True.
                                    janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, False, 0)
                                    janela.ShowDialog()
                                Else
                                    Dim janela As New JAnaliseFaltaGestor
                                    AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                                    janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, True)
                                    janela.ShowDialog()

                                End If

                        End Select
                    Case Else
                        Dim janela As New JAnaliseFaltaGestor
                        AddHandler janela.GravouDados, AddressOf FillDGListaFaltasDocente
                        ' Example: if _FKPessoalGestor equals the logged-in user's staff key, the
                        ' last argument is False. For any other manager key, including 0, it is
                        ' True.
                        janela.PopulateForm(True, detalhe.idComunicacaoFalta, det, PK_Pessoal, _FKPessoalGestor, AnoLectivo, Not _FKPessoalGestor = UserHelper.TipoIDUtilizadorProgramaPKPessoal)
                        janela.ShowDialog()

                End Select

        End Select


    End Sub
    ''' <summary>
    ''' Under the manager/supervisor flow, a new communication needs a manager and a non-blank
    ''' manager email, and it opens the V2 window. Otherwise the older communication dialog is used.
    ''' </summary>
    Private Sub btNovaComunicacao_Click(sender As Object, e As EventArgs) Handles btNovaComunicacao.Click
        If UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then


            If _FKPessoalGestor = 0 Then
                MyMsg.W("Não tem gestor atribuido." & vbNewLine & "Não é possivel comunicar faltas")
                Exit Sub
            End If
            Dim email As String = (New InovarServices.Pessoal.PessoalService).GetEmailFuncionario(_FKPessoalGestor, True)
            ' Trim makes an email made only of spaces count as missing.
            If Trim(email) = "" Then
                MyMsg.W("O(A) seu/sua gestor(a) não têm email associado." & vbNewLine & "Não é possivel comunicar faltas")
                Exit Sub
            End If
            Dim j As New JComunicacao_V2
            AddHandler j.GravouDados, AddressOf FillDGListaFaltasDocente
            ' The year is the first four characters of UserHelper.AnoLectivoTexto passed through
            ' CInt, so that text must start with four digits. This path does not use the inherited
            ' AnoLectivo.
            j.PopulateForm(True, 0, _PK_Pessoal, _FKPessoalGestor, email, CInt(Microsoft.VisualBasic.Left(UserHelper.AnoLectivoTexto, 4)), False)

            j.ShowDialog()
            Exit Sub
        End If
        ' The older dialog receives 0 as the communication key, plus the tab's school year and
        ' staff key, and a save reloads the grid.
        Dim j_ As New JComunicacaoDocente
        j_.PK_ComunicacaoFalta = 0
        j_.Ano_Lectivo = AnoLectivo
        j_.PK_Pessoal = PK_Pessoal
        AddHandler j_.GravouDados, AddressOf FillDGListaFaltasDocente
        j_.PopulateForm(False)
        j_.ShowDialog()
    End Sub

    ''' <summary>
    ''' Registers an absence with no communication: key 0 and no record list, and a save reloads the
    ''' grid.
    ''' </summary>
    Private Sub btNovaFalta_Click(sender As Object, e As EventArgs) Handles btNovaFalta.Click
        Dim j As New JRegistoDocente
        j.idComunicacaoFalta = 0
        j.PK_Pessoal = PK_Pessoal
        j.Ano_Lectivo = AnoLectivo
        AddHandler j.GravouDados, AddressOf FillDGListaFaltasDocente
        j.PopulateForm(Nothing, _Processo, _Nome)
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the selected communication after confirmation. Non-administrators may do so only
    ''' while the stored authorisation is "P".
    ''' </summary>
    Private Sub btApagarComunicacao_Click(sender As Object, e As EventArgs) Handles btApagarComunicacao.Click
        If DGListaFaltasDocente.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Apagar Comunicação Falta", "Não seleccionou a Comunicação que pretende apagar.")
        Else
            Dim DetalheDaFalta As FaltaDocente = DirectCast(DGListaFaltasDocente.CurrentRow.Tag, FaltaDocente)
            ' Reads the authorisation from a freshly loaded ComunicacaoFalta rather than from the
            ' grid copy, so the check uses the current stored state.
            Dim CF As New InovarDal.DALPESSOAL.ComunicacaoFalta(DetalheDaFalta.idComunicacaoFalta)
            If CF.Autorizacao <> "P" And UserHelper.TipoUtilizadorProgramaAdministrador = False Then
                Utils.MostraMessageBox("Apagar Comunicação Falta", "Não pode apagar esta comunicação.")
            Else
                Dim MyYesOrNoMessageBox As New MyYesOrNoMessageBox
                MyYesOrNoMessageBox.TituloMensagem = "Apagar Comunicação Falta"
                MyYesOrNoMessageBox.ConteudoMensagem = "Apagar a Comunicação seleccionada?"
                ' The delete itself runs in ApagaComunicacao only if Yes is clicked.
                AddHandler MyYesOrNoMessageBox.BotaoSimClicked, AddressOf ApagaComunicacao
                MyYesOrNoMessageBox.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads CurrentRow again, so it relies on the selection not changing while the confirmation
    ''' dialog is open. It reloads the grid afterwards because the row is gone.
    ''' </summary>
    Private Sub ApagaComunicacao()
        Dim DetalheDaFalta As FaltaDocente = DirectCast(DGListaFaltasDocente.CurrentRow.Tag, FaltaDocente)
        ServicoFaltas.ApagaComunicacaoFalta(DetalheDaFalta.idComunicacaoFalta, UserHelper.LogUtilizadorIP)
        FillDGListaFaltasDocente()
    End Sub

    ''' <summary>
    ''' Handler for JAutorizacaoDocente.GravouDados. It patches whichever row is current, which is
    ''' the double-clicked one while the modal dialog is open. The authorisation type, not the date,
    ''' is written into the dgtDataAutorizacao cell.
    ''' </summary>
    Private Sub ActualizaLinhaAutorizacao(TipoAutorizacao As String, DataAutorizacao As String)
        Dim _row = DGListaFaltasDocente.CurrentRow
        Dim DetalheDaFalta As FaltaDocente = DirectCast(_row.Tag, FaltaDocente)
        DetalheDaFalta.DataAutorizacao = DataAutorizacao
        DetalheDaFalta.TipoAutorizacao = TipoAutorizacao
        DGListaFaltasDocente.CurrentRow.Cells("dgtDataAutorizacao").Value = TipoAutorizacao
        _row.Tag = DetalheDaFalta
    End Sub

    ''' <summary>
    ''' Handler for JRegistoDocente.ActualizouDados. It stores the new absence key and type and
    ''' resets the decision to "--" with an empty date, so the record counts as undecided again.
    ''' </summary>
    Private Sub ActualizaLinhaRegistoFalta(IDFaltaFuncionario As Integer, Falta As String)
        Dim _row = DGListaFaltasDocente.CurrentRow
        Dim DetalheDaFalta As FaltaDocente = DirectCast(_row.Tag, FaltaDocente)
        DetalheDaFalta.TipoFalta = Falta
        DetalheDaFalta.idFaltaFuncionario = IDFaltaFuncionario
        DetalheDaFalta.TipoDespacho = "--"
        DetalheDaFalta.DataDespacho = ""
        DGListaFaltasDocente.CurrentRow.Cells("dgtTipo").Value = Falta
        DGListaFaltasDocente.CurrentRow.Cells("dgtDataDespacho").Value = "--"
        _row.Tag = DetalheDaFalta
    End Sub

    ''' <summary>
    ''' Handler for JDespachoDocente.GravouLinha. It records today's short date string as the
    ''' decision date, which makes DataDespacho non-empty, so later double-clicks no longer set
    ''' Editar_Eliminar_Despacho and services users can't delete it.
    ''' </summary>
    Private Sub ActualizaLinhaDespacho(TipoDespacho As String)
        Dim _row = DGListaFaltasDocente.CurrentRow
        Dim DetalheDaFalta As FaltaDocente = DirectCast(_row.Tag, FaltaDocente)
        DetalheDaFalta.DataDespacho = Date.Now.ToShortDateString
        DetalheDaFalta.TipoDespacho = TipoDespacho
        DGListaFaltasDocente.CurrentRow.Cells("dgtDataDespacho").Value = TipoDespacho
        _row.Tag = DetalheDaFalta
    End Sub

    ''' <summary>
    ''' Handler for the full-detail dialog. An empty TipoDespacho leaves the record undecided ("--"
    ''' with no date). A non-empty one stamps today's date. Tempos "0" is shown as "--", the same
    ''' rule FillDGListaFaltasDocente uses.
    ''' </summary>
    Private Sub ActualizaLinhaCompleta(TipoAutorizacao As String, DataAutorizacao As String, IDFaltaFuncionario As Integer, Tempos As String, Falta As String, TipoDespacho As String)
        Dim _row = DGListaFaltasDocente.CurrentRow
        Dim DetalheDaFalta As FaltaDocente = DirectCast(_row.Tag, FaltaDocente)
        DetalheDaFalta.DataAutorizacao = DataAutorizacao
        DetalheDaFalta.TipoAutorizacao = TipoAutorizacao
        DetalheDaFalta.TipoFalta = Falta
        DetalheDaFalta.idFaltaFuncionario = IDFaltaFuncionario
        DetalheDaFalta.TipoDespacho = "--"
        DetalheDaFalta.DataDespacho = ""
        If TipoDespacho <> "" Then
            DetalheDaFalta.DataDespacho = Date.Now.ToShortDateString
            DetalheDaFalta.TipoDespacho = TipoDespacho
        End If
        If Tempos = "0" Then
            DetalheDaFalta.NumeroTempos = "--"
            DGListaFaltasDocente.CurrentRow.Cells("dgtTempos").Value = "--"
        Else
            DetalheDaFalta.NumeroTempos = Tempos
            DGListaFaltasDocente.CurrentRow.Cells("dgtTempos").Value = Tempos
        End If
        DGListaFaltasDocente.CurrentRow.Cells("dgtDataAutorizacao").Value = TipoAutorizacao
        DGListaFaltasDocente.CurrentRow.Cells("dgtTipo").Value = Falta

        DGListaFaltasDocente.CurrentRow.Cells("dgtDataDespacho").Value = "--"
        If TipoDespacho <> "" Then
            DGListaFaltasDocente.CurrentRow.Cells("dgtDataDespacho").Value = TipoDespacho
        End If
        _row.Tag = DetalheDaFalta
    End Sub

    ''' <summary>
    ''' With several rows selected, a single confirmation hands off to ApagaFaltasAVulso. A single
    ''' row goes through individual checks and a confirmation, and then ApagaRegistoFalta.
    ''' </summary>
    Private Sub btApagarFalta_Click(sender As Object, e As EventArgs) Handles btApagarFalta.Click
        If DGListaFaltasDocente.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende eliminar.")
        Else
            If DGListaFaltasDocente.SelectedRows.Count > 1 Then
                Dim MyYesOrNoMessageBox As New MyYesOrNoMessageBox
                MyYesOrNoMessageBox.TituloMensagem = "Apagar Registo Falta"
                MyYesOrNoMessageBox.ConteudoMensagem = "Apagar Faltas selecionadas?"
                AddHandler MyYesOrNoMessageBox.BotaoSimClicked, AddressOf ApagaFaltasAVulso
                MyYesOrNoMessageBox.ShowDialog()
            Else
                Dim DetalheDaFalta As FaltaDocente = DirectCast(DGListaFaltasDocente.CurrentRow.Tag, FaltaDocente)
                ' A row that is only a communication has no absence to delete.
                If DetalheDaFalta.idFaltaFuncionario = 0 Then
                    Utils.MostraMessageBox("Apagar Registo", "Esta comunicação ainda não foi registada.")
                ElseIf UserHelper.TipoUtilizadorProgramaServicos = True And DetalheDaFalta.DataDespacho <> "" Then
                    Utils.MostraMessageBox("Apagar Registo", "Não pode apagar uma falta já despachada.")
                Else
                    Dim UTILFaltasService As New InovarServices.Pessoal.UtilVencimentosFaltasService

                    Dim ServicoPes As New InovarServices.Pessoal.PessoalServiceNew


                    ' An absence tied to a salary needs either administrator rights or
                    ' CheckUtilizadorComPermissaoApagarFaltasComVenc, and it gets a stronger
                    ' warning. Without either, deletion is refused.
                    If UTILFaltasService.VerificaFaltaAssociadaVencimento(DetalheDaFalta.idFaltaFuncionario) Then
                        If UserHelper.TipoUtilizadorProgramaAdministrador OrElse ServicoPes.CheckUtilizadorComPermissaoApagarFaltasComVenc(UserHelper.TipoIDUtilizadorProgramaPKPessoal, UserHelper.TipoIDUtilizadorProgramaPKUtilizador) Then

                            Dim TextoMensagem As String = "Atenção! Esta falta já está associada a um vencimento." & vbCrLf & vbCrLf & " - Pretende mesmo apagar a falta?"
                            Dim MyYesOrNoMessageBox As New MyYesOrNoMessageBox
                            MyYesOrNoMessageBox.TituloMensagem = "Apagar Registo Falta"
                            MyYesOrNoMessageBox.ConteudoMensagem = TextoMensagem
                            AddHandler MyYesOrNoMessageBox.BotaoSimClicked, AddressOf ApagaRegistoFalta
                            MyYesOrNoMessageBox.ShowDialog()
                        Else

                            Utils.MostraMessageBox("Apagar Registo", "Esta falta já está associada a um vencimento, não é possível apagar.")

                        End If
                    Else
                        Dim MyYesOrNoMessageBox As New MyYesOrNoMessageBox
                        MyYesOrNoMessageBox.TituloMensagem = "Apagar Registo Falta"
                        MyYesOrNoMessageBox.ConteudoMensagem = "Apagar o Registo seleccionado?"
                        AddHandler MyYesOrNoMessageBox.BotaoSimClicked, AddressOf ApagaRegistoFalta
                        MyYesOrNoMessageBox.ShowDialog()
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Deletes the current row's absence. For a registered absence it also writes a monthly-note
    ''' log entry describing the row. It then either clears the absence cells, keeping the row as a
    ''' communication, or removes the row when there is no communication behind it.
    ''' </summary>
    Private Sub ApagaRegistoFalta()
        Me.Cursor = Cursors.WaitCursor
        Dim _row = DGListaFaltasDocente.CurrentRow
        Dim DetalheDaFalta As FaltaDocente = DirectCast(_row.Tag, FaltaDocente)
        Dim LinhaPermaneceNaDGFaltas As Boolean = False
        ServicoFaltas.ApagaFaltaFuncionario(PK_Pessoal, DetalheDaFalta.idFaltaFuncionario, UserHelper.LogUtilizadorIP)
        If DetalheDaFalta.idFaltaFuncionario > 0 Then
            Dim TempTotalTempos As String = "--"
            Dim TempTipoFalta As String = "--"
            If DetalheDaFalta.NumeroTempos <> "0" Then
                TempTotalTempos = DetalheDaFalta.NumeroTempos
            End If
            If DetalheDaFalta.TipoFalta <> "--" Then
                TempTipoFalta = DetalheDaFalta.DataFalta
            End If

            ' The log text applies the same "--" placeholders as the grid, so it reads like the
            ' row that disappeared.
            Dim dtpreview As String = String.Format("Linha apagada: Data com. {0}, pedido: {1}, autorização; {2}, falta: {3}, tipo: {4}, dia: {5}, tempos: {6}, venc. {7}", DetalheDaFalta.DataCriacaoComunicacao, DetalheDaFalta.DataComunicacao, DetalheDaFalta.TipoAutorizacao, TempTipoFalta, DetalheDaFalta.TipoFalta, DetalheDaFalta.DiaDaSemana, TempTotalTempos, DetalheDaFalta.Descontou_Vencimento)
            Dim nmodto As New InovarServices.DALDTOsPESSOAL.DTONotasMensais(0, PK_Pessoal, _Nome, _Processo.ToString, "Pessoal", dtpreview, 0, UserHelper.VencimentosMesActivo, Nothing, InovarServices.DALDTOsPESSOAL.DTONotasMensais.Tipo.Log, True)
            Dim nmser As New InovarServices.Pessoal.NotasMensaisService
            ' The note is saved under the school, the session's active civil year and the active
            ' salary month, tagged as a log entry.
            nmser.SaveNotaMensal(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao, nmodto, UserHelper.LogUtilizadorIP)

        End If

        If DetalheDaFalta.idComunicacaoFalta <> 0 Then

            ' The record and cells 3, 4, 6, 7 and 8 are reset to the values an unregistered
            ' communication shows, so the row matches what a reload would display for it.
            DetalheDaFalta.DataFalta = "--"
            DetalheDaFalta.TipoFalta = "--"
            DetalheDaFalta.NumeroTempos = "0"
            DetalheDaFalta.SegundaFaltaDoDia = False
            DetalheDaFalta.DataDespacho = ""
            DetalheDaFalta.TipoDespacho = "--"
            _row.Cells(3).Value = "--"
            _row.Cells(4).Value = "--"
            _row.Cells(6).Value = "--"
            _row.Cells(7).Value = False
            _row.Cells(8).Value = "--"
            _row.Tag = DetalheDaFalta

            If LinhaPermaneceNaDGFaltas = True Then
                DGListaFaltasDocente.Rows.Remove(_row)
            End If

        Else
            ' An absence registered without a communication has nothing left to show, so its row
            ' is removed.
            DGListaFaltasDocente.Rows.Remove(_row)
        End If
        DGListaFaltasDocente.Update()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Deletes every selected registered absence and silently skips rows that fail a check. Unlike
    ''' the single-row path, the per-user salary permission is not consulted: only administrators
    ''' can delete salary-linked absences here. No log notes are written.
    ''' </summary>
    Private Sub ApagaFaltasAVulso()

        Dim UTILFaltasService As New InovarServices.Pessoal.UtilVencimentosFaltasService

        Me.Cursor = Cursors.WaitCursor
        For Each _row As DataGridViewRow In DGListaFaltasDocente.SelectedRows
            Dim DetalheDaFalta As FaltaDocente = DirectCast(_row.Tag, FaltaDocente)

            If DetalheDaFalta.idFaltaFuncionario <> 0 Then

                If UserHelper.TipoUtilizadorProgramaServicos = True And DetalheDaFalta.DataDespacho <> "" Then
                    ' Jumps to the label just before Next, so this row is skipped and the loop
                    ' continues.
                    GoTo Proximo
                End If


                ' OrElse skips the salary lookup for administrators.
                If UserHelper.TipoUtilizadorProgramaAdministrador OrElse Not UTILFaltasService.VerificaFaltaAssociadaVencimento(DetalheDaFalta.idFaltaFuncionario) Then
                    ServicoFaltas.ApagaFaltaFuncionario(PK_Pessoal, DetalheDaFalta.idFaltaFuncionario, UserHelper.LogUtilizadorIP)

                End If
            End If
Proximo:
        Next
        ' Reloads at the end, since any number of rows may have been deleted or skipped.
        FillDGListaFaltasDocente()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Inovar users get a profile built in code. All others get the profile entry matching Grupo
    ''' and NomeDescritivo, and their button visibility is then set by user type.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then


            ' Built from fixed arguments instead of the profile list. This branch only adjusts the
            ' communication buttons, so the other buttons keep the visibility set in the designer.
            confp = New InovarServices.DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
            ' Both communication buttons stay hidden unless at least one of the two configuration
            ' flags is on. The same rule is applied to other users further down.
            If Not UserHelper.ConfigAutorizacaoFaltasExecutivo And Not UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
                btApagarComunicacao.Visible = False
                btNovaComunicacao.Visible = False
            End If
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            ' Select Case True takes the first matching case, so an administrator who also matches
            ' services or executive gets the administrator layout.
            Select Case True
                Case UserHelper.TipoUtilizadorProgramaAdministrador
                    btApagarComunicacao.Visible = True
                    btNovaComunicacao.Visible = False
                    btApagarFalta.Visible = True
                    btNovaFalta.Visible = True


                Case UserHelper.TipoUtilizadorProgramaServicos
                    btApagarComunicacao.Visible = False
                    btNovaComunicacao.Visible = True
                    btApagarFalta.Visible = True
                    btNovaFalta.Visible = True


                Case UserHelper.TipoUtilizadorProgramaExecutivo
                    btApagarComunicacao.Visible = False
                    btNovaComunicacao.Visible = False
                    btApagarFalta.Visible = False
                    btNovaFalta.Visible = False


                Case Else
                    ' Teachers and non-teaching auxiliaries get the communication buttons but
                    ' never the absence buttons. Other users get the absence buttons from PApagar
                    ' and PCriar.
                    btApagarComunicacao.Visible = UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente
                    btNovaComunicacao.Visible = UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente

                    If (Not UserHelper.TipoUtilizadorProgramaProfessor And Not UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente) Then
                        btApagarFalta.Visible = confp.PApagar
                        btNovaFalta.Visible = confp.PCriar
                    Else
                        btApagarFalta.Visible = False
                        btNovaFalta.Visible = False
                    End If

            End Select

            ' Runs after the type-based layout and overrides it. For example, a teacher loses both
            ' communication buttons when neither flag is on.
            If Not UserHelper.ConfigAutorizacaoFaltasExecutivo And Not UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
                btApagarComunicacao.Visible = False
                btNovaComunicacao.Visible = False

            End If

            ' Hides the deleted-absences list from auxiliaries, read-only users and teachers.
            If UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente Or UserHelper.TipoUtilizadorProgramaConsulta _
                     Or UserHelper.TipoUtilizadorProgramaProfessor Then
                btFaltasApagadas.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the absence summary for the current staff member, with no refresh afterwards.
    ''' </summary>
    Private Sub btResumoFaltas_Click(sender As Object, e As EventArgs) Handles btResumoFaltas.Click
        Dim j As New JResumoFaltas
        j.PopulateForm(True, PK_Pessoal)
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the list of deleted absences for the current staff member, with no refresh afterwards.
    ''' </summary>
    Private Sub btFaltasApagadas_Click(sender As Object, e As EventArgs) Handles btFaltasApagadas.Click
        Dim j As New JFaltasApagadas
        j.PopulateForm(PK_Pessoal)
        j.ShowDialog()
    End Sub
End Class
