' Lists the staff for the active salary year and month on the allowances screen. Each row is
' coloured by whether that person's salary has been processed, and PessoalSelecionadoChanged is
' raised with the staff key whenever someone is picked by click, search or automatic processing.
' PopulateForm loads access rights, fills the grid and decides whether the month is locked.
' FillDGListaPessoal refetches from the services, and the checkboxes, search box and
' automatic-processing dialog all route back through it or through SeleccionaPessoal.
' ListaVencProc and ListaRowsDaGrid are rebuilt on each fill and shared by the colouring, the
' not-processed filter and the read-only click check.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Public Class ListaPessoalAbonos
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Public Event PessoalSelecionadoChanged(ByVal IDFuncionario As Integer)

    ''' <summary>
    ''' Set True while PopulateForm runs so the checkbox and search handlers do nothing during
    ''' initial setup.
    ''' </summary>
    Private Inicio As Boolean
    ''' <summary>
    ''' Once True it stays True: PopulateForm only asks the service about the lock while it is
    ''' False, and a later run never resets it.
    ''' </summary>
    Private AnoMesBloqueado As Boolean
    ''' <summary>
    ''' Keys of staff whose salary is already processed for the active year and month, refreshed by
    ''' every FillDGListaPessoal; it drives the row colour and the read-only click check.
    ''' </summary>
    Private ListaVencProc As List(Of Integer) = New List(Of Integer)
    ''' <summary>
    ''' Default access entry with editing allowed, used until DefineAcesso replaces it with the
    ''' user's real profile.
    ''' </summary>
    Private confp As InovarServices.DALDTOs.configuracaodeAcesso = New InovarServices.DALDTOs.configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")
    ''' <summary>
    ''' Every row added by the last fill, kept so the not-processed filter can rebuild the grid from
    ''' the full set without refetching.
    ''' </summary>
    Private ListaRowsDaGrid As List(Of DataGridViewRow) = New List(Of DataGridViewRow)

    Private ServicoPessoal As InovarServices.Pessoal.PessoalService = New InovarServices.Pessoal.PessoalService()
    Private ServicoUtilVenc As InovarServices.Pessoal.UtilVencimentosService = New InovarServices.Pessoal.UtilVencimentosService()

    Private _ldRetroativosSet2014 As List(Of InovarServices.Pessoal.DTOPessoalAuxiliosVencimentoSet2014) = New List(Of InovarServices.Pessoal.DTOPessoalAuxiliosVencimentoSet2014)
    Private _ldCorrecaoIRSSetOut2024 As List(Of InovarServices.Pessoal.DTOPessoalCorrIRSSetOut2024) = New List(Of InovarServices.Pessoal.DTOPessoalCorrIRSSetOut2024)
    ''' <summary>
    ''' Carries exception text from the background calculation to the display step that runs after
    ''' it; empty means success.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Abonos"
        End Get
    End Property

    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor
        Inicio = True
        DefineAcesso()
        _ldRetroativosSet2014.Clear()
        FillDGListaPessoal()
        If AnoMesBloqueado = False Then
            Dim AnoActivo As Integer = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
            Dim MesActivo As Integer = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
            AnoMesBloqueado = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, AnoActivo, MesActivo)
            btSetembro.Visible = (AnoActivo = 2014 AndAlso MesActivo = 10)
        End If

        Dim appServiceOct2024 = New InovarServices.Pessoal.AuxiliosServiceNew()
        ' The button shows only inside a fixed calendar window written here, only for base Inovar
        ' users, and only when the service reports salaries needing the IRS correction.
        btSetembro.Visible = (Now.Date >= New DateTime(2024, 11, 25).Date) And (Now.Date <= New DateTime(2024, 12, 7).Date) AndAlso
                                UserHelper.TipoUtilizadorProgramaInovar_Base AndAlso
                                appServiceOct2024.CheckVencimentosParaIRSRetroSetOut2024()

        ' Consultation users always get a locked month. Non-admin, non-Inovar users are locked
        ' when the school uses process management but not for salaries and they are not its salary
        ' manager; those users also see the not-processed checkbox.
        If UserHelper.TipoUtilizadorProgramaConsulta = True Then
            AnoMesBloqueado = True
        ElseIf UserHelper.TipoUtilizadorProgramaAdministrador = False And UserHelper.TipoUtilizadorProgramaInovar = False Then
            'Utilizadores não Admin  apenas vencimentos na escola
            If (UserHelper.EscolaUsaGestaoProcessos = True AndAlso UserHelper.EscolaUsaGestaoProcessosVenc = False AndAlso UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal) Then
                AnoMesBloqueado = True
                Me.chkNaoProcessados.Visible = True
            End If
        End If

        ' Automatic processing is offered only on an unlocked month to users whose profile allows
        ' editing.
        btnVencAutomaticos.Visible = Not AnoMesBloqueado AndAlso confp.PEditar
        Inicio = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from ListaRowsDaGrid, keeping only rows marked red by FillDGListaPessoal
    ''' when the not-processed box is ticked. Otherwise it keeps every row, reusing the same list.
    ''' </summary>
    Private Sub AplicaFiltroNaoProcessado()
        Cursor = Cursors.WaitCursor
        Dim ListaRowsAMostrar As List(Of DataGridViewRow) = New List(Of DataGridViewRow)
        If chkNaoProcessados.Checked Then
            For Each row As DataGridViewRow In ListaRowsDaGrid
                If row.DefaultCellStyle.ForeColor = Color.Red Then
                    ListaRowsAMostrar.Add(row)
                End If
            Next
        Else
            ListaRowsAMostrar = ListaRowsDaGrid
        End If

        Me.DGListaPessoal.Clear()
        For indx As Integer = 0 To ListaRowsAMostrar.Count - 1
            Me.DGListaPessoal.Rows.Add(ListaRowsAMostrar(indx))
        Next
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the grid and the cached rows, asks the services for the staff list matching the
    ''' user's rights and the checkboxes, then adds one row per person with the DTO in its Tag. Rows
    ''' are coloured from ListaVencProc.
    ''' </summary>
    Public Sub FillDGListaPessoal()
        Cursor = Cursors.WaitCursor
        Me.DGListaPessoal.Clear()
        ListaRowsDaGrid.Clear()

        Dim AnoMes As Integer = 0
        Dim docente As Boolean = True
        Dim daLista As List(Of InovarServices.DALDTOs.DTOListaPessoal) = New List(Of InovarServices.DALDTOs.DTOListaPessoal)
        Me.Label1.Visible = True
        Me.TxtNumeroProcesso.Visible = True

        ' With no active year or month there is nothing to query; the grid stays empty after the
        ' Clear above.
        If UserHelper.VencimentosAnoActivo = 0 Or UserHelper.VencimentosMesActivo = 0 Then
            Cursor = Cursors.Default
            Utils.MostraMessageBox("Vencimentos", "Ainda não configurou o Ano/Mês ativo para vencimentos")
            Exit Sub
        End If

        ' docente is always True, so AnoMes becomes 1 when chkPD is ticked, 2 when only chkPND is
        ' ticked, and stays 0 when neither is.
        If docente = chkPD.Checked Then
            AnoMes = 1
        ElseIf docente = chkPND.Checked Then
            AnoMes = 2
        End If

        ListaVencProc = ServicoUtilVenc.DaListaFuncionariosComVencimentoProcessado(UserHelper.IDDaEscola, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo)

        'Utilizadores não Admin  apenas vencimentos na escola
        If UserHelper.TipoUtilizadorProgramaAdministrador = False And UserHelper.TipoUtilizadorProgramaInovar = False Then
            If UserHelper.EscolaUsaGestaoProcessos = True Then
                If UserHelper.EscolaUsaGestaoProcessosVenc = True Then
                    daLista = ServicoPessoal.DaListaPessoalParaAdministrativo_Vencimentos(Not Me.chkInativo.Checked, UserHelper.TipoIDUtilizadorProgramaPKPessoal, AnoMes, True)
                Else
                    If UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                        daLista = ServicoPessoal.DaListaPessoal_Vencimentos(Not Me.chkInativo.Checked, AnoMes, ListaVencProc, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo)
                    Else
                        If chkNaoProcessados.Checked = True Then
                            daLista = ServicoPessoal.DaListaPessoal_Vencimentos(Not Me.chkInativo.Checked, AnoMes, ListaVencProc, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo)
                        Else
                            daLista = ServicoPessoal.DaListaPessoalParaAdministrativo_Vencimentos(Not Me.chkInativo.Checked, UserHelper.TipoIDUtilizadorProgramaPKPessoal, AnoMes, False)
                        End If
                    End If
                End If
            Else
                daLista = ServicoPessoal.DaListaPessoal_Vencimentos(Not Me.chkInativo.Checked, AnoMes, ListaVencProc, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo)
            End If
        Else
            daLista = ServicoPessoal.DaListaPessoal_Vencimentos(Not Me.chkInativo.Checked, AnoMes, ListaVencProc, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo)
        End If

        ' The same list is handed to the reporting helper so reports match what the grid shows.
        ReportingHelper.Reporting_ListaPKPessoal_MenuVencAbonos = daLista

        For Each documento As InovarServices.DALDTOs.DTOListaPessoal In daLista
            Me.DGListaPessoal.Rows.Add(documento.NumProcesso, documento.Nome, documento.Docente)
            Me.DGListaPessoal.LastRow.Tag = documento
            ' Processed staff are drawn in a fixed non-red colour. Unprocessed ones turn red only
            ' when inactive staff are hidden, and red is the only marker the not-processed filter
            ' looks for.
            If ListaVencProc.Contains(documento.PK_Pessoal) Then
                Me.DGListaPessoal.LastRow.DefaultCellStyle.ForeColor = Color.FromArgb(120, 173, 95)
            ElseIf Me.chkInativo.Checked = False Then
                Me.DGListaPessoal.LastRow.DefaultCellStyle.ForeColor = Color.Red
            End If
            ListaRowsDaGrid.Add(Me.DGListaPessoal.LastRow)

        Next
        ' A refill keeps NP's filter while it is ticked (inactive rows carry no red marker).
        If Me.chkNaoProcessados.Checked AndAlso Not Me.chkInativo.Checked Then AplicaFiltroNaoProcessado()
        ' A list of exactly one person is selected at once and announced, so the detail view opens
        ' without a click.
        If Me.DGListaPessoal.Rows.Count = 1 Then
            Me.DGListaPessoal.CurrentCell = Me.DGListaPessoal.Rows(0).Cells(1)
            RaiseEvent PessoalSelecionadoChanged(CType(Me.DGListaPessoal.Rows(0).Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal)
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub DGListaPessoal_CellClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaPessoal.CellClick
        ' Header clicks have row index -1 and carry no DTO.
        If e.RowIndex = -1 Then Exit Sub
        Dim IDPessoal As Integer = CType(Me.DGListaPessoal.Rows(e.RowIndex).Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal
        ' Read-only profiles may open only staff whose salary is already processed; anyone else
        ' gets a permissions message and no event.
        If confp.SoLeitura Then
            If Not ListaVencProc.Contains(IDPessoal) Then
                Utils.MostraMessageBox("Permissões", "Operação inválida")
                Exit Sub
            End If
        End If
        RaiseEvent PessoalSelecionadoChanged(IDPessoal)
    End Sub

    ''' <summary>
    ''' Showing inactive staff hides the not-processed box, since inactive rows are never red, then
    ''' refetches.
    ''' </summary>
    Private Sub chkNaoActivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInativo.Click
        If Inicio = False Then
            Me.chkNaoProcessados.Visible = Not Me.chkInativo.Checked
            FillDGListaPessoal()
        End If
    End Sub

    Private Sub TxtNumeroProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
        If Trim(Me.TxtNumeroProcesso.Text) = "" Or Inicio Then Exit Sub
        AplicaFiltro()
    End Sub
    ''' <summary>
    ''' Numeric text is tried as a process number or NIF. An exact match selects that row and
    ''' returns at once, while matches inside Campo_Extra are collected. Other text is split on
    ''' spaces after accent stripping and upper-casing, and a name matches only if every typed word
    ''' is a whole word of it. For example, "ana silva" finds "Ana Maria Silva" but "ana sil" does
    ''' not.
    ''' </summary>
    Private Sub AplicaFiltro()
        Cursor = Cursors.WaitCursor
        Dim encontrado As Boolean = False
        Dim FiltroPessoal As List(Of InovarServices.DALDTOs.DTOProcuraPessoal) = New List(Of InovarServices.DALDTOs.DTOProcuraPessoal)
        ' Leading zeros are lost in the number conversion, so "0123" compares as "123".
        If IsNumeric(TxtNumeroProcesso.Text) Then
            Dim processo As Long = CType(TxtNumeroProcesso.Text, Long)
            For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In Me.DGListaPessoal.Rows
                Dim det As InovarServices.DALDTOs.DTOListaPessoal = CType(row.Tag, InovarServices.DALDTOs.DTOListaPessoal)
                ' The first exact match in grid order wins; later rows are not checked.
                If det.NumProcesso = processo OrElse det.NIF_Funcionario = CStr(processo) Then
                    encontrado = True
                    Me.DGListaPessoal.MoveRowAndSelect(row.Index, 0)
                    Cursor = Cursors.Default
                    RaiseEvent PessoalSelecionadoChanged(det.PK_Pessoal)
                    Exit Sub
                ElseIf det.Campo_Extra.Contains(CStr(processo)) Then
                    encontrado = True
                    FiltroPessoal.Add(New InovarServices.DALDTOs.DTOProcuraPessoal(det.PK_Pessoal, det.NumProcesso, "Doc. Identificação: " & det.Campo_Extra, det.Nome, det.Docente))
                End If
            Next
            If encontrado = False Then
                Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            Dim varArray As String() = Split(InovarMais.Core.Extensions.StringExt.StripAccents(Me.TxtNumeroProcesso.Text).ToUpper)
            For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In Me.DGListaPessoal.Rows
                Dim det As InovarServices.DALDTOs.DTOListaPessoal = CType(row.Tag, InovarServices.DALDTOs.DTOListaPessoal)
                Dim nomesDDlista As String() = Split(InovarMais.Core.Extensions.StringExt.StripAccents(det.Nome).ToUpper)
                Dim tudoOK As Boolean = False
                For Each str As String In varArray
                    If nomesDDlista.Contains(str) Then
                        tudoOK = True
                    Else
                        tudoOK = False
                        Exit For
                    End If
                Next
                If tudoOK = True Then
                    encontrado = True
                    FiltroPessoal.Add(New InovarServices.DALDTOs.DTOProcuraPessoal(det.PK_Pessoal, det.NumProcesso, "", det.Nome, det.Docente))
                End If
            Next
            If encontrado = False Then
                Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        If FiltroPessoal.Count = 0 Then
            Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
            Cursor = Cursors.Default
        ElseIf FiltroPessoal.Count = 1 Then
            ' A single hit is selected by process number through SeleccionaPessoal, which searches
            ' the first grid column.
            SeleccionaPessoal(CType(FiltroPessoal(0).Processo, Integer))
        Else
            ' Several hits open a results dialog whose EscolheuElemento choice comes back into
            ' SeleccionaPessoal with the chosen process number.
            Dim Resultados As JResultadosDaPesquisa = New JResultadosDaPesquisa
            Resultados.Lista_Resultados = FiltroPessoal
            AddHandler Resultados.EscolheuElemento, AddressOf SeleccionaPessoal
            Resultados.PopulateForm()
            Resultados.ShowDialog()
            Cursor = Cursors.Default
            Exit Sub
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Finds the first row whose first cell equals the process number, selects it with paging so it
    ''' is brought into view, and raises the event with that row's staff key. No match gives an
    ''' invalid-search message.
    ''' </summary>
    Private Sub SeleccionaPessoal(ByVal Processo As Integer)
        Dim Encontrado As Boolean = False
        For Each row As DataGridViewRow In Me.DGListaPessoal.Rows
            If CInt(row.Cells(0).Value) = Processo Then
                DGListaPessoal.MoveRowAndSelectWithPagging(row.Index, 0)
                Dim DTemp As InovarServices.DALDTOs.DTOListaPessoal = CType(row.Tag, InovarServices.DALDTOs.DTOListaPessoal)
                Encontrado = True
                RaiseEvent PessoalSelecionadoChanged(DTemp.PK_Pessoal)
                Exit Sub
            End If
        Next
        If Encontrado = False Then
            Utils.MostraMessageBox("Procurar", "Procura inválida.")
        End If
    End Sub

    Private Sub btnVencAutomaticos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVencAutomaticos.Click
        ' Without an active year and month the button does nothing.
        If UserHelper.VencimentosAnoActivo = 0 Or UserHelper.VencimentosMesActivo = 0 Then Exit Sub
        ' Processing the hard-coded year is refused for all but Inovar users.
        If UserHelper.VencimentosAnoActivo = 2027 AndAlso Not UserHelper.TipoUtilizadorProgramaInovar Then
            Utils.MostraMessageBox("Validações", "Ainda não é possivel processar 2027")
            Exit Sub
        End If
        Dim Auto As JVencimentoAutomatico = New JVencimentoAutomatico
        ' The list is refilled after automatic processing so the colours reflect the new state, and the
        ' salary open beside it is shown again as the processing left it, its row current (refilling makes the first row current).
        AddHandler Auto.Processou, AddressOf FillDGListaPessoal
        ' Captured before the dialog opens, because the refill replaces the rows; a value of 0
        ' means no row was current and nothing is reselected.
        Dim Aberto As Integer = If(DGListaPessoal.CurrentRow Is Nothing, 0, CType(DGListaPessoal.CurrentRow.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal)
        ' Handlers run in the order they were added, so this one runs after FillDGListaPessoal has
        ' rebuilt the grid. It looks the row up again by staff key.
        If Aberto <> 0 Then AddHandler Auto.Processou, Sub()
                                                           Dim Linha = DGListaPessoal.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = Aberto)
                                                           If Linha IsNot Nothing Then DGListaPessoal.CurrentCell = Linha.Cells(1)
                                                           RaiseEvent PessoalSelecionadoChanged(Aberto)
                                                       End Sub
        Auto.PopulateForm()
        Auto.ShowDialog()
    End Sub

    Private Sub chkPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPD.Click
        If Inicio Then Exit Sub
        ' The two staff-type boxes are mutually exclusive. Unticking the checked one leaves both
        ' clear, which lists every type (AnoMes 0).
        If Me.chkPD.Checked Then
            Me.chkPND.Checked = False
        End If
        FillDGListaPessoal()
    End Sub

    Private Sub chkPND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPND.Click
        If Inicio Then Exit Sub
        If Me.chkPND.Checked Then
            Me.chkPD.Checked = False
        End If
        FillDGListaPessoal()
    End Sub

    Private Sub chkTodosFunc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNaoProcessados.CheckedChanged
        If Inicio Then Exit Sub
        ' Refetches, so a user who lists only their own staff gets the full list with NP ticked, then filters it.
        FillDGListaPessoal()
    End Sub

    ''' <summary>
    ''' Inovar users get an entry built here with editing rights. Everyone else gets the profile
    ''' entry whose parent menu and submenu equal Grupo and NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New InovarServices.DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) (x.DescMenuPai = Me.Grupo) AndAlso (x.DescSubMenu = Me.NomeDescritivo))
            Dim alteravel As Boolean = confp.AcessoTotal
        End If

    End Sub

    ''' <summary>
    ''' Clears the previous error and cached results, so each click fetches afresh. It then runs the
    ''' calculation as an async task with the display routine passed as its follow-up.
    ''' </summary>
    Private Sub btSetembro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSetembro.Click
        _ErroBarraProgresso = ""
        _ldCorrecaoIRSSetOut2024.Clear()
        Me.StartAsyncTask(AddressOf CalculaCorrecaoIRS_SETOUT_2024, AddressOf MostraCorrecaoIRS_SETOUT_2024, 900, "", Nothing)
    End Sub

    Private Sub CalculaRetroativosSetembro2014()
        Try

            If (_ldRetroativosSet2014.Count = 0) Then
                Dim appService = New InovarServices.Pessoal.AuxiliosService()
                _ldRetroativosSet2014 = appService.GetVencimentosParaRetroativosSetembro2014()
            End If
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub MostraRetroativosSetembro2014()
        If (Trim(_ErroBarraProgresso) <> "") Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        ElseIf (_ldRetroativosSet2014.Count = 0) Then
            Utils.MostraMessageBox("Retroativos", "Não há valores a aplicar")
            Exit Sub
        End If

        Dim popup = New JAuxilioRetroativosTaxaReducao()
        AddHandler popup.EscolheuVencimento, AddressOf SeleccionaPessoal
        popup.PopulateForm(0, _ldRetroativosSet2014, True)
        popup.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fetches the salaries needing the IRS correction only when the list is empty. Any exception
    ''' is kept as text for the display step instead of propagating out of the background task.
    ''' </summary>
    Private Sub CalculaCorrecaoIRS_SETOUT_2024()
        Try

            If (_ldCorrecaoIRSSetOut2024.Count = 0) Then
                Dim appService = New InovarServices.Pessoal.AuxiliosServiceNew()
                _ldCorrecaoIRSSetOut2024 = appService.GetVencimentosParaIRSRetroSetOut2024()
            End If
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        Finally
            ' Called from Finally so the task is marked finished whether the fetch succeeded or
            ' threw.
            SetAsyncTaskAsFinished()
        End Try
    End Sub
    ''' <summary>
    ''' An error takes precedence over results; an empty list gives a nothing-to-apply message;
    ''' otherwise the results open in a modal popup.
    ''' </summary>
    Private Sub MostraCorrecaoIRS_SETOUT_2024()
        If (Trim(_ErroBarraProgresso) <> "") Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        ElseIf (_ldCorrecaoIRSSetOut2024.Count = 0) Then
            Utils.MostraMessageBox("Retroativos", "Não há valores a aplicar")
            Exit Sub
        End If

        Dim popup = New JAuxilioCorrecaoIRS_SetOUT()
        popup.PopulateForm(_ldCorrecaoIRSSetOut2024)
        popup.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same guard as pressing Enter in the search box: blank text or setup in progress skips the
    ''' search.
    ''' </summary>
    Private Sub btnPesquisa_Click(sender As Object, e As EventArgs) Handles btnPesquisa.Click
        If Trim(Me.TxtNumeroProcesso.Text) = "" Or Inicio Then Exit Sub
        AplicaFiltro()
    End Sub


End Class
