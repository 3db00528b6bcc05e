Imports System.Drawing
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Public Class JFaltasDocentesPorClassificar
    Inherits FormBase

#Region "Propriedades e Varáveis"

    Dim sFaltas As New FaltasService
    Dim dirtyWarning As New WarningOnDirty
    Dim Inicio As Boolean = True
    Dim _LdtoFaltasClassificar As New List(Of DTOFaltasPorClassificar)
    Dim _DataInicio As Date = Nothing
    Dim _DataFim As Date = Nothing
    Dim _DescricaoFaltaJustificada As String = ""
    Dim _DescricaoFaltaInjustificada As String = ""
    Dim _PKPessoalDirCiclo As Integer = 0
    Dim _ErroBarraProgresso As String = ""
#End Region

#Region "Métodos Publicos"

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        ' Dirty warnings are off while the form is filled, so values set in code do not count as
        ' user edits.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' The first load covers today only.
        dtpDataInicioFalta.Value = Date.Now.Date
        dtpDataFimFalta.Value = Date.Now.Date

        ' Obter descrição da falta injustificada
        Dim dtoFalta As DTOFaltas = sFaltas.GetDadosFalta("F65")
        _DescricaoFaltaInjustificada = dtoFalta.Descricao

        ' Obter descrição da falta justificada
        dtoFalta = sFaltas.GetDadosFalta("F002")
        ' This description is shown when JSPR, JCPR or JSC is checked.
        _DescricaoFaltaJustificada = dtoFalta.Descricao

        ' obter Pessoal ID / se o ciclo é a 1ª ..., 2ª..., 3ª
        _PKPessoalDirCiclo = UserHelper.TipoIDUtilizadorProgramaPKPessoal

        ' Obter lista de faltas por classificar
        _LdtoFaltasClassificar = sFaltas.GetListaFaltasPorClassificar(CDate(dtpDataInicioFalta.Value.Date), CDate(dtpDataFimFalta.Value.Date), _PKPessoalDirCiclo)

        'Colocar faltas na grelha
        FillGridFaltas(0, True)

        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Métodos Privados"

    Private Sub FillGridFaltas(FKPessoal As Integer, AtualizaComboDocentes As Boolean)
        DGListaFaltasDocente.Clear()

        'Analisar registos da lista
        For Each dto As DTOFaltasPorClassificar In _LdtoFaltasClassificar
            ' An FKPessoal of 0 shows every teacher.
            If FKPessoal = 0 OrElse dto._FKPessoal = FKPessoal Then
                Dim TipoFalta As String = "--"
                Dim DiadaSemana As String = Utils.DaDiaSemana(Utils.CDateMinha(dto._dtoComunicacaoFalta.Dia_Falta), True)
                Dim Tempos As Integer = dto._dtoComunicacaoFalta.Tempos_Falta
                ' When a staff absence record exists, its name and Tempos replace the reported
                ' values.
                If dto._dtoFaltaFuncionario IsNot Nothing Then
                    TipoFalta = dto._dtoFaltaFuncionario.NomeFalta
                    Tempos = dto._dtoFaltaFuncionario.Tempos
                End If

                ' The value order must match the column order in the Designer. The six False
                ' values are the five classification boxes and the delete box. The row's Tag is
                ' set to its DTO further down, and saving and deleting read it back from there.
                DGListaFaltasDocente.Rows.Add(New Object() {dto._NumeroProcesso, dto._NomeFuncionario, TipoFalta, dto._dtoComunicacaoFalta.Dia_Falta, DiadaSemana, Tempos, False, False, False, False, False, False})
                Dim row As DataGridViewRow = DGListaFaltasDocente.LastRow()

                ' The tooltip shows the reason first, then one line per taught subject, joined
                ' with CRLF.
                Dim strObs As String = If(dto._dtoComunicacaoFalta.Motivo_Falta <> "", "Motivo: " & dto._dtoComunicacaoFalta.Motivo_Falta, "")

                ' obter descrição das disciplinas lecionadas com falta
                Dim DescricaoDisciplinas As New List(Of String)

                For Each DTOFD As DTOComunicacaoFaltaDisciplina In dto._ldtoComunicacaoFaltaDisciplinas
                    Dim strDisciplina As String = "Disciplina: " & DTOFD._TurmaDisciplina & "; " & "Ano: " & DTOFD._TurmaAno & "; " & "Turma: " & DTOFD._TurmaNome & "; " & "Horário: " & DTOFD._HoraInicio & " - " & DTOFD._HoraFim
                    DescricaoDisciplinas.Add(strDisciplina)
                Next

                If DescricaoDisciplinas.Count > 0 Then
                    If Trim(strObs) = "" Then
                        strObs = String.Join(Chr(13) & Chr(10), DescricaoDisciplinas)
                    Else
                        strObs = strObs & Chr(13) & Chr(10) & String.Join(Chr(13) & Chr(10), DescricaoDisciplinas)
                    End If
                End If

                If Trim(strObs) <> "" Then
                    row.Cells(dgtProcesso.Name).ToolTipText = strObs
                    row.Cells(dgtDocente.Name).ToolTipText = strObs
                    row.Cells(dgtFalta.Name).ToolTipText = strObs
                    row.Cells(dgtDataFalta.Name).ToolTipText = strObs
                    row.Cells(dgtDiaDaSemana.Name).ToolTipText = strObs
                    row.Cells(dgtTempos.Name).ToolTipText = strObs
                End If

                row.Cells(dgtJSPR.Name).ToolTipText = "Falta Justificada Sem Perda de Retribuição"
                row.Cells(dgtJCPR.Name).ToolTipText = "Falta Justificada Com Perda de Retribuição"
                row.Cells(dgtInjust.Name).ToolTipText = "Falta Injustificada"
                row.Cells(dgtJSC.Name).ToolTipText = "Falta Justificada ao Serviço do Colégio"
                row.Cells(dgtIAPC.Name).ToolTipText = "Falta Injustificada por Ausência de Pedido de Classificação"

                row.Cells(dgtApagar.Name).ToolTipText = "Apagar Registo"
                row.Cells(dgtApagar.Name).Style.BackColor = Color.FromArgb(255, 192, 192)

                ' tag
                row.Tag = dto

            End If
        Next

        If AtualizaComboDocentes Then FillComboDocentes()

    End Sub

    Private Sub FillComboDocentes()
        ' Inserir lista na combo dos docentes
        Inicio = True
        cmbDocente.DataSource = Nothing
        cmbDocente.Items.Clear()

        Dim dtDocentes As New DataTable
        dtDocentes.Columns.Add("ID", GetType(Integer))
        dtDocentes.Columns.Add("Nome", GetType(String))

        dtDocentes.AcceptChanges()
        ' ID 0 is the "all teachers" entry. FillGridFaltas treats an FKPessoal of 0 as no filter.
        dtDocentes.Rows.Add("0", "<" & "Todos" & ">")


        Dim fkPessoalListados As New List(Of Integer)
        ' Sorted by name and kept distinct by FKPessoal. If one FKPessoal has several names, the
        ' first in name order is used.
        For Each doc As DTOFaltasPorClassificar In (From x As DTOFaltasPorClassificar In _LdtoFaltasClassificar Order By x._NomeFuncionario)
            If Not fkPessoalListados.Contains(doc._FKPessoal) Then
                dtDocentes.Rows.Add(doc._FKPessoal, doc._NomeFuncionario)
                fkPessoalListados.Add(doc._FKPessoal)
            End If
        Next

        dtDocentes.AcceptChanges()
        Gui.FillCombo(cmbDocente, dtDocentes, "Nome", "ID")

        ' A tag terá o valor do PKPessoal
        cmbDocente.Tag = -100
        ' Inicio is still True here, so the handler ignores this change. Tag stays -100, which
        ' matches no ID, so the next real pick always applies.
        cmbDocente.SelectedValue = 0
        Inicio = False
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Me.Cursor = Cursors.WaitCursor

        ' Maps each classification order (1 to 4) to its absence ID. It is fetched once per save,
        ' not once per row.
        Dim DCClassificacaoFalta As New Dictionary(Of Integer, Integer)

        ' Ver classificação Falta na Tabela Falta funcionario
        DCClassificacaoFalta.Add(1, sFaltas.GetIDFaltaPelaClassificaoFalta(1))
        DCClassificacaoFalta.Add(2, sFaltas.GetIDFaltaPelaClassificaoFalta(2))
        DCClassificacaoFalta.Add(3, sFaltas.GetIDFaltaPelaClassificaoFalta(3))
        DCClassificacaoFalta.Add(4, sFaltas.GetIDFaltaPelaClassificaoFalta(4))

        For Each gridRow In DGListaFaltasDocente.Rows
            Dim row As DataGridViewRow = DirectCast(gridRow, DataGridViewRow)
            Dim dto As DTOFaltasPorClassificar = row.Tag

            ' obter classificação assinalada
            Dim ClassificacaoFaltaOrdem As Integer = 0
            ' Only the first checked box counts, in the order JSPR, JCPR, I, JSC, IAPC.
            ' CellEndEdit keeps just one checked per row, so the order matters only if that
            ' breaks. IAPC is saved as order 3, the same as an unjustified absence.
            Select Case True
                Case CBool(row.Cells(dgtJSPR.Name).Value) : ClassificacaoFaltaOrdem = 1
                Case CBool(row.Cells(dgtJCPR.Name).Value) : ClassificacaoFaltaOrdem = 2
                Case CBool(row.Cells(dgtInjust.Name).Value) : ClassificacaoFaltaOrdem = 3
                Case CBool(row.Cells(dgtJSC.Name).Value) : ClassificacaoFaltaOrdem = 4
                Case CBool(row.Cells(dgtIAPC.Name).Value) : ClassificacaoFaltaOrdem = 3 ' IAPC é uma injustificada
            End Select

            ' só se avançar se clicou em algum tipo de classificação de falta
            If ClassificacaoFaltaOrdem Then

                ' An order of 0 converts to False, so rows with no classification checked are
                ' skipped. When a staff absence record exists, its Tempos replaces the count from
                ' the reported absence, the same as in FillGridFaltas.
                Dim Tempos As Integer = dto._dtoComunicacaoFalta.Tempos_Falta
                If dto._dtoFaltaFuncionario IsNot Nothing Then
                    Tempos = dto._dtoFaltaFuncionario.Tempos
                End If

                ' DCClassificacaoFalta has only keys 1 to 4. Because IAPC maps to 3, this lookup
                ' never misses.
                sFaltas.SaveClassificacaoRegistoFalta(dto._FKPessoal, dto._FKFaltaFuncionario, dto._FKComunicacaoFalta, ClassificacaoFaltaOrdem, DCClassificacaoFalta(ClassificacaoFaltaOrdem), _
                                                      Utils.CDateMinha(dto._dtoComunicacaoFalta.Dia_Falta), Tempos, dto._dtoComunicacaoFalta.Motivo_Falta, _
                                                      dto._dtoComunicacaoFalta.FK_Convencao, dto._dtoComunicacaoFalta.Num_Convencao, dto._dtoComunicacaoFalta.Cedula_Medico, dto._dtoComunicacaoFalta._CentroSaudeCodigo, dto._dtoComunicacaoFalta._CentroSaudeDescricao, _
                                                      UserHelper.LogUtilizadorIP)
            End If
        Next

        Me.Cursor = Cursors.Default

        _DataInicio = dtpDataInicioFalta.Value.Date
        _DataFim = dtpDataFimFalta.Value.Date
        _LdtoFaltasClassificar.Clear()

        ' Reloads the same date range after saving. PreencheDTO reads _DataInicio and _DataFim, so
        ' they must be set before the task starts.
        Me.StartAsyncTask(New Action(AddressOf PreencheDTO), New Action(AddressOf MostraResultados), 300, "", Nothing)

    End Sub

#End Region

    Private Sub JFaltasDocentesPorClassificar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The save button is the control that signals unsaved changes.
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

    Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
        ' validações
        If dtpDataFimFalta.Value.Date < dtpDataInicioFalta.Value.Date Then
            Utils.MostraMessageBox("Validação", "Datas inválidas")
            Exit Sub
        End If

        ' Copied into fields because PreencheDTO reads them from the async task.
        _DataInicio = dtpDataInicioFalta.Value.Date
        _DataFim = dtpDataFimFalta.Value.Date
        _LdtoFaltasClassificar.Clear()

        Me.StartAsyncTask(New Action(AddressOf PreencheDTO), New Action(AddressOf MostraResultados), 300, "", Nothing)
    End Sub

    ''' <summary>
    ''' Runs as the async task. Errors are stored in _ErroBarraProgresso instead of thrown, and
    ''' SetAsyncTaskAsFinished in the Finally block lets MostraResultados run even when the fetch
    ''' fails.
    ''' </summary>
    Private Sub PreencheDTO()
        _ErroBarraProgresso = ""

        Try
            _LdtoFaltasClassificar = sFaltas.GetListaFaltasPorClassificar(_DataInicio, _DataFim, _PKPessoalDirCiclo)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try

    End Sub

    ''' <summary>
    ''' On error the grid is not refilled, so it keeps showing the rows from before the reload.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        ' refrescar grid e aproveitar para criar combo de docentes
        FillGridFaltas(0, True)
    End Sub

    Private Sub cmbDocente_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDocente.SelectedValueChanged
        ' Skips the events raised while the combo is filled in code.
        If Inicio Then Exit Sub
        If cmbDocente.SelectedItem Is Nothing Then Exit Sub

        ' Ver se houve alterações na combo e decidir quais as opção
        If CInt(cmbDocente.Tag) = CInt(cmbDocente.SelectedValue) Then Exit Sub
        ' Tag holds the last applied teacher ID. Picking the same value again does not rebuild the
        ' grid.
        cmbDocente.Tag = cmbDocente.SelectedValue

        ' Rebuilds the rows from the loaded list, so any checkbox marks that were not saved are
        ' lost when the teacher filter changes.
        FillGridFaltas(CInt(cmbDocente.SelectedValue), False)

    End Sub

    Private Sub DGListaFaltasDocente_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFaltasDocente.CellEndEdit
        ' A RowIndex below 0 is the header row.
        If e.RowIndex < 0 Then Exit Sub

        Select Case e.ColumnIndex

            ' Checking any classification clears the other four and writes a description into the
            ' Falta column. Unchecking leaves the column unchanged.
            Case dgtJSPR.Index
                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaJustificada
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJCPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtInjust.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSC.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtIAPC.Name).Value = False
                Else
                    ' nada a fazer
                End If

            Case dgtJCPR.Index
                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaJustificada
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtInjust.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSC.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtIAPC.Name).Value = False
                Else
                    ' nada a fazer
                End If


            Case dgtInjust.Index
                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaInjustificada
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJCPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSC.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtIAPC.Name).Value = False
                Else
                    ' nada a fazer
                End If

            Case dgtJSC.Index
                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    ' JSC shows the justified description.
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaJustificada
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJCPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtInjust.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtIAPC.Name).Value = False
                Else
                    ' nada a fazer
                End If

            ' IAPC shows the unjustified description, the same as I.
            Case dgtIAPC.Index
                If CBool(DGListaFaltasDocente.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtFalta.Name).Value = _DescricaoFaltaInjustificada
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJCPR.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtInjust.Name).Value = False
                    DGListaFaltasDocente.Rows(e.RowIndex).Cells(dgtJSC.Name).Value = False
                Else
                    ' nada a fazer
                End If

        End Select

    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If DGListaFaltasDocente.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Ver se há registos assinalados
        Dim encontrou As Boolean = False
        For Each dgRow As DataGridViewRow In DGListaFaltasDocente.Rows
            If CBool(dgRow.Cells(dgtApagar.Name).Value) Then
                encontrou = True
                Exit For
            End If
        Next

        ' Não há registos assinalados
        If Not encontrou Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum registo para apagar")
            Exit Sub
        End If

        ' Pedir confirmação
        Dim MyYesOrNoMessageBox As New MyYesOrNoMessageBox
        MyYesOrNoMessageBox.TituloMensagem = "Apagar"
        MyYesOrNoMessageBox.ConteudoMensagem = "Apagar Registo(s) Assinalado(s)"
        ' ApagaFaltas runs only if the user clicks the "Sim" button.
        AddHandler MyYesOrNoMessageBox.BotaoSimClicked, AddressOf ApagaFaltas
        MyYesOrNoMessageBox.ShowDialog()
    End Sub

    Private Sub ApagaFaltas()
        Me.Cursor = Cursors.WaitCursor

        ' Linhas do dataGrid a remover depois de apagadas na base de dados
        Dim LDataGridRowsApagar As New List(Of DataGridViewRow)

        For Each gridRow As DataGridViewRow In DGListaFaltasDocente.Rows
            Dim row As DataGridViewRow = DirectCast(gridRow, DataGridViewRow)
            If CBool(row.Cells(dgtApagar.Name).Value) Then
                ' Obter registos a apagar na base de dados
                Dim dto As DTOFaltasPorClassificar = row.Tag

                ' Incluir grid row rows a apagar
                LDataGridRowsApagar.Add(row)

                ' A row with an FKComunicacaoFalta of 0 is only removed from the grid. Nothing is
                ' deleted in the database for it.
                If dto._FKComunicacaoFalta <> 0 Then
                    ' apagar registo comunicação falta
                    sFaltas.ApagaComunicacaoFalta(dto._FKComunicacaoFalta, UserHelper.LogUtilizadorIP)
                End If

            End If
        Next

        ' Apagar registo
        For i = 0 To LDataGridRowsApagar.Count - 1
            ' Rows are removed after the loop because removing them inside the For Each would
            ' change the collection being iterated.
            DGListaFaltasDocente.Rows.Remove(LDataGridRowsApagar(i))
        Next

        DGListaFaltasDocente.Update()
        Me.Cursor = Cursors.Default
    End Sub

End Class
