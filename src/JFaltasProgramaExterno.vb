' Loads staff absences from an external program for a chosen date range and set of staff, shows
' them in a grid, and saves the classification the user picks for each absence. btProcurar_Click
' checks the dates and opens a staff picker. Its Validou event reaches ValidouListaDocentes, which
' stores the query parameters in fields and starts PreencheDTO as an async task. MostraResultados
' then reports any error or fills the grid and the staff combo. The rows, the staff combo and
' btGravar_Click share _LdtoFaltasClassificar, and each grid row keeps its DTO in Tag so that
' saving can read it back.
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarServices

Partial Public Class JFaltasProgramaExterno
    Inherits InovarMais.Core.Web.FormBase

    Private sFaltas As New InovarServices.Pessoal.FaltasService
    Private sFaltasProgExt As New InovarServices.Pessoal.FaltasProgramaExternoService
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Guard flag that is True while the form or the staff combo is being filled programmatically,
    ''' so cmbDocente_SelectedValueChanged ignores those changes.
    ''' </summary>
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Result of the last search. PreencheDTO replaces it from the async task, and FillGridFaltas
    ''' and FillComboDocentes read it on the UI side.
    ''' </summary>
    Private _LdtoFaltasClassificar As New List(Of InovarServices.DALDTOsPESSOAL.DTOFaltasPorClassificar)
    Private _DataInicio As Date = Nothing
    Private _DataFim As Date = Nothing
    Private _EnderecoIP As String = ""
    Private _DescricaoFaltaJustificada As String = ""
    Private _DescricaoFaltaInjustificada As String = ""
    Private _SumariosSemPFaltaInjustificada As Boolean = False
    Private _PKPessoalDirCiclo As Integer = 0
    Private _ListaNIFS As New List(Of String)
    ''' <summary>
    ''' Holds the exception text from PreencheDTO. MostraResultados checks it to decide between the
    ''' error popup and filling the grid.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' Shadows the base PopulateForm. It must run before the form is used, because it captures the
    ''' client IP and the user's PKPessoal for the search and loads the two descriptions that
    ''' CellEndEdit writes into the grid.
    ''' </summary>
    Public Shadows Sub PopulateForm()

        Cursor = Cursors.WaitCursor
        Inicio = True

        ' Dirty warnings are switched off while the defaults below are set and switched back on at
        ' the end, so initial population does not count as a user edit.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _EnderecoIP = Me.Context.HttpContext.Request.UserHostAddress
        _PKPessoalDirCiclo = UserHelper.TipoIDUtilizadorProgramaPKPessoal

        'descricao da falta Injustificada
        Dim doFalta As InovarServices.DALDTOs.DTOFaltas = sFaltas.GetDadosFalta("F65")
        ' The injustified and justified descriptions are cached once here and reused by every
        ' checkbox edit, so the grid shows them without a service call per click.
        _DescricaoFaltaInjustificada = doFalta.Descricao

        doFalta = sFaltas.GetDadosFalta("F002")
        _DescricaoFaltaJustificada = doFalta.Descricao

        ' Both pickers default to today, which btProcurar_Click only accepts once the service
        ' reports that classes have ended for today.
        dtpDataInicioFalta.Value = Date.Now.Date
        dtpDataFimFalta.Value = Date.Now.Date

        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from _LdtoFaltasClassificar. FKPessoal = 0 shows every person, and any
    ''' other value shows only that person's rows. The staff combo is refreshed only when asked, so
    ''' filtering from the combo does not rebuild the combo it came from.
    ''' </summary>
    Private Sub FillGridFaltas(ByVal FKPessoal As Integer, ByVal AtualizaComboDocentes As Boolean)

        Dim tDescricao As String
        Dim tClassificacao As String
        Dim bJSPR As Boolean
        Dim bJCPR As Boolean
        Dim bInjust As Boolean
        Dim bJSC As Boolean
        Dim tMotivoJust As String
        Dim LObsSumarioString As List(Of String)
        Dim intTempos As Integer

        UiExtensions.Clear(DGListaFaltasDocente)

        For Each doFaltaClassi As InovarServices.DALDTOsPESSOAL.DTOFaltasPorClassificar In _LdtoFaltasClassificar
            If FKPessoal = 0 OrElse doFaltaClassi._FKPessoal = FKPessoal Then
                ' Defaults apply when no employee absence is recorded yet: the classification
                ' shows "--" and the periods come from the communication. A recorded absence
                ' overrides both.
                tClassificacao = "--"
                tDescricao = Utils.DaDiaSemana(Utils.CDateMinha(doFaltaClassi._dtoComunicacaoFalta.Dia_Falta), True)

                intTempos = doFaltaClassi._dtoComunicacaoFalta.Tempos_Falta

                bJSPR = False
                bJCPR = False
                bInjust = False
                bJSC = False

                If doFaltaClassi._dtoFaltaFuncionario IsNot Nothing Then
                    tClassificacao = doFaltaClassi._dtoFaltaFuncionario.NomeFalta
                    intTempos = doFaltaClassi._dtoFaltaFuncionario.Tempos
                End If

                ' Only values 1 to 4 tick a checkbox. Any other value leaves all four unticked,
                ' and btGravar_Click then saves type 0 for that row.
                Select Case doFaltaClassi._dtoComunicacaoFalta._FKClassificacaoFalta
                    Case 1
                        bJSPR = True
                    Case 2
                        bJCPR = True
                    Case 3
                        bInjust = True
                    Case 4
                        bJSC = True
                End Select

                With Me.DGListaFaltasDocente.Rows
                    .Add(doFaltaClassi._NumeroProcesso,
                                doFaltaClassi._NomeFuncionario,
                                tClassificacao,
                                doFaltaClassi._dtoComunicacaoFalta.Dia_Falta,
                                tDescricao,
                                intTempos,
                                bJSPR,
                                bJCPR,
                                bInjust,
                                bJSC)
                End With

                'preenche o tooltip com o motivo da falta
                Dim drRow As Gizmox.WebGUI.Forms.DataGridViewRow = UiExtensions.LastRow(Me.DGListaFaltasDocente)
                ' Builds the row tooltip. For example, with motive "X" and two discipline entries
                ' the tooltip has three lines: "Motivo: X" followed by the two discipline lines,
                ' joined by CRLF. With no motive, only the discipline lines are used.
                tMotivoJust = If(doFaltaClassi._dtoComunicacaoFalta.Motivo_Falta <> "", "Motivo: " & doFaltaClassi._dtoComunicacaoFalta.Motivo_Falta, "")

                'obtem as disciplinas das comunicaçoes de faltas 
                LObsSumarioString = New List(Of String)
                Dim SumString As String
                For Each doSumario As InovarServices.DALDTOsPESSOAL.DTOComunicacaoFaltaDisciplina In doFaltaClassi._ldtoComunicacaoFaltaDisciplinas
                    SumString = "Disciplina: " & doSumario._TurmaDisciplina & "; Ano: " & doSumario._TurmaAno & "; Turma: " & doSumario._TurmaNome & "; Horário: " & doSumario._HoraInicio & " - " & doSumario._HoraFim
                    LObsSumarioString.Add(SumString)
                Next

                If LObsSumarioString.Count > 0 Then
                    If Trim(tMotivoJust) = "" Then
                        tMotivoJust = String.Join(vbCrLf, LObsSumarioString)
                    Else
                        tMotivoJust = tMotivoJust & vbCrLf & String.Join(vbCrLf, LObsSumarioString)
                    End If
                End If


                ' The tooltip goes only on the descriptive cells. The four checkbox cells get
                ' their own fixed tooltips below.
                If Trim(tMotivoJust) <> "" Then
                    drRow.Cells(dgtProcesso.Name).ToolTipText = tMotivoJust
                    drRow.Cells(dgtDocente.Name).ToolTipText = tMotivoJust
                    drRow.Cells(dgtFalta.Name).ToolTipText = tMotivoJust
                    drRow.Cells(dgtDataFalta.Name).ToolTipText = tMotivoJust
                    drRow.Cells(dgtDiaDaSemana.Name).ToolTipText = tMotivoJust
                    drRow.Cells(dgtTempos.Name).ToolTipText = tMotivoJust
                End If

                'ToolTip nas checkbox
                drRow.Cells(dgtJSPR.Name).ToolTipText = "Falta Justificada Sem Perda de Retribuição"
                drRow.Cells(dgtJCPR.Name).ToolTipText = "Falta Justificada Com Perda de Retribuição"
                drRow.Cells(dgtInjust.Name).ToolTipText = "Falta Injustificada"
                drRow.Cells(dgtJSC.Name).ToolTipText = "Falta Justificada ao Serviço do Colégio"

                'Guarda a falta na tag da linha
                drRow.Tag = doFaltaClassi
            End If
        Next

        If AtualizaComboDocentes Then
            FillComboDocentes()
        End If

        pnlFaltas.Visible = True

    End Sub

    Private Sub FillComboDocentes()
        Inicio = True

        cmbDocente.DataSource = Nothing
        cmbDocente.Items.Clear()

        Dim doTable As New DataTable()
        doTable.Columns.Add("ID", GetType(Integer))
        doTable.Columns.Add("Nome", GetType(String))
        doTable.AcceptChanges()
        doTable.Rows.Add(New Object() {"0", "<Todos>"})

        Dim RisTemp As New List(Of Integer)
        For Each doFalta As InovarServices.DALDTOsPESSOAL.DTOFaltasPorClassificar In _LdtoFaltasClassificar.OrderBy(Function(x) x._NomeFuncionario)
            ' Deduplicates by _FKPessoal. Because the loop runs in name order, the name shown for
            ' each key is the first one in that order.
            If Not RisTemp.Contains(doFalta._FKPessoal) Then

                doTable.Rows.Add(New Object() {doFalta._FKPessoal, doFalta._NomeFuncionario})
                RisTemp.Add(doFalta._FKPessoal)
            End If
        Next
        doTable.AcceptChanges()

        Gui.FillCombo(cmbDocente, doTable, "Nome", "ID")
        cmbDocente.Tag = -100
        cmbDocente.SelectedValue = 0

        Inicio = False
    End Sub

    ''' <summary>
    ''' Saves the classification of every row currently in the grid, so rows hidden by the staff
    ''' filter are not saved. The grid is then cleared and the save button hidden until new edits.
    ''' </summary>
    Private Sub btGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGravar.Click

        Cursor = Cursors.WaitCursor

        ' Maps classification 1 to 4 to its absence ID. The mapping is fetched once per save
        ' rather than once per row.
        Dim dicTiposFalta As New Dictionary(Of Integer, Integer)
        dicTiposFalta.Add(1, sFaltas.GetIDFaltaPelaClassificaoFalta(1))
        dicTiposFalta.Add(2, sFaltas.GetIDFaltaPelaClassificaoFalta(2))
        dicTiposFalta.Add(3, sFaltas.GetIDFaltaPelaClassificaoFalta(3))
        dicTiposFalta.Add(4, sFaltas.GetIDFaltaPelaClassificaoFalta(4))

        Dim intTipoFalta As Integer
        Dim dofalta As InovarServices.DALDTOsPESSOAL.DTOFaltasPorClassificar
        Dim intFalta As Integer
        Dim intTempos As Integer

        For Each dgRow As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaFaltasDocente.Rows
            dofalta = DirectCast(dgRow.Tag, InovarServices.DALDTOsPESSOAL.DTOFaltasPorClassificar)

            intTipoFalta = 0
            intFalta = 0
            If dofalta._dtoFaltaFuncionario IsNot Nothing Then intFalta = dofalta._dtoFaltaFuncionario.FK_Falta

            ' Select Case True takes the first ticked box in column order. CellEndEdit keeps at
            ' most one box ticked per row, so the order only matters if that rule is bypassed.
            Select Case True
                Case CBool(dgRow.Cells(dgtJSPR.Name).Value)
                    intTipoFalta = 1
                Case CBool(dgRow.Cells(dgtJCPR.Name).Value)
                    intTipoFalta = 2
                Case CBool(dgRow.Cells(dgtInjust.Name).Value)
                    intTipoFalta = 3
                Case CBool(dgRow.Cells(dgtJSC.Name).Value)
                    intTipoFalta = 4
            End Select

            ' With no box ticked, intFalta keeps the FK_Falta of the existing employee absence, or
            ' 0 if there is none.
            If intTipoFalta <> 0 Then
                intFalta = dicTiposFalta.Item(intTipoFalta)
            End If

            ' Uses the same periods rule as the grid display: the recorded absence's periods win
            ' over the communicated ones.
            intTempos = dofalta._dtoComunicacaoFalta.Tempos_Falta
            If dofalta._dtoFaltaFuncionario IsNot Nothing Then intTempos = dofalta._dtoFaltaFuncionario.Tempos

            Call sFaltas.SaveClassificacaoRegistoFalta(dofalta._FKPessoal, _
                                                       dofalta._FKFaltaFuncionario, _
                                                       dofalta._FKComunicacaoFalta, _
                                                       intTipoFalta, _
                                                       intFalta, _
                                                       Utils.CDateMinha(dofalta._dtoComunicacaoFalta.Dia_Falta), _
                                                       intTempos, _
                                                       dofalta._dtoComunicacaoFalta.Motivo_Falta, _
                                                       dofalta._dtoComunicacaoFalta.FK_Convencao, _
                                                       dofalta._dtoComunicacaoFalta.Num_Convencao, _
                                                       dofalta._dtoComunicacaoFalta.Cedula_Medico, _
                                                       dofalta._dtoComunicacaoFalta._CentroSaudeCodigo, _
                                                       dofalta._dtoComunicacaoFalta._CentroSaudeDescricao, _
                                                       UserHelper.LogUtilizadorIP)
        Next

        UiExtensions.Clear(DGListaFaltasDocente)
        btGravar.Visible = False

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Tells the dirty warning to watch the grid and to use the save button as its warning control.
    ''' </summary>
    Private Sub JFaltasDocentesPorClassificar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {DGListaFaltasDocente})
    End Sub

    ''' <summary>
    ''' Validation runs in order: end date before start date, then end date after today, then, for
    ''' today only, whether classes have already ended. For example, a range ending today is
    ''' rejected until CheckJaTerminaramAulas returns True for today. Past end dates skip the
    ''' service call.
    ''' </summary>
    Private Sub btProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurar.Click

        If dtpDataFimFalta.Value.Date < dtpDataInicioFalta.Value.Date Then
            Utils.MostraMessageBox("Validação", "Datas inválidas")
            Return
        End If

        If dtpDataFimFalta.Value.Date > Date.Now.Date Then
            Utils.MostraMessageBox("Validação", "Não é possivel verificar faltas posteriores a " & Date.Now.Date.ToShortDateString & "")
            Return
        End If

        If dtpDataFimFalta.Value.Date = Date.Now.Date Then
            Dim AulasAcabaram = sFaltasProgExt.CheckJaTerminaramAulas(dtpDataFimFalta.Value.Date)
            If AulasAcabaram = False Then
                Utils.MostraMessageBox("Validação", "As aulas ainda não terminaram para o dia " & dtpDataFimFalta.Value.Date.ToShortDateString & "")
                Return
            End If
        End If

        ' The staff picker raises Validou with the chosen keys. The search continues in
        ' ValidouListaDocentes, not after ShowDialog.
        Dim jescdoc As New JEscolheDocentes
        jescdoc.PopulateForm()
        AddHandler jescdoc.Validou, AddressOf ValidouListaDocentes
        jescdoc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copies every search parameter into fields before starting the async task, so PreencheDTO
    ''' reads only fields and not controls. Previous results are cleared and the save button hidden
    ''' while the new search runs.
    ''' </summary>
    Private Sub ValidouListaDocentes(ByVal LPK As List(Of Integer))
        _ListaNIFS = New InovarServices.Pessoal.PessoalService().GetListaPKPessoalPeloNIF(LPK)
        _SumariosSemPFaltaInjustificada = UserHelper.ColegioRalvoVanETelrenex
        _DataInicio = dtpDataInicioFalta.Value.Date
        _DataFim = dtpDataFimFalta.Value.Date
        _LdtoFaltasClassificar.Clear()
        btGravar.Visible = False

        ' PreencheDTO runs as the task body, and MostraResultados runs when the task is marked
        ' finished.
        StartAsyncTask(AddressOf PreencheDTO, AddressOf MostraResultados, 700, "", Nothing)
    End Sub

    ''' <summary>
    ''' Async body. Any exception is caught and its full text kept for MostraResultados, so
    ''' SetAsyncTaskAsFinished is reached on both success and failure.
    ''' </summary>
    Private Sub PreencheDTO()
        _ErroBarraProgresso = ""

        Try
            _LdtoFaltasClassificar = sFaltasProgExt.GetFaltasDocentesProgramaExterno(_DataInicio, _DataFim, _EnderecoIP, _SumariosSemPFaltaInjustificada, _PKPessoalDirCiclo, _ListaNIFS)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally

        End Try

        SetAsyncTaskAsFinished()
    End Sub

    ''' <summary>
    ''' Runs after the task finishes. On error it shows the captured text in a popup and leaves the
    ''' grid as it was. Otherwise it shows every person and rebuilds the staff combo.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Return
        End If

        FillGridFaltas(0, True)
    End Sub

    ''' <summary>
    ''' Refilters the grid when the user picks another person. Tag holds the last applied value, so
    ''' reselecting the same value or programmatic changes made while Inicio is set do nothing.
    ''' </summary>
    Private Sub cmbDocente_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDocente.SelectedValueChanged
        If Inicio Then Return

        If cmbDocente.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbDocente.Tag) = CInt(cmbDocente.SelectedValue) Then Exit Sub
        cmbDocente.Tag = cmbDocente.SelectedValue

        FillGridFaltas(CInt(cmbDocente.SelectedValue), False)

    End Sub

    ''' <summary>
    ''' Makes the four checkbox columns act as a single choice. Ticking one unticks the other three
    ''' and writes the matching description into the absence column. Any edit in these columns, even
    ''' an untick, shows the save button. Unticking leaves the absence text unchanged.
    ''' </summary>
    Private Sub DGListaFaltasDocente_CellEndEdit(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaFaltasDocente.CellEndEdit
        If e.RowIndex < 0 Then Exit Sub

        Select Case e.ColumnIndex

            Case dgtJSPR.Index
                btGravar.Visible = True

                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaJustificada
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJCPR.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtInjust.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSC.Name).Value = False

                End If

            Case dgtJCPR.Index
                btGravar.Visible = True

                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaJustificada
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSPR.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtInjust.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSC.Name).Value = False

                End If


            Case dgtInjust.Index
                btGravar.Visible = True

                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaInjustificada
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSPR.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJCPR.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSC.Name).Value = False

                End If

            ' The justified-for-service type also shows the justified description, because only
            ' two descriptions are loaded in PopulateForm.
            Case dgtJSC.Index
                btGravar.Visible = True

                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaJustificada
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSPR.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJCPR.Name).Value = False
                    Me.DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtInjust.Name).Value = False

                End If

        End Select


    End Sub

End Class
