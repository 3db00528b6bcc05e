' The service-period dialog's date, school, schedule and absence handlers and its service-time calculation, as its IGEFE twin (JTempoServicoIgefe.Calculos) does them.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

Partial Public Class JTempoServico

    ''' <summary>The grid's line opened for editing (Nothing: a new absence).</summary>
    Private LinhaFaltaEditada As DataGridViewRow

    ''' <summary>
    ''' Reacts to the school year being chosen. For a new record it proposes the start date and sets
    ''' the professionalization boxes. It copies the last record when NovoRegisto is set, relabels
    ''' the schedule figures and, for a new record, refreshes the salary tooltips. Nothing runs
    ''' while no year is selected or PodePreencherAvaliacao is off.
    ''' </summary>
    Private Sub CmbAnoLectivo_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbAnoLectivo.SelectedValueChanged

        If CmbAnoLectivo.SelectedItem Is Nothing Or Not PodePreencherAvaliacao Then
            Exit Sub
        End If

        ' Only a record not yet saved (_PK_PessoalTempoServico = 0) gets a proposed start date.
        ' Teachers' years start on 1 September and other staff's on 1 January, so choosing 2015
        ' gives "01-09-2015" or "01-01-2015".
        If Me._PK_PessoalTempoServico = 0 Then
            If Docente Then
                If CInt(CmbAnoLectivo.SelectedValue) > 0 Then
                    If ckbNestaEscola.Checked Then
                        txtDataInicio.Text = "01-09-" & CInt(CmbAnoLectivo.SelectedValue)

                        ' Whether the year's competition counts after professionalization decides
                        ' which of the two boxes can be typed in; CalculaTempoServico later puts 0
                        ' in the other one. For a year of 0 or less, both boxes stay open.
                        ConcursoDepoisProf = ServicoTempoServico.VerificaConcursoDepoisProfissionalizacao(Me._FK_Funcionario, CInt(CmbAnoLectivo.SelectedValue))

                        TxtAntesProfissionalizacao.Enabled = Not ConcursoDepoisProf
                        TxtDepoisProfissionalizacao.Enabled = ConcursoDepoisProf
                    End If
                Else
                    TxtAntesProfissionalizacao.Enabled = True
                    TxtDepoisProfissionalizacao.Enabled = True
                End If

            Else


                If CInt(CmbAnoLectivo.SelectedValue) > 0 Then
                    txtDataInicio.Text = "01-01-" & CInt(CmbAnoLectivo.SelectedValue)
                End If


            End If
        End If

        If NovoRegisto Then
            CopiaDadosUltimoRegisto()
        End If

        Dim LocalAno As Integer

        LocalAno = CmbAnoLectivo.SelectedValue

        ' The label lists three FF figures. The middle one comes from GetFF_243 from 2016 for
        ' teachers and from 2017 for other staff; before that it is the fixed text 242, so 2015
        ' shows "H. FF (x/242/y)".
        If Docente = True Then
            If LocalAno >= 2016 Then
                lbHorario.Text = "H. FF (" & FFService.GetFF_111(LocalAno, "") & "/" & FFService.GetFF_243(LocalAno, "") & "/" & FFService.GetFF_123(LocalAno, 0, "") & ")"
            Else
                lbHorario.Text = "H. FF (" & FFService.GetFF_111(LocalAno, "") & "/242/" & FFService.GetFF_123(LocalAno, 0, "") & ")"
            End If

        Else
            If LocalAno >= 2017 Then
                lbHorario.Text = "H. FF (" & FFService.GetFF_111(LocalAno, "") & "/" & FFService.GetFF_243(LocalAno, "") & "/" & FFService.GetFF_123(LocalAno, 0, "") & ")"
            Else
                lbHorario.Text = "H. FF (" & FFService.GetFF_111(LocalAno, "") & "/242/" & FFService.GetFF_123(LocalAno, 0, "") & ")"
            End If

        End If


        ' Runs after CopiaDadosUltimoRegisto, so the tooltips use the schedules just copied.
        If NovoRegisto Then
            CalculaVencBaseHorario()
        End If

    End Sub

    Private Sub DGFaltas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFaltas.CellDoubleClick

        ' A double-click on the header row (index -1) is ignored; any other row is opened in the
        ' edit panel.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim TemposFalta As DTOPessoalTempoServFaltas = CType(DGFaltas.Rows(e.RowIndex).Tag, DTOPessoalTempoServFaltas)


        ' The line's PK and its grid row stay in the form while the panel is open.
        ' FaltasDescontoInicial keeps the days discounted before the edit.
        Me.PK_PessoalTempoServFaltas = TemposFalta.PK_PessoalTempoServFaltas
        LinhaFaltaEditada = DGFaltas.Rows(e.RowIndex)

        cmbTipoFalta.SelectedValue = TemposFalta.FK_Falta

        txtDiasFalta.Text = TemposFalta.Dias_Falta
        txtTemposFalta.Text = TemposFalta.Tempos_Falta

        txtDiasDescontar.Text = TemposFalta.Descontar_Dias
        txtTemposDescontar.Text = TemposFalta.Descontar_Tempos

        FaltasDescontoInicial = TemposFalta.Descontar_Dias

        SplitContainer1.Panel2Collapsed = False

    End Sub

    Private Sub btApagarFalta_Click(sender As Object, e As EventArgs) Handles btApagarFalta.Click

        ' The edit panel is closed first. A line must be selected, and it is deleted only after
        ' the user answers yes (ApagaFalta).
        SplitContainer1.Panel2Collapsed = True

        If DGFaltas.CurrentRow Is Nothing Then
            MostraMessageBox("Apagar Falta", "Não indicou a falta que pretende apagar.")
            Exit Sub
        End If

        Dim MyYesOrNoMessageBox As New MyYesOrNoMessageBox

        MyYesOrNoMessageBox.TituloMensagem = "Eliminar Falta"
        MyYesOrNoMessageBox.ConteudoMensagem = "Eliminar o registo seleccionado?"

        AddHandler MyYesOrNoMessageBox.BotaoSimClicked, AddressOf ApagaFalta

        MyYesOrNoMessageBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the grid's current line. The log entry is written first, while the line's data still
    ''' exists, and then the line is deleted in the database and removed from the grid.
    ''' </summary>
    Private Sub ApagaFalta()

        Dim CurRow As DataGridViewRow = DGFaltas.CurrentRow

        Dim TempoServFalta As DTOPessoalTempoServFaltas = CType(CurRow.Tag, DTOPessoalTempoServFaltas)

        Dim SaveFK_PessoalTempoServFaltas As Integer = 0
        Dim SaveFK_PessoalTempoServico As String = ""
        Dim SaveFK_Falta As String = "Apagar"


        ' The log call gets "Apagar" where the absence kind goes, 0 and "" for the record keys,
        ' and zeros for the amounts.
        ServicoTempoServico.SaveLogFaltasTempoServico(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), TempoServFalta, 0, "", 0, 0, 0, SaveFK_Falta, SaveFK_PessoalTempoServFaltas, SaveFK_PessoalTempoServico, Me._FK_Funcionario, UserHelper.LogUtilizadorIP)

        ServicoPessoal.ApagaPessoalTempoServicoFalta(TempoServFalta.PK_PessoalTempoServFaltas, UserHelper.LogUtilizadorIP)

        DGFaltas.Rows.Remove(CurRow)
        ' The discount box becomes the sum of the remaining lines' days to discount. For example,
        ' with lines of 3 and 2 days, deleting the 3 leaves 2.
        txtDescontar.Text = DGFaltas.Rows.Cast(Of DataGridViewRow)().Sum(Function(l) CType(l.Tag, DTOPessoalTempoServFaltas).Descontar_Dias)
        ' With the automatic calculation on, the counters follow the delete as Recalcular gives them.
        If ckbNestaEscola.Checked Then CalculaTempoServico()

        DGFaltas.Update()

    End Sub

    ''' <summary>
    ''' Asks for the start date in JInsereDataGeral, which does not accept an empty answer here, and
    ''' recalculates through ColocaDataInicio once a date comes back. Without a school year nothing
    ''' opens.
    ''' </summary>
    Private Sub txtDataInicio_Click(sender As Object, e As EventArgs) Handles txtDataInicio.Click

        If CmbAnoLectivo.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim NovaData As New JInsereDataGeral

        AddHandler NovaData.NovaData, AddressOf ColocaDataInicio

        Dim DataForm As String = ""
        If IsDate(txtDataInicio.Text) Then
            DataForm = CDateMinha(txtDataInicio.Text).ToShortDateString
        End If
        NovaData.PopulateForm("Data de Início", DataForm, False)

        NovaData.ShowDialog()

    End Sub

    ''' <summary>
    ''' Works like the start date, but an empty or invalid end date is replaced by a suggestion: the
    ''' end of the school year for teachers and the end of the civil year for other staff.
    ''' </summary>
    Private Sub txtDataTermo_Click(sender As Object, e As EventArgs) Handles txtDataTermo.Click

        If CmbAnoLectivo.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim NovaData As New JInsereDataGeral

        AddHandler NovaData.NovaData, AddressOf ColocaDataTermo

        Dim DataForm As String = ""
        If IsDate(txtDataTermo.Text) Then
            DataForm = CDateMinha(txtDataTermo.Text).ToShortDateString
        End If

        If DataForm = "" Then
            If CInt(CmbAnoLectivo.SelectedValue) > 0 Then
                If Docente Then
                    ' & binds more loosely than +, so the year is incremented first: school year
                    ' 2015 gives "31-08-2016".
                    DataForm = "31-08-" & CInt(CmbAnoLectivo.SelectedValue) + 1
                Else
                    DataForm = "31-12-" & CInt(CmbAnoLectivo.SelectedValue)
                End If
            End If
        End If

        NovaData.PopulateForm("Data de Termo", DataForm, False)

        NovaData.ShowDialog()

    End Sub


    Private Sub ColocaDataInicio(ByVal Data As String)
        txtDataInicio.Text = Data

        CalculaTempoServico()
    End Sub

    Private Sub ColocaDataTermo(ByVal Data As String)
        txtDataTermo.Text = Data

        CalculaTempoServico()
    End Sub

    ''' <summary>
    ''' Works out the record's service-time counters from the dates, schedules and absences. The
    ''' days elapsed, minus the absences' discounts, give the seniority, competition (before or
    ''' after professionalization), retirement and progression days. It then fills the absence grid
    ''' and the holiday figures. Nothing is calculated while the automatic calculation box
    ''' (ckbNestaEscola) is off, the start date is not a date or no year is chosen.
    ''' </summary>
    Private Sub CalculaTempoServico()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        If CmbAnoLectivo.SelectedItem Is Nothing Or Not IsDate(txtDataInicio.Text) Or Not (ckbNestaEscola.Checked) Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Exit Sub
        End If

        Dim Ano As Integer = CmbAnoLectivo.SelectedValue
        Dim de As Date = CDateMinha(txtDataInicio.Text)
        Dim ate As Date = Now.Date

        ' AndAlso binds more tightly than OrElse. The competition flag is therefore re-read for a
        ' new record, or for a saved record not marked as at this school whose box is now checked.
        If _PK_PessoalTempoServico = 0 OrElse Not Tempo.Esta_Escola AndAlso ckbNestaEscola.Checked Then
            If (Docente) AndAlso Not CmbAnoLectivo.SelectedItem Is Nothing Then
                If (CInt(CmbAnoLectivo.SelectedValue) > 0) Then
                    ConcursoDepoisProf = ServicoTempoServico.VerificaConcursoDepoisProfissionalizacao(_FK_Funcionario, CInt(CmbAnoLectivo.SelectedValue))
                End If
            End If
        End If

        ' Without an end date, the period runs to the end of the school year (31 August of the
        ' next year, for teachers) or of the civil year. For example, a start of 01-09-2015 with
        ' no end gives 31-08-2016.
        If IsDate(txtDataTermo.Text) Then
            ate = CDateMinha(txtDataTermo.Text)
        Else
            If Docente Then
                ate = CDateMinha("31-08-" & CInt(Ano) + 1)
            Else
                ate = CDateMinha("31-12-" & CInt(Ano))
            End If

        End If

        Dim HorarioCompleto As Double = 0
        Dim HorarioIncompletoTotal As Double = 0

        Dim FaltasListaDesconto As New List(Of DTOPessoalTempoServFaltas)

        Dim DiasDescontoAntiguidade As Integer = 0
        Dim DiasDescontoProgressao As Integer = 0
        Dim DiasDescontoConcurso As Integer = 0
        Dim DiasDescontoAposentacao As Integer = 0
        Dim DiasDescontoProgressaoNovo As Integer = 0

        ' Blank boxes count as 0. The incomplete schedule is the sum of the 111, 123 and 242
        ' boxes.
        If Trim(txtHorarioCompleto.Text) <> "" Then
            HorarioCompleto = CDbl(txtHorarioCompleto.Text)
        End If

        If Trim(txtHorario111.Text) <> "" Then
            HorarioIncompletoTotal = CDbl(txtHorario111.Text)
        End If

        If Trim(txtHorario123.Text) <> "" Then
            HorarioIncompletoTotal += CDbl(txtHorario123.Text)
        End If

        If Trim(txtHorario242.Text) <> "" Then
            HorarioIncompletoTotal += CDbl(txtHorario242.Text)
        End If

        ' A start after the end stops the calculation and leaves the counters as they were.
        If de > ate Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Exit Sub
        Else
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        End If


        Dim DiasDecorridos As Integer = ServicoTempoServico.DaTempoDecorrido(de, ate, HorarioCompleto, HorarioIncompletoTotal, Docente, Ano)

        Dim DiasDecorridosMeiaJ As Integer = DiasDecorridos


        ' Only the retirement counter uses the half-day count; the other counters use
        ' DiasDecorridos.
        If chkMeiaJornada.Checked = True Then
            DiasDecorridosMeiaJ = ServicoTempoServico.DaTempoDecorrido_MeiaJornada(Me._FK_Funcionario, de, ate, HorarioCompleto, HorarioIncompletoTotal, DiasDecorridos)
        End If

        Dim DecorridoProgressao As Integer = ServicoTempoServico.GetDecorridoParaProgressao(Ano, Docente, de, ate, Me._FK_Funcionario, HorarioCompleto, HorarioIncompletoTotal)

        txtDecorrido.Text = DiasDecorridos

        ListaValoresTemposDescontar = ServicoTempoServico.CalculaFaltasADescontar(_FK_Funcionario, Ano, de, ate, Docente, _PK_PessoalTempoServico)

        ' Only the register's absences that belong to this record are summed, matched on the
        ' record key (0 for a new record). Each one also becomes a grid line, with its seniority
        ' discount as the days to discount.
        For Each Falta As DTOListaFaltasDescontaTempoServico In ListaValoresTemposDescontar
            If Falta.FK_PessoalTempoServico = Me._PK_PessoalTempoServico Then
                DiasDescontoAntiguidade += Falta.Descontar_Antiguidade
                DiasDescontoProgressao += Falta.Descontar_Progressao
                DiasDescontoConcurso += Falta.Descontar_Concurso
                DiasDescontoAposentacao += Falta.Descontar_Aposentacao
                ' The progression discount is added to both progression totals; TxtProgressao is
                ' built from DiasDescontoProgressaoNovo.
                DiasDescontoProgressaoNovo += Falta.Descontar_Progressao
                FaltasListaDesconto.Add(New DTOPessoalTempoServFaltas(0, _PK_PessoalTempoServico, Falta.PK_Falta, Falta.Descricao_Falta, Falta.Dias_Faltas, Falta.TemposHoras_Faltas, Falta.Descontar_Antiguidade, 0))
            End If
        Next

        ' The lines typed by hand, of kinds the absence register doesn't give, stay and discount as their kind says.
        For Each Falta In DGFaltas.Rows.Cast(Of DataGridViewRow)().Select(Function(l) CType(l.Tag, DTOPessoalTempoServFaltas)).Where(Function(f) Not FaltasListaDesconto.Exists(Function(c) c.FK_Falta = f.FK_Falta)).ToList()
            FaltasListaDesconto.Add(Falta)
            ' The kind's discount rule says which counters a hand-typed line reduces. A kind with
            ' no rule stays in the grid but discounts nothing, and retirement is reduced only
            ' under the Apos_Total rule.
            Dim Desconto As DTOFaltaDescontoTempoServ = ServicoFaltas.VerificaTipoDescontoFalta(Falta.FK_Falta)
            If Desconto Is Nothing Then Continue For
            If Desconto.Antig_30Mais Or Desconto.Antig_Total Then DiasDescontoAntiguidade += Falta.Descontar_Dias
            If Desconto.Prog_30Mais Or Desconto.Prog_Total Then DiasDescontoProgressao += Falta.Descontar_Dias : DiasDescontoProgressaoNovo += Falta.Descontar_Dias
            If Desconto.Conc_30Mais Or Desconto.Conc_Total Then DiasDescontoConcurso += Falta.Descontar_Dias
            If Desconto.Apos_Total Then DiasDescontoAposentacao += Falta.Descontar_Dias
        Next


        ' With a partial schedule, the discounted days are converted by
        ' CalculaDiasPorHorarioIncompleto. When both schedules are equal, including when both are
        ' blank, the days stay as summed.
        If HorarioCompleto <> HorarioIncompletoTotal Then
            DiasDescontoAntiguidade = ServicoTempoServico.CalculaDiasPorHorarioIncompleto(DiasDescontoAntiguidade, Docente, HorarioIncompletoTotal, HorarioCompleto, Ano)
            DiasDescontoProgressao = ServicoTempoServico.CalculaDiasPorHorarioIncompleto(DiasDescontoProgressao, Docente, HorarioIncompletoTotal, HorarioCompleto, Ano)
            DiasDescontoConcurso = ServicoTempoServico.CalculaDiasPorHorarioIncompleto(DiasDescontoConcurso, Docente, HorarioIncompletoTotal, HorarioCompleto, Ano)
            DiasDescontoAposentacao = ServicoTempoServico.CalculaDiasPorHorarioIncompleto(DiasDescontoAposentacao, Docente, HorarioIncompletoTotal, HorarioCompleto, Ano)
            DiasDescontoProgressaoNovo = ServicoTempoServico.CalculaDiasPorHorarioIncompleto(DiasDescontoProgressaoNovo, Docente, HorarioIncompletoTotal, HorarioCompleto, Ano)
        End If

        TxtAntiguidade.Text = DiasDecorridos - DiasDescontoAntiguidade

        ' The competition days go wholly into one box and the other shows 0, as ConcursoDepoisProf
        ' decides.
        If ConcursoDepoisProf = False Then
            TxtAntesProfissionalizacao.Text = DiasDecorridos - DiasDescontoConcurso
            TxtDepoisProfissionalizacao.Text = "0"
        Else
            TxtAntesProfissionalizacao.Text = "0"
            TxtDepoisProfissionalizacao.Text = DiasDecorridos - DiasDescontoConcurso
        End If

        TxtAposentacao.Text = DiasDecorridosMeiaJ - DiasDescontoAposentacao

        Dim DiasProgressaoNovos As Integer = DecorridoProgressao - DiasDescontoProgressaoNovo

        ' Progression never goes below zero: 30 days elapsed for progression with 45 to discount
        ' gives 0.
        If DiasProgressaoNovos < 0 Then
            DiasProgressaoNovos = 0
        End If

        TxtProgressao.Text = DiasProgressaoNovos

        txtDescontar.Text = DiasDescontoAntiguidade

        PreencheFaltas(FaltasListaDesconto)

        CalculaValoresFerias()

        ' Set only here, at the end of a full run; the early exits leave it unchanged.
        CalculouTempoServico = True

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the holiday boxes (granted, taken, accumulated and holiday absences). It runs only for
    ''' a year of 0 or more, and only when ServicoTempoServico reports that this record is the last
    ''' of the person's year.
    ''' </summary>
    Private Sub CalculaValoresFerias()

        Dim Ano As Integer = CInt(CmbAnoLectivo.SelectedValue)

        If Ano < 0 Then
            Exit Sub
        End If

        If Not ServicoTempoServico.VerificaUltimoRegistoNoAno(Me._FK_Funcionario, Ano, Me._PK_PessoalTempoServico) Then
            Exit Sub
        End If

        Dim de As Date = Date.MinValue
        Dim ate As Date = Date.MinValue

        ' The holiday period is the school year for teachers (1 September to 31 August of the next
        ' year) and the civil year for others. For 2015 that gives 01-09-2015 to 31-08-2016, or
        ' 01-01-2015 to 31-12-2015.
        If Docente Then
            de = New Date(Ano, 9, 1)
            ate = New Date(Ano + 1, 8, 31)
        Else
            de = New Date(Ano, 1, 1)
            ate = New Date(Ano, 12, 31)
        End If

        ' Seniority is taken from the box that CalculaTempoServico fills. It counts as 0 for 2020
        ' and 2021, and also for 2022 for non-teaching staff.
        Dim NumeroAntiguidade As Integer = TxtAntiguidade.Text


        Select Case Ano
            Case 2020
                NumeroAntiguidade = 0
            Case 2021
                NumeroAntiguidade = 0
            Case 2022
                If Not Docente Then
                    NumeroAntiguidade = 0
                End If

        End Select

        ' As in CalculaTempoServico, a blank schedule box counts as 0.
        Dim HorarioCompleto As Integer = If(Trim(txtHorarioCompleto.Text) <> "", CInt(txtHorarioCompleto.Text), 0)
        Dim Horario111 As Integer = If(Trim(txtHorario111.Text) <> "", CInt(txtHorario111.Text), 0)
        Dim Horario123 As Integer = If(Trim(txtHorario123.Text) <> "", CInt(txtHorario123.Text), 0)
        Dim Horario242 As Integer = If(Trim(txtHorario242.Text) <> "", CInt(txtHorario242.Text), 0)

        Dim TotHorarioIncompleto As Integer = Horario111 + Horario123 + Horario242

        ' True when the complete schedule equals the sum of the partial ones; it is passed on to
        ' the accumulated-holiday count.
        Dim SemHorarioIncompleto As Boolean = HorarioCompleto = TotHorarioIncompleto

        Dim DataVerif As Date = New Date(1900, 1, 1).Date

        ' An end date shorter than 8 characters is not read, and 1 January 1900 is passed instead.
        If Trim(txtDataTermo.Text).Length >= 8 Then
            DataVerif = CDateMinha(txtDataTermo.Text)
        End If


        ' Teachers' granted holidays are requested for the year after the school year's start
        ' (2016 for 2015). The accumulated count below reads this box, so it must be filled first.
        txtFeriasConcedidas.Text = ServicoTempoServico.GetTotalFeriasConcedidas(Me._PK_PessoalTempoServico, Me._FK_Funcionario, Docente, If(Docente, Ano + 1, Ano), CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), NumeroAntiguidade, DataVerif)

        txtFeriasGozadas.Text = ServicoTempoServico.DaTotalFeriasGozadasParaTempoServico(Me._FK_Funcionario, Docente, de, ate)

        txtFeriasAcumuladas.Text = ServicoTempoServico.GetTotalFeriasAcumuladas(Me._FK_Funcionario, Me.Docente, CInt(txtFeriasConcedidas.Text), Ano, SemHorarioIncompleto, TotHorarioIncompleto)

        txtFeriasFaltas.Text = ServicoTempoServico.DaTotalFaltasFeriasParaTempoServico(Me._FK_Funcionario, Docente, Ano, de, ate, HorarioCompleto)

    End Sub

    Private Sub cmdRecalcular_Click(sender As Object, e As EventArgs) Handles cmdRecalcular.Click

        ' Recalculates only after a yes. CalculaTempoServico still does nothing while the
        ' automatic calculation box is off.
        Dim myYesOrNoMessageBox As New MyYesOrNoMessageBox

        myYesOrNoMessageBox.TituloMensagem = "Tempo Serviço"
        myYesOrNoMessageBox.ConteudoMensagem = "Recalcular Tempo de Serviço?"

        AddHandler myYesOrNoMessageBox.BotaoSimClicked, AddressOf CalculaTempoServico

        myYesOrNoMessageBox.ShowDialog()


    End Sub

    Private Sub txtDiasFalta_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDiasFalta.EnterKeyDown

        ' Pressing Enter in the days box works out the discount for the chosen kind. It needs a
        ' number of days and a selected kind.
        If IsNumeric(txtDiasFalta.Text) And Not cmbTipoFalta.SelectedItem Is Nothing Then
            CalculaDescontoDiasFaltas(CInt(cmbTipoFalta.SelectedValue), txtDiasFalta.Text)
        End If

    End Sub

    Private Sub JTempoServico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Editing any of the absence fields marks the panel as changed, and the warning is
        ' attached to btGravarFalta.
        dirtyWarning.SetWarningControl(btGravarFalta)
        dirtyWarning.SetControlsToHandlerWhenDirty(cmbTipoFalta, txtDiasFalta, txtDiasDescontar, txtTemposFalta, txtTemposDescontar)
    End Sub

    ''' <summary>
    ''' Applies to non-teaching staff only. Ticking the AEC box shows the before and after
    ''' professionalization boxes side by side and sets ConcursoDepoisProf, so CalculaTempoServico
    ''' puts the competition days in the after box. Unticking hides both boxes and resets the flag.
    ''' </summary>
    Private Sub chkDocenteAEC_CheckedChanged(sender As Object, e As EventArgs) Handles chkDocenteAEC.CheckedChanged
        If Docente = False Then
            If chkDocenteAEC.Checked = True Then
                lblDepoisP.Visible = True
                TxtDepoisProfissionalizacao.Visible = True
                ConcursoDepoisProf = True

                TxtAntesProfissionalizacao.Visible = True

                TxtAntesProfissionalizacao.Left = 320
                lblAntesP.Left = 0
                lblDepoisP.Left = 120
                lblDepoisP.Width = 190
                lblDepoisP.Text = "Antes/Depois Profissionalização"

            Else
                lblDepoisP.Visible = False
                TxtDepoisProfissionalizacao.Visible = False
                ConcursoDepoisProf = False

                TxtAntesProfissionalizacao.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows, as a tooltip on each partial schedule box, the pay for those hours from
    ''' GetVencBase_VencHorario. The tooltips are cleared first, so a box emptied or set to 0 loses
    ''' its old amount.
    ''' </summary>
    Private Sub CalculaVencBaseHorario()

        ToolTip1.SetToolTip(txtHorario111, "")
        ToolTip1.SetToolTip(txtHorario242, "")
        ToolTip1.SetToolTip(txtHorario123, "")


        If CmbAnoLectivo.SelectedItem Is Nothing Or CInt(CmbAnoLectivo.SelectedValue) < 0 Then
            Exit Sub
        End If

        Dim HorCompleto As Double = 0

        Dim Hor111 As Double = 0
        Dim Hor242 As Double = 0
        Dim Hor123 As Double = 0

        ' Boxes that are not numbers count as 0. With no complete schedule, no amount is shown.
        If IsNumeric(txtHorarioCompleto.Text) Then
            HorCompleto = CDblMinha(txtHorarioCompleto.Text)
        End If

        If IsNumeric(txtHorario111.Text) Then
            Hor111 = CDblMinha(txtHorario111.Text)
        End If

        If IsNumeric(txtHorario242.Text) Then
            Hor242 = CDblMinha(txtHorario242.Text)
        End If

        If IsNumeric(txtHorario123.Text) Then
            Hor123 = CDblMinha(txtHorario123.Text)
        End If

        If HorCompleto = 0 Then
            Exit Sub
        End If

        Dim LocalPessoal As New InovarDal.DALPESSOAL.Pessoal(Me._FK_Funcionario)

        Dim indice As Integer = 0

        ' The person's index is used when it is set; otherwise 0 is used.
        If LocalPessoal.IndiceHasValue Then
            indice = CInt(LocalPessoal.Indice)
        End If

        If Hor111 > 0 Then
            ' Each partial schedule is priced against the complete one; the tooltip shows the
            ' tuple's second value.
            Dim VencimentosHorario As Tuple(Of Double, Double) = New UtilVencimentosNew().GetVencBase_VencHorario(LocalPessoal, CInt(CmbAnoLectivo.SelectedValue), Me.Docente, indice, UserHelper.IDDaEscola, HorCompleto, Hor111)
            ToolTip1.SetToolTip(txtHorario111, "Vencimento: " & VencimentosHorario.Item2)
        End If

        If Hor242 > 0 Then
            Dim VencimentosHorario As Tuple(Of Double, Double) = New UtilVencimentosNew().GetVencBase_VencHorario(LocalPessoal, CInt(CmbAnoLectivo.SelectedValue), Me.Docente, indice, UserHelper.IDDaEscola, HorCompleto, Hor242)
            ToolTip1.SetToolTip(txtHorario242, "Vencimento: " & VencimentosHorario.Item2)
        End If

        If Hor123 > 0 Then
            Dim VencimentosHorario As Tuple(Of Double, Double) = New UtilVencimentosNew().GetVencBase_VencHorario(LocalPessoal, CInt(CmbAnoLectivo.SelectedValue), Me.Docente, indice, UserHelper.IDDaEscola, HorCompleto, Hor123)
            ToolTip1.SetToolTip(txtHorario123, "Vencimento: " & VencimentosHorario.Item2)
        End If

    End Sub

    ''' <summary>
    ''' Enter on any of the three partial schedule boxes refreshes all three tooltips.
    ''' </summary>
    Private Sub txtHorario111_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHorario111.EnterKeyDown

        CalculaVencBaseHorario()

    End Sub

    Private Sub txtHorario242_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHorario242.EnterKeyDown

        CalculaVencBaseHorario()

    End Sub

    Private Sub txtHorario123_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHorario123.EnterKeyDown

        CalculaVencBaseHorario()

    End Sub

    ''' <summary>
    ''' A double-click on either the code or the name opens the school search, and PesquisouEscola
    ''' writes both back.
    ''' </summary>
    Private Sub txtCodEscola_DoubleClick(sender As Object, e As EventArgs) Handles txtCodEscola.DoubleClick, TxtEscola.DoubleClick

        Dim NovoForm As New JPesquisarEscola

        AddHandler NovoForm.EscolheuEscola, AddressOf PesquisouEscola

        NovoForm.PopulateForm()

        NovoForm.ShowDialog()

    End Sub

    Private Sub PesquisouEscola(ByVal CodEscola As String, NomeEscola As String)
        txtCodEscola.Text = CodEscola
        TxtEscola.Text = NomeEscola
    End Sub

    Private Sub txtCodEscola_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtCodEscola.EnterKeyDown

        ' A code that is not a number only clears the name. A numeric code looks the school up,
        ' and the name is taken from the second item of the returned list.
        If Not IsNumeric(txtCodEscola.Text) Then
            TxtEscola.Text = ""
            Exit Sub
        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim EscolaService As New DadosEscolaService
        Dim NomeEscola As List(Of String) = EscolaService.DaDadosEscolaPeloCodigo(txtCodEscola.Text)

        TxtEscola.Text = NomeEscola.Item(1)


        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>Splits the stored accumulated period into one period a year, once the user confirms; the tab then reloads its list.</summary>
    Private Sub btAcumulado_Click(sender As Object, e As EventArgs) Handles btAcumulado.Click
        Dim Pergunta As New MyYesOrNoMessageBox With {.TituloMensagem = "Tempo Serviço", .ConteudoMensagem = "Desdobrar o registo acumulado num registo por ano?"}
        AddHandler Pergunta.BotaoSimClicked, AddressOf DesdobraAcumulado
        Pergunta.ShowDialog()
    End Sub

    Private Sub DesdobraAcumulado()
        ' A result of 0 from DesdobraRegistoAcumulado is treated as a record without its start and
        ' end dates, and the window stays open. Otherwise the window closes before
        ' DesdobrouTempoServicoAcumulado is raised.
        If ServicoTempoServico.DesdobraRegistoAcumulado(_PK_PessoalTempoServico, Docente, UserHelper.LogUtilizadorIP) = 0 Then
            MostraMessageBox("Tempo Serviço", "O registo acumulado precisa das datas de início e de termo.")
            Exit Sub
        End If
        Me.Close()
        RaiseEvent DesdobrouTempoServicoAcumulado()
    End Sub

End Class
