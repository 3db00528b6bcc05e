' Finds staff who have timetable slots in a chosen date range with no matching access-control
' record, and lets the user turn selected ones into unjustified absences. A search validates the
' dates and runs PreencheDTO behind a progress bar; that fills _ListaFaltas, and MostraResultados
' then draws the grid and the staff filter. The grid can be filtered per person, exported to
' Excel, or have its checked rows saved by CriaFaltas. Saved slots are then removed from
' _ListaFaltas, and the grid is redrawn. The Inicio flag must be True while combos are refilled,
' so that the selection handler does not redraw the grid halfway through.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions

Partial Public Class JFaltasProgramaExternoSIGE
  Inherits FormBase

  Private sSige As New InovarServices.Pessoal.UtilsSige
  Private dirtyWarning As New WarningOnDirty
  ''' <summary>
  ''' While True, cmbFuncionarios_SelectedValueChanged ignores changes, so code that fills a combo
  ''' does not trigger a grid refresh.
  ''' </summary>
  Private Inicio As Boolean = True
  Private _DataInicio As Date = Nothing
  Private _DataFim As Date = Nothing
  Private _EnderecoIP As String = ""
  Private _LogUtilizadorIP As String = ""
  Private _EndPointsige As String = ""
  ''' <summary>
  ''' Each staff member maps to the timetable slots with no access found. Every Horario in it gets
  ''' an AlunosArticulado key written by FillGridFaltas, and CriaFaltas matches on that key to
  ''' remove handled slots.
  ''' </summary>
  Private _ListaFaltas As New Dictionary(Of DTOListaPessoal, List(Of DTOHorarioDocenteConjunto))
  Private _TemProfissional As Boolean = False
  Private _ProfissionalSumariosHoraInicioFim As Boolean = True
  Private _AnoLetivo As Integer = 0
  Private _ApenasAtividadesNaoLetivas As Boolean = False
  Private _MinutosTolerancia As Integer = 0
  Private _PontosAcessosIguaisSalasAulas As Boolean = False
  ''' <summary>
  ''' Set by the background search when it fails. If it is not blank when the search ends, an error
  ''' popup is shown instead of the grid.
  ''' </summary>
  Private _ErroBarraProgresso As String = ""

#Region "Métodos Públicos"
  Public Sub PopulateForm()

    ' Dirty warnings are turned off while the defaults below are set, so loading the form does not
    ' count as a user edit.
    Me.Cursor = Cursors.WaitCursor
    Inicio = True


    dirtyWarning.SetWarningsToEnableTo(False)
    dirtyWarning.SetOriginalWarningControlTemplate()

    _LogUtilizadorIP = UserHelper.LogUtilizadorIP
    _EndPointsige = UserHelper.PortalUnicardSIGE

    _TemProfissional = SubSistema.TemProfissional(False)
    _ProfissionalSumariosHoraInicioFim = InovarServices.Pessoal.TabelasGeraisService.CheckProfissionalSumariosHoraInicioFim()
    ' The school year is the integer from the first four characters of AnoLectivoTexto, so that
    ' text must start with four digits.
    _AnoLetivo = CInt(Microsoft.VisualBasic.Left(UserHelper.AnoLectivoTexto, 4))
    _ApenasAtividadesNaoLetivas = UserHelper.Escola_SolviRio
    _PontosAcessosIguaisSalasAulas = UserHelper.Escola_SolviRio
    ' Fixed tolerance in minutes, passed unchanged to the access check.
    _MinutosTolerancia = 5

    dtpDataInicioFalta.Value = Date.Now.Date
    dtpDataFimFalta.Value = Date.Now.Date

    FillComboTipoAusencia()

    Inicio = False
    dirtyWarning.SetWarningsToEnableTo(True)

    Me.Cursor = Cursors.Default
  End Sub

#End Region

#Region "Métodos Privados"
  ''' <summary>
  ''' Choices for the per-row absence type. -99 ("--") means nothing chosen yet, and CriaFaltas
  ''' refuses to save while any checked row still has it.
  ''' </summary>
  Private Sub FillComboTipoAusencia()

    Dim dtAP As New DataTable
    dtAP.Columns.Add("ID", GetType(Int32))
    dtAP.Columns.Add("Value", GetType(String))

    dtAP.Rows.Add(-99, "--")
    dtAP.Rows.Add(0, "Dia")
    dtAP.Rows.Add(1, "1 Tempo")
    dtAP.Rows.Add(2, "2 Tempos")
    dtAP.Rows.Add(3, "3 Tempos")
    dtAP.Rows.Add(4, "4 Tempos")
    dtAP.Rows.Add(5, "5 Tempos")
    dtAP.AcceptChanges()

    Gui.FillCombo(dgtcmbTipo, dtAP, "Value", "ID")
  End Sub

  ''' <summary>
  ''' Rebuilds the grid from _ListaFaltas. FKPessoal 0 shows everyone, and any other value shows
  ''' only that person's slots. The filter combo is rebuilt only when asked, so filtering does not
  ''' reset it.
  ''' </summary>
  Private Sub FillGridFaltas(FKPessoal As Integer, AtualizaComboFuncionarios As Boolean)

    UiExtensions.Clear(DGListaFaltas)

    btExcel.Visible = _ListaFaltas.Count > 0
    btGravar.Visible = _ListaFaltas.Count > 0

    For Each Docente In _ListaFaltas.Keys
      If FKPessoal = 0 OrElse Docente.PK_Pessoal = FKPessoal Then

        For Each Horario In _ListaFaltas(Docente)
          Dim Disciplina As String = Horario.Disciplina
          Dim Dia As String = Utils.DaDiaSemana(Horario.Dia, True)
          ' GrupoApoio holds two values joined by "##**". They fill the two columns after the
          ' time, which the export names UltimaEntrada and UltimaSaida.
          Dim arrayAT() As String = Split(Horario.GrupoApoio, "##**")

          ' Preselects the type from those two values. If both are blank the type is 0 (Dia), and
          ' if only one is blank it is 1 (1 Tempo). For example, "##**" gives 0, "08:10##**" gives
          ' 1, and two filled values leave -99 so the user must choose.
          Dim TipoDefault As Integer = -99
          If Trim(arrayAT(0)) = "" AndAlso Trim(arrayAT(1)) = "" Then
            TipoDefault = 0
          ElseIf Trim(arrayAT(0)) = "" OrElse Trim(arrayAT(1)) = "" Then
            TipoDefault = 1
          End If

          ' The key has the form PK##dd/mm/yyyy##HH:MM - HH:MM, for example 42##<date>##08:30 -
          ' 09:20. It is stored on the Horario so CriaFaltas can rebuild the same string from a
          ' grid row and drop the slot after saving.
          Dim DataView As String = Docente.PK_Pessoal & "##" & Horario.Dia.To_ddmmyyyy_ZeroPadded() & "##" & Horario.HoraInicio & " - " & Horario.HoraTermo
          Horario.AlunosArticulado = DataView
          DGListaFaltas.Rows.Add(Docente.NumProcesso,
                                 Docente.Nome,
                                 Docente.Docente,
                                 Disciplina,
                                 Horario.Dia.To_ddmmyyyy_ZeroPadded(),
                                 Dia,
                                 Horario.HoraInicio & " - " & Horario.HoraTermo,
                                 arrayAT(0),
                                 arrayAT(1),
                                 False,
                                 TipoDefault,
                                 DataView)
          ' The person DTO travels with the row, and CriaFaltas reads it back from the Tag.
          DGListaFaltas.LastRow.Tag = Docente
        Next
      End If
    Next

    DGListaFaltas.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
    DGListaFaltas.AutoResizeRows

    If AtualizaComboFuncionarios Then
      FillComboFuncionarios()
    End If

    pnlFaltas.Visible = True

  End Sub

  Private Sub FillComboFuncionarios()

    Inicio = True

    cmbFuncionarios.DataSource = Nothing
    cmbFuncionarios.Items.Clear()

    Dim dtFunc As New DataTable
    dtFunc.Columns.Add("ID", GetType(Int32))
    dtFunc.Columns.Add("Nome", GetType(String))
    dtFunc.AcceptChanges()
    dtFunc.Rows.Add("0", "<Todos>")

    Dim lstFuncionarios As New List(Of Integer)
    For Each Docente In _ListaFaltas.Keys.OrderBy(Function(x) x.Nome)
      If Not lstFuncionarios.Contains(Docente.PK_Pessoal) Then
        dtFunc.Rows.Add(Docente.PK_Pessoal, Docente.Nome)
        lstFuncionarios.Add(Docente.PK_Pessoal)
      End If
    Next
    dtFunc.AcceptChanges()

    Gui.FillCombo(cmbFuncionarios, dtFunc, "Nome", "ID")
    ' Tag holds the last filter applied. Starting at -100, a value no entry has, means the first
    ' real user choice always differs and triggers a refresh. Setting SelectedValue next does
    ' nothing because Inicio is still True.
    cmbFuncionarios.Tag = -100
    cmbFuncionarios.SelectedValue = 0

    Inicio = False
  End Sub


  Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
    ' The range must be in order and may not end after today.
    If dtpDataFimFalta.Value.Date < dtpDataInicioFalta.Value.Date Then
      Utils.MostraMessageBox("Validação", "Datas inválidas")
      Exit Sub
    ElseIf dtpDataFimFalta.Value.Date > Date.Now.Date Then
      Utils.MostraMessageBox("Validação", "Não é possivel verificar faltas posteriores a " & Date.Now.Date.ToShortDateString)
      Exit Sub
    End If

    _DataInicio = dtpDataInicioFalta.Value.Date
    _DataFim = dtpDataFimFalta.Value.Date

    _ListaFaltas.Clear()
    _ErroBarraProgresso = ""

    '------------------------------------------
    PBar = New TaskBarEx.FrmProgressBar("CHECK_ACESSOS_SIGE" & _LogUtilizadorIP, True)
    PBar.SetTitle("Controlo de acessos SIGE")
    PBar.Terminou(AddressOf MostraResultados)

    Try
      PBar.RunTask(AddressOf PreencheDTO)
    Catch ex As Exception
      _ErroBarraProgresso = ex.ToString
    End Try


  End Sub

  Private PBar As TaskBarEx.FrmProgressBar

  ''' <summary>
  ''' Runs as the progress-bar task. The reporter passes progress and range updates on to PBar. A
  ''' general run log is saved before the check, and errors are stored in _ErroBarraProgresso rather
  ''' than rethrown. SetAsyncTaskAsFinished is called on both paths so the completion callback runs.
  ''' </summary>
  Private Sub PreencheDTO()
    Dim pr As New InovarMais.CORE.Shared.ProgressReporter
    pr.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
    pr.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

    Try
      Dim iSige As New InovarServices.Pessoal.UtilsSige

      '--- Log geral para sabermos quando é que foi executado  
      iSige.SaveRegistoLogControloAcessos(_DataInicio, _DataFim, _EndPointsige, False, Nothing, _LogUtilizadorIP)

      _ListaFaltas = iSige.CheckFaltasPorControloAcesso(_DataInicio, _DataFim, False, _TemProfissional, _AnoLetivo, _ProfissionalSumariosHoraInicioFim, _ApenasAtividadesNaoLetivas, _MinutosTolerancia, pr, _LogUtilizadorIP, _PontosAcessosIguaisSalasAulas)
    Catch ex As Exception
      _ErroBarraProgresso = ex.ToString
    End Try

    SetAsyncTaskAsFinished()
  End Sub

  Private Sub MostraResultados()
    If Trim(_ErroBarraProgresso) <> "" Then
      Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
      Exit Sub
    End If
    FillGridFaltas(0, True)
  End Sub

  Private Sub cmbFuncionarios_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFuncionarios.SelectedValueChanged
    If Inicio OrElse cmbFuncionarios.SelectedItem Is Nothing Then Exit Sub
    ' The grid is refreshed only when the selection differs from the last applied value kept in
    ' Tag.
    If CInt(cmbFuncionarios.Tag) <> CInt(cmbFuncionarios.SelectedValue) Then
      cmbFuncionarios.Tag = cmbFuncionarios.SelectedValue
      FillGridFaltas(CInt(cmbFuncionarios.SelectedValue), False)
    End If
  End Sub

#Region "Excel"


  ''' <summary>
  ''' Exports every grid row currently shown, checked or not, by reading cells through the grid
  ''' column names. The checkbox, type and key columns are left out.
  ''' </summary>
  Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click

    Cursor = Cursors.WaitCursor
    Dim dt As New DataTable
    dt.Columns.Add("Processo", GetType(String))
    dt.Columns.Add("Nome", GetType(String))
    dt.Columns.Add("Docente", GetType(String))
    dt.Columns.Add("Observações", GetType(String))
    dt.Columns.Add("Data", GetType(String))
    dt.Columns.Add("Dia_da_Semana", GetType(String))
    dt.Columns.Add("Hora", GetType(String))
    dt.Columns.Add("UltimaEntrada", GetType(String))
    dt.Columns.Add("UltimaSaida", GetType(String))
    dt.AcceptChanges()

    For Each row As DataGridViewRow In DGListaFaltas.Rows
      dt.Rows.Add(
        row.Cells(dgtProcesso.Name).Value,
        row.Cells(dgtFuncionario.Name).Value,
        row.Cells(dgtDocente.Name).Value,
       row.Cells(dgtObservacoes.Name).Value,
       row.Cells(dgtDataFalta.Name).Value,
       row.Cells(dgtDiaDaSemana.Name).Value,
       row.Cells(dgtHora.Name).Value,
       row.Cells(dgtUltimaEntrada.Name).Value,
       row.Cells(dgtUltimaSaida.Name).Value
       )
    Next
    dt.AcceptChanges()

    SendFile(UiExtensions.ExportToNewByteArrayExcel(dt), "ListaAcessosEmFalta.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
    Cursor = Cursors.Default

  End Sub

#End Region

#End Region

  ''' <summary>
  ''' Sets the check cell of every row shown to the header checkbox value. The grid is hidden while
  ''' this runs.
  ''' </summary>
  Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
    DGListaFaltas.Visible = False
    For Each row As DataGridViewRow In DGListaFaltas.Rows
      row.Cells(dgtchkFalta.Name).Value = chkTodos.Checked
    Next
    DGListaFaltas.Visible = True
  End Sub

  Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
    MyMsg.YN("Criar faltas não justificadas para os registos assinalados?", AddressOf CriaFaltas)
  End Sub

  ''' <summary>
  ''' The first pass builds one tuple per checked row: person PK, whether Docente is "S", date,
  ''' type, time text, and the two access values. It aborts before anything is saved if any checked
  ''' row has no type. The same loop builds keys in the FillGridFaltas format from the date and the
  ''' Hora cell.
  ''' </summary>
  Private Sub CriaFaltas()
    Dim lista As New List(Of Tuple(Of Integer, Boolean, Date, Integer, String, String, String))

    Dim sFaltas As New InovarServices.Pessoal.FaltasService

    Dim listaDuplicado As New List(Of String)

    Cursor = Cursors.WaitCursor
    For Each row As DataGridViewRow In DGListaFaltas.Rows
      If CBool(row.Cells(dgtchkFalta.Name).Value) Then
        If CInt(row.Cells(dgtcmbTipo.Name).Value) < 0 Then
          Cursor = Cursors.Default
          MyMsg.W("Existe(m) registo(s) sem a indicação do tipo Dia/Tempos")
          Exit Sub
        End If

        Dim Docente As DTOListaPessoal = row.Tag
        Dim d As Date = InovarServices.GLOBAL_.UtilService.CDateMinha(CStr(row.Cells(dgtDataFalta.Name).Value))
        Dim dataFalta As Date = d.Date
        Dim tipoDiaTempo As Integer = CInt(row.Cells(dgtcmbTipo.Name).Value)
        Dim HoraTempo As String = CStr(row.Cells(dgtHora.Name).Value)
        Dim UltimaEntrada As String = CStr(row.Cells(dgtUltimaEntrada.Name).Value)
        Dim UltimaSaida As String = CStr(row.Cells(dgtUltimaSaida.Name).Value)


        lista.Add(Tuple.Create(Docente.PK_Pessoal, Trim(Docente.Docente) = "S", dataFalta, tipoDiaTempo, HoraTempo, UltimaEntrada, UltimaSaida))
        Dim Duplicado As String = Docente.PK_Pessoal & "##" & dataFalta.To_ddmmyyyy_ZeroPadded & "##" & HoraTempo
        listaDuplicado.Add(Duplicado)
      End If
    Next

    If lista.Count = 0 Then
      Cursor = Cursors.Default
      MyMsg.W("Não existem registos para criar")
      Exit Sub
    End If

    ' The absence type is looked up by its letter code. A result of 0 stops the save, with the
    ' message that names it.
    Dim KeyFalta As Integer = sFaltas.DaIDFaltaPelaLetra("F73")
    If KeyFalta = 0 Then
      Cursor = Cursors.Default
      MyMsg.W("Não existe o tipo de falta 'Falta não justificada'")
      Exit Sub
    End If

    For Each item In lista
      ' A processed-record log is written for every tuple, even when the next check skips the
      ' save.
      sSige.SaveRegistosTratadosLogControloAcessos(item.Item1, item.Item3.Date, item.Item5, item.Item6, item.Item7, _LogUtilizadorIP)

      ' The absence is saved only when this check returns something other than 4. The type is
      ' passed as Item4: 0 for a whole day, or 1 to 5 for periods.
      If sFaltas.VerificaPodeGravarFaltaNoDia(item.Item1, item.Item3.Date, item.Item2, item.Item4, False, 0, False) <> 4 Then
        sFaltas.GravaFaltasNormal(0, item.Item1, item.Item3.To_ddmmyyyy_ZeroPadded, item.Item4, KeyFalta, False, 0, "", "", False, 0, "", "", 0, 0, False, "", "", _LogUtilizadorIP, False)
      End If

    Next

    ' Removes the processed slots from _ListaFaltas by their keys, so they disappear from the
    ' redrawn grid and from later exports. Skipped slots are removed too.
    For Each objListaFaltas In _ListaFaltas.Keys
      Dim lstHor As List(Of DTOHorarioDocenteConjunto) = _ListaFaltas.Item(objListaFaltas)
      lstHor.RemoveAll(Function(x) listaDuplicado.Contains(x.AlunosArticulado))
    Next


    ' Keeps the current person filter if one is selected. Otherwise it redraws everyone and
    ' rebuilds the combo, which may lose entries whose slots were all removed.
    If cmbFuncionarios.SelectedItem IsNot Nothing AndAlso CInt(cmbFuncionarios.SelectedValue) > 0 Then
      FillGridFaltas(CInt(cmbFuncionarios.SelectedValue), False)
    Else
      FillGridFaltas(0, True)
    End If

    Cursor = Cursors.Default
  End Sub

End Class
