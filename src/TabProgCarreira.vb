' Lists a school's staff for career-progression review and lets the user edit each person's new
' step date and pay-processing flag, add or delete people, save, export to Excel, and run two pay
' simulations. The grid is only a view: each row's Tag holds its DTO, while _Ldto keeps every
' person, including those hidden by the filters. Grid edits are copied back into the DTOs before
' each rebuild, so FillDG never loses them. Saving writes all of _Ldto and then reloads through
' PopulateForm. The two simulations run in the background and pass errors to their completion
' handlers through _ErroBarraProgresso.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal.ProgressaoCarreiraService
Imports TaskBarEx

Public Class TabProgCarreira
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    Dim confp As configuracaodeAcesso
    ''' <summary>
    ''' Master list of every loaded person; FillDG shows only a filtered subset, and saving writes
    ''' the whole list.
    ''' </summary>
    Private _Ldto As New List(Of DTOPessoalProgressaoCarreira)
    Dim sProg As New InovarServices.Pessoal.ProgressaoCarreiraService
    ''' <summary>
    ''' Result of the retroactive simulation, filled by RecalculaVencimentos and read by
    ''' AbreJanelaRetroativo once the task ends.
    ''' </summary>
    Dim _ListaReprocessamento As New Dictionary(Of String, Dictionary(Of String, List(Of DTOVencimento)))
    ''' <summary>
    ''' Error text from background work; the completion handlers show it instead of the result
    ''' window. Each run clears it first.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    Dim PBar As FrmProgressBar
    Dim _ListaVencDez2019 As New List(Of DTOProgCarrVencDez)
    ''' <summary>
    ''' School tax number captured in PopulateForm and passed to the retroactive simulation.
    ''' </summary>
    Dim _NIFEscola As String = ""

    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Progressão Carreira"
        End Get
    End Property

    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm()
        ' Warnings stay off while the form loads, so filling the grid is not taken as a user edit.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _NIFEscola = UserHelper.EscolaNIFEscola

        Me.Cursor = Cursors.WaitCursor

        _Ldto = sProg.GetFuncionariosParaProgressao(UserHelper.IDDaEscola, UserHelper.AnoCivilPrograma)

        lbGravacao.Text = sProg.GetLogGravacao(UserHelper.IDDaEscola)

        FillDG()

        DefineAcesso()

        Me.Cursor = Cursors.Default

        ' Load registers every control for dirty tracking. The search box and the active-only
        ' checkbox are removed here so that filtering does not mark the form as changed.
        dirtyWarning.RemoveControlToHandlerWhenDirty(TxtNumeroProcesso)
        dirtyWarning.RemoveControlToHandlerWhenDirty(chkAtivos)

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub FillDG()
        DGProgressao.Clear()

        ' Rows are rebuilt in name order from _Ldto. Each one gets its DTO as Tag, which every
        ' other handler uses to find the person behind a row.
        For Each sFunc In _Ldto.OrderBy(Function(x) x._Nome)
            If chkAtivos.Checked = True AndAlso sFunc._AtivoParaVencimento = False Then Continue For
            If Trim(TxtNumeroProcesso.Text) = "" OrElse CheckFiltroPesquisa(sFunc._NumProcesso, sFunc._Nome) Then
                Dim sTipoDoc = If(sFunc._Docente = True, "S", "N")
                DGProgressao.Rows.Add(sFunc._AtivoParaVencimento, sFunc._NumProcesso, sFunc._Nome, sTipoDoc, sFunc._IndiceAtual, sFunc._DataEscalaoAtual, sFunc._VencimentoBaseAtual, sFunc._NovoIndice, sFunc._NovaDataEscalao, sFunc._ValorJaneiro2018, sFunc._ValorSetembro2018, sFunc._ValorMaio2019, sFunc._ValorDezembro2019)

                With DGProgressao.LastRow()
                    .Cells(dgtchkAtivoVencimento.Name).ToolTipText = "Ativo para processamento de vencimento (rubrica de 'Alterações de Posicionamento Remuneratório')"

                    ' People with no new step date are shown in red. Saving refuses them while
                    ' they are active for pay processing.
                    If Trim(sFunc._NovaDataEscalao) = "" Then
                        .DefaultCellStyle.ForeColor = Color.Red
                        .Cells(dgtNumeroProcesso.Name).ToolTipText = "Sem data do novo escalão !"
                        .Cells(dgtNome.Name).ToolTipText = "Sem data do novo escalão !"
                        .Cells(dgtDataEscalaoAtual.Name).ToolTipText = "Sem data do novo escalão !"
                    End If

                    .Tag = sFunc
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' A numeric search must equal the process number exactly. Any other text is split into words
    ''' without accents and in upper case, and each word must equal or begin some word of the name.
    ''' For example, "ana sil" matches "Ana Maria Silva", but "ana costa" does not. Two spaces in a
    ''' row give an empty word, which matches any name.
    ''' </summary>
    Private Function CheckFiltroPesquisa(NumProcesso As Int32, Nome As String) As Boolean
        Dim iNumProcurar As Long
        If IsNumeric(TxtNumeroProcesso.Text) Then
            iNumProcurar = TxtNumeroProcesso.Text
            If NumProcesso = iNumProcurar Then
                Return True
            Else
                Return False
            End If
        Else
            Dim aNomeProcurar As String() = Split(StringExt.StripAccents(TxtNumeroProcesso.Text).ToUpper(), " ")
            Dim lNomeProfessor As List(Of String) = Split(StringExt.StripAccents(Nome).ToUpper(), " ").ToList()
            Dim bRet As Boolean = False
            For Each sProcurado As String In aNomeProcurar
                If (lNomeProfessor.Contains(sProcurado) OrElse lNomeProfessor.Exists(Function(x) x.StartsWith(sProcurado))) Then
                    bRet = True
                Else
                    bRet = False
                    Exit For
                End If
            Next
            Return bRet
        End If
    End Function

    Sub SetEnabledTo(ByVal state As Boolean)
        RecurseDisable(Me, state)
    End Sub

    ''' <summary>
    ''' Walks child containers depth-first and toggles only text boxes, buttons and grids, leaving
    ''' other controls as they are.
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Control, ByVal state As Boolean)
        For Each ctl As Control In container.Controls
            If ctl.HasChildren Then
                RecurseDisable(ctl, state)
            End If
            If TypeOf ctl Is TextBox Then ctl.Enabled = state
            If TypeOf ctl Is Button Then ctl.Enabled = state
            If TypeOf ctl Is DataGridView Then ctl.Enabled = state
        Next
    End Sub

    Private Sub DefineAcesso()
        ' Users of this program type get full access. Everyone else uses the profile whose menu
        ' and submenu equal Grupo and NomeDescritivo.
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            If confp.AcessoTotal = False Then
                If confp.SoLeitura = True Then
                    ' A read-only profile disables the whole control, so the button rules below
                    ' only matter when editing is allowed.
                    Me.Enabled = False
                End If
                btApagar.Enabled = confp.PApagar
                btNovo.Enabled = confp.PCriar
            End If
        End If
    End Sub

    Private Sub DGProgressao_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGProgressao.CellDoubleClick
        If e.RowIndex >= 0 Then
            Dim sFunc As DTOPessoalProgressaoCarreira = DGProgressao.Rows(e.RowIndex).Tag
            Dim sDataEscalaoAtual As String = DGProgressao.Rows(e.RowIndex).Cells(dgtDataEscalaoAtual.Name).Value
            ' A valid date typed in the grid is copied into the DTO first, so the edit dialog
            ' opens with the date the user sees.
            If Trim(sDataEscalaoAtual) <> "" AndAlso IsDate(sDataEscalaoAtual) Then
                sFunc._NovaDataEscalao = sDataEscalaoAtual
            End If
            Dim JESav As New JProgCarreiraND
            AddHandler JESav.AlterouDados, AddressOf EditouIndiceND
            JESav.PopulateForm(sFunc, sFunc._Docente)
            JESav.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the dialog reports changes and writes the DTO back into the current row, which
    ''' must still be the row that was double-clicked. Note the column mapping: the "Anterior"
    ''' columns get the current values, and dgtDataEscalaoAtual gets the new step date.
    ''' </summary>
    Private Sub EditouIndiceND(dto As DTOPessoalProgressaoCarreira)
        With DGProgressao.CurrentRow
            .Tag = dto
            .Cells(dgtchkAtivoVencimento.Name).Value = dto._AtivoParaVencimento
            .Cells(dgtIndiceAnterior.Name).Value = CStr(dto._IndiceAtual)
            .Cells(dgtVencimentoBase.Name).Value = CStr(dto._VencimentoBaseAtual)
            .Cells(dgtDataEscalaoAnterior.Name).Value = dto._DataEscalaoAtual
            .Cells(dgtIndiceNovo.Name).Value = CStr(dto._NovoIndice)
            .Cells(dgtDataEscalaoAtual.Name).Value = dto._NovaDataEscalao
            .Cells(dgtJaneiro18.Name).Value = CStr(dto._ValorJaneiro2018)
            .Cells(dgtSetembro18.Name).Value = CStr(dto._ValorSetembro2018)
            .Cells(dgtMaio19.Name).Value = CStr(dto._ValorMaio2019)
            .Cells(dgtDez19.Name).Value = CStr(dto._ValorDezembro2019)
            ' Grey marks an edited row. Edit mode makes the dirty warning treat the form as
            ' changed.
            .DefaultCellStyle.ForeColor = Color.DimGray
            .Update()
        End With
        dirtyWarning.IsInEditMode = True
    End Sub

    Private Sub DGProgressao_CellValidated(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGProgressao.CellValidated
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgtDataEscalaoAtual.Index Then
            Dim sDataEscalaoAtual As String = DGProgressao.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
            ' A date typed without dashes gets them added: "01092019" becomes "01-09-2019". Text
            ' that already has a dash, or has fewer than 8 characters, is left as typed.
            If Trim(sDataEscalaoAtual) <> "" AndAlso Not sDataEscalaoAtual.Contains("-") AndAlso Len(sDataEscalaoAtual) >= 8 Then
                DGProgressao.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Strings.Left(sDataEscalaoAtual, 2) + "-" + Mid(sDataEscalaoAtual, 3, 2) + "-" + Strings.Right(sDataEscalaoAtual, 4)
                DGProgressao.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DimGray
            End If
        End If
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Dim lProcAtuais As New List(Of Int32)

        ' FillDG rebuilds every row from _Ldto, so dates typed and ticks given in the grid are first
        ' copied into their DTOs. Otherwise adding people would throw those edits away. Every listed
        ' person, shown or hidden, is passed on as already listed.
        If DGProgressao.Rows.Count > 0 Then
            'for each linha na dG preencher a data de escalao atual caso esta tenha sido alterada
            For Each oRow As DataGridViewRow In DGProgressao.Rows
                Dim sFunc As DTOPessoalProgressaoCarreira = oRow.Tag
                Dim sDataEscalaoAtual As String = oRow.Cells(dgtDataEscalaoAtual.Name).Value
                If Trim(sDataEscalaoAtual) <> "" AndAlso IsDate(sDataEscalaoAtual) Then
                    sFunc._NovaDataEscalao = sDataEscalaoAtual
                End If
                sFunc._AtivoParaVencimento = oRow.Cells(dgtchkAtivoVencimento.Name).Value
            Next
        End If
        ' The chooser receives the keys of everyone already in _Ldto, not only the visible rows.
        For Each oFunc In _Ldto
            lProcAtuais.Add(oFunc._FKPessoal)
        Next


        Dim sPesq As New JEscolherFuncProgCarreira
        AddHandler sPesq.EscolheuFuncs, AddressOf InserirNovosRegistos
        sPesq.PopulateForm(lProcAtuais)
        sPesq.ShowDialog()

    End Sub

    ''' <summary>
    ''' Fetches DTOs for the chosen people and adds them to the master list. A school-year text such
    ''' as "2019/2020" is shortened to "2019/20" (first five and last two characters) for the
    ''' service.
    ''' </summary>
    Private Sub InserirNovosRegistos(LpksPessoal As Dictionary(Of Integer, String))
        Me.Cursor = Cursors.WaitCursor
        Dim AnoLectivoTxt As String = Strings.Left(UserHelper.AnoLectivoTexto, 5) + Strings.Right(UserHelper.AnoLectivoTexto, 2)

        Dim LFuncNovos As List(Of DTOPessoalProgressaoCarreira) = sProg.GetFuncionariosParaProgressao(LpksPessoal, UserHelper.AnoCivilPrograma, AnoLectivoTxt)
        _Ldto.AddRange(LFuncNovos)

        FillDG()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        Dim LdtoGravar As New List(Of DTOPessoalProgressaoCarreira)
        Dim sDataEscalaoAtual As String
        Dim bAtivoVencimento As Boolean

        Me.Cursor = Cursors.WaitCursor

        Dim LerrosAntesGravar As New List(Of String)

        ' Rows now in the grid are collected, then the people hidden by the search or the
        ' active-only filter, with the edits their DTOs keep.
        For Each item As DataGridViewRow In DGProgressao.Rows
            ' Visible rows take their values from the cells. A date that is not valid is stored as
            ' blank, so it then counts as missing.
            Dim sFunc As DTOPessoalProgressaoCarreira = item.Tag
            sDataEscalaoAtual = item.Cells(dgtDataEscalaoAtual.Name).Value
            bAtivoVencimento = item.Cells(dgtchkAtivoVencimento.Name).Value
            sFunc._AtivoParaVencimento = bAtivoVencimento
            If Trim(sDataEscalaoAtual) = "" Then
                sFunc._NovaDataEscalao = ""
            ElseIf IsDate(sDataEscalaoAtual) Then
                sFunc._NovaDataEscalao = sDataEscalaoAtual
            Else
                sFunc._NovaDataEscalao = ""
            End If
            If sFunc._AtivoParaVencimento AndAlso sFunc._NovaDataEscalao = "" Then
                LerrosAntesGravar.Add("Processo " + CStr(sFunc._NumProcesso) + " ativo para vencimento e sem data do novo escalão.")
            End If
            LdtoGravar.Add(sFunc)
        Next
        ' People hidden by the filters are matched by personnel key and added with the values
        ' already in their DTOs.
        For Each sFunc In _Ldto
            If Not LdtoGravar.Exists(Function(x) x._FKPessoal = sFunc._FKPessoal) Then
                If sFunc._AtivoParaVencimento AndAlso Trim(sFunc._NovaDataEscalao) = "" Then
                    LerrosAntesGravar.Add("Processo " + CStr(sFunc._NumProcesso) + " ativo para vencimento e sem data do novo escalão.")
                End If
                LdtoGravar.Add(sFunc)
            End If
        Next

        ' Any error blocks the whole save; nothing is written until every active person has a new
        ' step date.
        If LerrosAntesGravar.Count > 0 Then
            Me.Cursor = Cursors.Default
            Utils.OpenPopupErrosProgressBar(String.Join(vbNewLine, LerrosAntesGravar), "ERROS")
        Else
            sProg.SaveProgressao(UserHelper.IDDaEscola, LdtoGravar, UserHelper.LogUtilizadorIP)

            ' Reloading from the service rebuilds _Ldto and the grid and resets the dirty warning.
            PopulateForm()
            Me.Cursor = Cursors.Default
        End If


    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If Not DGProgressao.CurrentRow Is Nothing Then
            Dim sFunc As DTOPessoalProgressaoCarreira = DGProgressao.CurrentRow.Tag

            Dim yesNoBox = New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar", .ConteudoMensagem = "Apagar registo de " + sFunc._Nome + "?"}
            AddHandler yesNoBox.BotaoSimClicked, AddressOf ApagaRegisto
            yesNoBox.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the user answers yes and reads the current row again, so it deletes whichever row
    ''' is current at that moment. The record is deleted by its key, then taken out of both the
    ''' master list and the grid.
    ''' </summary>
    Private Sub ApagaRegisto()
        Me.Cursor = Cursors.WaitCursor
        Dim sFunc As DTOPessoalProgressaoCarreira = DGProgressao.CurrentRow.Tag
        sProg.DeletePessoalProgressao(sFunc._PKRegisto, UserHelper.LogUtilizadorIP)

        _Ldto.Remove(sFunc)
        DGProgressao.Rows.Remove(DGProgressao.CurrentRow)
        DGProgressao.Update()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TabProgCarreira_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btnGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        ContextMenuExcel.Show(btExcel, New Drawing.Point(10, 25))
    End Sub

    Private Sub TSContMenuListagemExcel_Click(sender As Object, e As EventArgs) Handles TSContMenuListagemExcel.Click
        GeraListagemExcel()
    End Sub

    Private Sub TSContMenuRetroativo_Click(sender As Object, e As EventArgs) Handles TSContMenuRetroativo.Click
        VencimentosRetro()
    End Sub

    'relatorio EXCEL
    Private Sub GeraListagemExcel()
        Dim sFunc As DTOPessoalProgressaoCarreira

        Me.Cursor = Cursors.WaitCursor

        Dim dt As New DataTable()
        dt.Columns.Add("Processo", GetType(String))
        dt.Columns.Add("Nome", GetType(String))

        dt.Columns.Add("Docente", GetType(String))
        dt.Columns.Add("Indice Anterior", GetType(String))
        dt.Columns.Add("Data Escalão Anterior", GetType(String))
        dt.Columns.Add("Vencimento Base Anterior", GetType(String))
        dt.Columns.Add("Novo Indice", GetType(String))
        dt.Columns.Add("Nova Data Escalao", GetType(String))
        dt.Columns.Add("Novo Vencimento Base", GetType(String))
        dt.Columns.Add("Aumento Janeiro 2018", GetType(String))
        dt.Columns.Add("Aumento Setembro 2018", GetType(String))
        dt.Columns.Add("Aumento Maio 2019", GetType(String))
        dt.Columns.Add("Aumento Dezembro 2019", GetType(String))
        dt.AcceptChanges()

        ' Only the rows now shown are exported, and their values come from the DTOs, not the
        ' cells. Grid edits that have not yet been copied into a DTO do not appear. The new base
        ' salary is exported even though the grid has no column for it.
        For Each linha As DataGridViewRow In DGProgressao.Rows
            sFunc = linha.Tag
            dt.Rows.Add(sFunc._NumProcesso, sFunc._Nome, If(sFunc._Docente = True, "S", "N"), CStr(sFunc._IndiceAtual), sFunc._DataEscalaoAtual, CStr(sFunc._VencimentoBaseAtual), CStr(sFunc._NovoIndice), sFunc._NovaDataEscalao, CStr(sFunc._NovoVencimentoBase), CStr(sFunc._ValorJaneiro2018), CStr(sFunc._ValorSetembro2018), CStr(sFunc._ValorMaio2019), CStr(sFunc._ValorDezembro2019))
        Next
        dt.AcceptChanges()

        SendFile(dt.ExportToNewByteArrayExcel(), "ProgressaoCarreira.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub VencimentosRetro()
        _ErroBarraProgresso = ""
        ' RecalculaVencimentos runs as a background task, and AbreJanelaRetroativo runs after it.
        StartAsyncTask(New Action(AddressOf RecalculaVencimentos), New Action(AddressOf AbreJanelaRetroativo), 300, "", Nothing)
    End Sub

    Private Sub RecalculaVencimentos()
        Dim sFunc As DTOPessoalProgressaoCarreira
        Dim lFuncs As New Dictionary(Of Integer, Double)

        Me.Cursor = Cursors.WaitCursor

        Try
        For Each linha As DataGridViewRow In DGProgressao.Rows
            sFunc = linha.Tag
            ' These conditions use the values as Booleans, so only saved records (nonzero key)
            ' with a nonzero January 2018 value are sent. A person appearing twice makes Add
            ' throw, and the catch below reports that.
            If sFunc._PKRegisto Then
                If sFunc._ValorJaneiro2018 Then
                    lFuncs.Add(sFunc._FKPessoal, sFunc._ValorJaneiro2018)
                End If
            End If
        Next
            _ListaReprocessamento = sProg.SimulateRetroativosVencimento((New Int32() {1, 2}).ToList(), 2018, 1, lFuncs, _NIFEscola)
        Catch ex As Exception
            ' The error is stored instead of shown, because the completion handler displays it.
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Marking the task as finished in Finally lets the completion action run even after a
            ' failure.
            SetAsyncTaskAsFinished()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AbreJanelaRetroativo()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If
        Dim J As New JProgCarreiraSimulaVenc()
        J.PopulateForm(_ListaReprocessamento)
        J.ShowDialog()
    End Sub

    Private Sub btVencimentosDez2019_Click(sender As Object, e As EventArgs) Handles btVencimentosDez2019.Click
        _ErroBarraProgresso = ""

        ' The progress window is keyed by the user's IP. AbreJanelaVencDez2019 is registered as
        ' the completion action before the task starts.
        PBar = New TaskBarEx.FrmProgressBar("CHECK_VENC_DEZEMBRO2019_" + UserHelper.LogUtilizadorIP, True)
        PBar.SetTitle("Verificar vencimentos Dezembro 2019")
        PBar.Terminou(New Action(AddressOf AbreJanelaVencDez2019))
        Try
            PBar.RunTask(New Action(AddressOf CheckVencimentosDez2019))
        Catch ex As Exception
            ' Only exceptions thrown while starting the task are caught here. Errors inside
            ' CheckVencimentosDez2019 are not caught in this class.
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub CheckVencimentosDez2019()
        Dim pg As New ProgressReporter()
        ' The reporter forwards the service's progress calls to the progress window.
        pg.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        pg.OnSetMinMax = Sub(y, z) PBar.SetMinMaxProgressBar(y, z)
        _ListaVencDez2019 = sProg.SimulateVencimentoDezembro2019(12, 2019, 1, pg)
    End Sub

    Private Sub AbreJanelaVencDez2019()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If
        Dim J As New JProgCarrVencDez19()
        J.PopulateForm(_ListaVencDez2019)
        J.ShowDialog()
    End Sub


    ''' <summary>
    ''' Sets only the tick cells of the rows now shown. The DTOs change when the grid is next copied
    ''' back or saved. Hiding the grid during the loop avoids redrawing after each cell.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        DGProgressao.Visible = False
        For Each oRow As DataGridViewRow In DGProgressao.Rows
            oRow.Cells(dgtchkAtivoVencimento.Name).Value = chkTodos.Checked
        Next
        DGProgressao.Visible = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TxtNumeroProcesso_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
        ' Edits are copied into the DTOs before the rebuild; otherwise FillDG would discard them.
        GuardaEdicoesGrelha()
        FillDG()
    End Sub

    Private Sub chkAtivos_CheckedChanged(sender As Object, e As EventArgs) Handles chkAtivos.CheckedChanged
        GuardaEdicoesGrelha()
        FillDG()
    End Sub

    ''' <summary>
    ''' Copies each shown row's date and tick into its DTO. A blank date clears the DTO value, and
    ''' an invalid date leaves the earlier DTO value unchanged, unlike the save handler, which
    ''' blanks it.
    ''' </summary>
    Private Sub GuardaEdicoesGrelha()
        For Each oRow As DataGridViewRow In DGProgressao.Rows
            Dim sFunc As DTOPessoalProgressaoCarreira = oRow.Tag
            Dim sDataEscalaoAtual As String = oRow.Cells(dgtDataEscalaoAtual.Name).Value
            If Trim(sDataEscalaoAtual) = "" Then
                sFunc._NovaDataEscalao = ""
            ElseIf IsDate(sDataEscalaoAtual) Then
                sFunc._NovaDataEscalao = sDataEscalaoAtual
            End If
            sFunc._AtivoParaVencimento = oRow.Cells(dgtchkAtivoVencimento.Name).Value
        Next
    End Sub

End Class
