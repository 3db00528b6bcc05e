' Lets a user recalculate the granted holiday values of staff for the programme's civil and school
' year, review them in a grid and then save the chosen rows. PopulateForm loads the staff list
' once into _Ldto, builds the two filter combos from it and fills the grid; every later filter
' change only rebuilds the grid from that in-memory list. Recalculation runs as a background task
' behind a progress form, records any exception in _ErroBarraProgresso and then MostraResultados
' either shows the error or refreshes the grid. Saving is a separate, confirmed step that writes
' only ticked rows carrying recalculated values and then reloads everything from the service.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports TaskBarEx

Public Class JRecalculaTempoServFerias
    Inherits FormBase

#Region "DECLARAÇÕES"

    ''' <summary>
    ''' Shared service instance used by both the background recalculation and the save step.
    ''' </summary>
    Dim sT As TempoServicoService = New TempoServicoService()
    Private _UtilizadorLOG As String = ""
    ''' <summary>
    ''' Source list for the grid and for the vinculo combo; each grid row's Tag points back to one
    ''' of these objects.
    ''' </summary>
    Private _Ldto As New List(Of DTOTempoServicoRecalcFerias)
    ''' <summary>
    ''' Error text carried from the background task to MostraResultados or to the next PreencheGrid;
    ''' empty means no error.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' True while PopulateForm runs, so combo and checkbox change events don't rebuild the grid
    ''' half-way through setup.
    ''' </summary>
    Private Inicio As Boolean = True
    Dim PBar As FrmProgressBar

#End Region

    ''' <summary>
    ''' INICIO
    ''' </summary>
    Public Sub PopulateForm()
        ' PreencheLista must run before PreencheComboVinculo, because the vinculo entries are
        ' taken from _Ldto.
        Inicio = True
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        Me.Text = "RECALCULAR FÉRIAS CONCEDIDAS - " & "Ano civil: " & UserHelper.AnoCivilPrograma & " - " & "Ano Letivo: " & UserHelper.AnoLectivoTexto & ""

        PreencheComboDocente()
        PreencheLista()
        PreencheComboVinculo()
        PreencheGrid()
        Inicio = False
    End Sub

#Region "PREENCHE"

    Private Sub PreencheLista()
        Me.Cursor = Cursors.WaitCursor
        _Ldto.Clear()
        Dim pService As New PessoalServiceNew
        ' The school year is the first four characters of AnoLectivoTexto converted with CInt, so
        ' that text must start with four digits or the conversion throws.
        _Ldto = pService.GetPessoalParaRecalcTempServFerias(UserHelper.AnoCivilPrograma, CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4)))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PreencheComboDocente()
        cmbDocente.DataSource = Nothing
        cmbDocente.Items.Clear()

        Dim dtable As New DataTable
        dtable.Columns.Add("ID", GetType(String))
        dtable.Columns.Add("Valor", GetType(String))

        dtable.Rows.Add("<Todos>", "<Todos>")
        dtable.Rows.Add("D", "Docente")
        dtable.Rows.Add("ND", "N/ Docente")


        dtable.AcceptChanges()

        Gui.FillCombo(cmbDocente, dtable, "Valor", "ID")

        cmbDocente.SelectedIndex = 0
        ' Sentinel that never matches a real value, so the first genuine selection passes the Tag
        ' check in the change handler.
        cmbDocente.Tag = "-1000"
    End Sub

    Private Sub PreencheComboVinculo()
        cmbVinculo.DataSource = Nothing
        cmbVinculo.Items.Clear()

        Dim dtable As New DataTable
        dtable.Columns.Add("ID", GetType(String))
        dtable.Columns.Add("Valor", GetType(String))

        dtable.Rows.Add("0", "<Vínculo>")

        ' Distinct, sorted names from the loaded list; "0" is kept for the "<Vínculo>" entry that
        ' means no filter.
        Dim lVinculo As List(Of String) = (From x In _Ldto Select x._NomeVinculo).Distinct.ToList
        lVinculo.Sort()

        For Each vin In lVinculo
            dtable.Rows.Add(vin, vin)
        Next
        dtable.AcceptChanges()

        Gui.FillCombo(cmbVinculo, dtable, "Valor", "ID")

        cmbVinculo.SelectedIndex = 0
        cmbVinculo.Tag = "-1000"
    End Sub

    Private Sub PreencheGrid()
        DGTempoServico.Clear()

        ' An earlier run's error text is shown once in the error popup and then cleared; the grid
        ' is still rebuilt so rows can be ticked again.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            _ErroBarraProgresso = ""
        End If

        Me.Cursor = Cursors.WaitCursor
        ' During start-up the defaults stay "0", so the first fill ignores both combos and applies
        ' only the checkbox filter.
        Dim vinculo As String = "0"
        Dim tipoDocente As String = "0"
        If Inicio = False Then
            If cmbVinculo.SelectedItem IsNot Nothing Then
                vinculo = CStr(cmbVinculo.SelectedValue)
            End If
            If cmbDocente.SelectedItem IsNot Nothing Then
                tipoDocente = CStr(cmbDocente.SelectedValue)
            End If
        End If
        Dim chkJaCalc As Boolean = chkRegistoJaCalculados.Checked


        For Each t In _Ldto
            ' Rows are dropped by docente type first, then by vinculo, then by whether they were
            ' already processed.
            If tipoDocente <> "0" Then
                If tipoDocente = "D" Then
                    If t._Docente = False Then Continue For
                ElseIf tipoDocente = "ND" Then
                    If t._Docente = True Then Continue For
                End If
            End If
            If vinculo = "0" OrElse t._NomeVinculo = vinculo Then

                ' The checkbox is exclusive: ticked shows only rows already processed, unticked
                ' shows only rows not yet processed, never both.
                If chkJaCalc = True Then
                    If t._JaCorreuAuxilio = False Then
                        Continue For
                    End If
                Else
                    If t._JaCorreuAuxilio = True Then
                        Continue For
                    End If
                End If

                ' Processed rows get a "(*) " prefix on the name; the four recalculated columns
                ' stay empty strings until _Recalculou is set, which Ok uses to skip rows without
                ' results.
                DGTempoServico.Rows.Add(t._NumProcesso, If(t._JaCorreuAuxilio, "(*) ", "") & t._Nome, If(t._Docente = True, "D", "ND"), t._FeriasConcedidasAtual,
                               t._FeriasAcumuladasAtual, t._FeriasGozadasAtual, t._FeriasFaltasAtual, t._Recalculou,
                               If(t._Recalculou = True, CStr(t._FeriasConcedidasRecalc), ""),
                               If(t._Recalculou = True, CStr(t._FeriasAcumuladasRecalc), ""),
                               If(t._Recalculou = True, CStr(t._FeriasGozadasRecalc), ""),
                               If(t._Recalculou = True, CStr(t._FeriasFaltasRecalc), ""))
                ' The DTO is stored on the row so later steps can read and pass it without looking
                ' it up again.
                DGTempoServico.LastRow.Tag = t
            End If
        Next
        Me.Cursor = Cursors.Default

    End Sub

#End Region

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each r As DataGridViewRow In DGTempoServico.Rows
            ' Sets the process checkbox on every row currently shown, so filtered-out records are
            ' never affected.
            r.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Counts ticked rows only; whether they have recalculated values is checked later in Ok.
        Dim totalRecalcular As Integer = GetTotalRegistosRecalcular()
        If totalRecalcular = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação", "Não indicou nenhum registo")
            Exit Sub
        End If

        Dim myYesOrNoMessageBox As New MyYesOrNoMessageBox
        myYesOrNoMessageBox.TituloMensagem = "Atualizar valores"
        myYesOrNoMessageBox.ConteudoMensagem = "Atualizar registos assinalados ?"
        ' The save itself happens in Ok, which runs only when the user confirms with the yes
        ' button.
        AddHandler myYesOrNoMessageBox.BotaoSimClicked, AddressOf Ok
        myYesOrNoMessageBox.ShowDialog()
    End Sub

    Private Sub Ok()
        Me.Cursor = Cursors.WaitCursor
        For Each r As DataGridViewRow In DGTempoServico.Rows
            ' A row is saved only if it is ticked and all four recalculated cells are non-empty,
            ' so ticked rows that were never recalculated are silently skipped.
            If CBool(r.Cells(dgtchkProcessar.Name).Value) = True AndAlso r.Cells(dgtConcedidasRecalc.Name).Value.ToString() <> "" AndAlso
                r.Cells(dgtAcumuladaRecalc.Name).Value.ToString() <> "" AndAlso r.Cells(dgtGozadasRecalc.Name).Value.ToString() <> "" AndAlso
                r.Cells(dgtFaltasRecalc.Name).Value.ToString() <> "" Then
                Dim t As DTOTempoServicoRecalcFerias = r.Tag
                ' The second argument is "A.R.F.-" followed by the user/IP log text, cut to at
                ' most 50 characters.
                sT.UpdateFeriasTempoServico_Auxilio(t, Strings.Left("A.R.F.-" & _UtilizadorLOG, 50))
            End If
        Next

        ' Reloads from the service rather than reusing _Ldto, so the grid reflects the saved
        ' state; the save button is hidden until another recalculation succeeds.
        PreencheLista()
        PreencheGrid()

        btnGravar.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs inside PBar.RunTask; each ticked row's DTO is passed to the service one at a time, in
    ''' grid order.
    ''' </summary>
    Private Sub RecalculaFerias()
        Try
            Dim totalRegistosRecalcular As Integer = GetTotalRegistosRecalcular()
            If PBar IsNot Nothing Then
                ' The range is 1 to total + 1 with the counter starting at 1; for 3 ticked rows
                ' the bar goes from 1 to 4 and reports 1, 2 and 3.
                PBar.SetMinMaxProgressBar(1, totalRegistosRecalcular + 1)
            End If
            Dim ContaRegistos As Integer = 1
            For Each r As DataGridViewRow In DGTempoServico.Rows
                If CBool(r.Cells(dgtchkProcessar.Name).Value) = True Then
                    Dim t As DTOTempoServicoRecalcFerias = r.Tag
                    If PBar IsNot Nothing Then
                        PBar.ReportProgress(ContaRegistos, "", t._NumProcesso & " - " & t._Nome & " (" & ContaRegistos & " de " & totalRegistosRecalcular & ")")
                    End If

                    sT.RecalculaFeriasTempoServico(t)
                    ContaRegistos += 1
                End If
            Next
        Catch ex As Exception
            ' The first exception stops the loop; rows after it are not recalculated and the text
            ' is shown later by MostraResultados.
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Runs on success and failure alike, so the progress form is always told the task
            ' ended.
            MyBase.SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Function GetTotalRegistosRecalcular() As Integer
        Dim totalRegistos As Integer = 0
        For Each r As DataGridViewRow In DGTempoServico.Rows
            If CBool(r.Cells(dgtchkProcessar.Name).Value) = True Then
                totalRegistos += 1
            End If
        Next
        Return totalRegistos
    End Function

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        ' Nothing is exported when the current filter shows no rows.
        If DGTempoServico.Rows.Count = 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim d As New DataTable
        d.Columns.Add("Processo", GetType(Integer))
        d.Columns.Add("Nome", GetType(String))
        d.Columns.Add("Tipo", GetType(String))
        d.Columns.Add("Vinculo", GetType(String))
        d.Columns.Add("Férias Concedidas Atual", GetType(Double))
        d.Columns.Add("Férias Acumuladas Atual", GetType(Double))
        d.Columns.Add("Férias Gozadas Atual", GetType(Double))
        d.Columns.Add("Férias Faltas Atual", GetType(Double))
        d.Columns.Add("Recalculou", GetType(String))
        d.Columns.Add("Férias Concedidas Recalc.", GetType(String))
        d.Columns.Add("Férias Acumuladas Recalc.", GetType(String))
        d.Columns.Add("Férias Gozadas Recalc.", GetType(String))
        d.Columns.Add("Férias Faltas Recalc.", GetType(String))
        d.AcceptChanges()
        For Each r As DataGridViewRow In DGTempoServico.Rows
            Dim t As DTOTempoServicoRecalcFerias = r.Tag
            ' Most columns come from the tagged DTO, but the four recalculated columns are read
            ' from the grid cells, so they are empty strings for rows without results.
            d.Rows.Add(t._NumProcesso, t._Nome, If(t._Docente = True, "D", "ND"), t._NomeVinculo,
                       t._FeriasConcedidasAtual, t._FeriasAcumuladasAtual, t._FeriasGozadasAtual, t._FeriasFaltasAtual, If(t._Recalculou, "Sim", "Não"), CStr(r.Cells(dgtConcedidasRecalc.Name).Value), CStr(r.Cells(dgtAcumuladaRecalc.Name).Value), CStr(r.Cells(dgtGozadasRecalc.Name).Value), CStr(r.Cells(dgtFaltasRecalc.Name).Value))

        Next

        MyBase.SendFile(d.ExportToNewByteArrayExcel(), "RecalculoFeriasConcedias.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        Me.Cursor = Cursors.WaitCursor
        Dim totalRecalcular As Integer = GetTotalRegistosRecalcular()
        If totalRecalcular = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação", "Não indicou nenhum registo")
            Exit Sub
        End If
        ' At least one row must be ticked before the background recalculation starts.
        AbreProgress()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AbreProgress()
        ' Cleared first so an error from a previous run isn't shown again after this one.
        _ErroBarraProgresso = ""
        ' The key passed to the progress form combines a fixed prefix with the user/IP log text.
        PBar = New FrmProgressBar(("RecalTemServFerias" & _UtilizadorLOG), True)
        PBar.SetTitle("RECALCULAR FÉRIAS CONCEDIDAS")
        ' MostraResultados is handed to the progress form before the task starts, so it is set up
        ' to show the outcome once RecalculaFerias ends.
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf RecalculaFerias)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' On error the grid is left as it was and the save button stays hidden, so nothing from a
    ''' failed run can be saved.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            ' Rebuilds from the in-memory _Ldto without reloading, so values the recalculation
            ' left on those same DTO objects appear in the recalculated columns.
            PreencheGrid()
            btnGravar.Visible = True
        End If
    End Sub

    Private Sub cmbVinculo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbVinculo.SelectedValueChanged
        ' Comparing with the Tag skips rebuilds when the event fires without the value really
        ' changing.
        If Inicio = False AndAlso cmbVinculo.SelectedItem IsNot Nothing AndAlso
            CType(cmbVinculo.Tag, String) <> CType(cmbVinculo.SelectedValue, String) Then

            cmbVinculo.Tag = CStr(cmbVinculo.SelectedValue)
            PreencheGrid()
        End If
    End Sub

    Private Sub cmbDocente_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDocente.SelectedValueChanged
        ' Same guard as the vinculo combo: ignored during start-up and when the value is
        ' unchanged.
        If Inicio = False AndAlso cmbDocente.SelectedItem IsNot Nothing AndAlso
            CType(cmbDocente.Tag, String) <> CType(cmbDocente.SelectedValue, String) Then

            cmbDocente.Tag = CStr(cmbDocente.SelectedValue)
            PreencheGrid()
        End If
    End Sub

    Private Sub chkRegistoJaCalculados_CheckedChanged(sender As Object, e As EventArgs) Handles chkRegistoJaCalculados.CheckedChanged
        ' Switching between processed and not-yet-processed rows rebuilds the grid, which also
        ' clears any ticks made so far.
        If Inicio = False Then
            PreencheGrid()
        End If
    End Sub
End Class
