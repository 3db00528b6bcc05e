' Builds a holiday-request form for one staff member: it shows the leave balance, a yearly
' calendar of existing absences and requests, and a grid of the days picked for the request.
' PopulateForm sets the period (school year for teachers, civil year otherwise) and fills the
' balance, combos and calendar. Calendar clicks reach PicouDia, which edits _ListaDias and
' rebuilds the grid. The running total is checked against _TotalMinutosDisponivel. CmdGravar_Click
' validates the grid, saves one communication per day under a shared group, deletes pending
' requests that were dropped, emails subscribers and raises CriouPedido.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Extensions
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_.UtilService
Imports InovarServices.Pessoal


Public Class JPedidoFerias
    ''' <summary>
    ''' Absence letters treated as holiday types; the calendar colours them and the type combo lists
    ''' them.
    ''' </summary>
    Private Const _TIPO_FALTA_FERIAS As String = "F56"
    Private Const _TIPO_FALTA_FERIAS_NAO_DESCONTADAS As String = "F55"
    Private Const _TIPO_FALTA_FERIAS_ECCE As String = "F94"
    Private Const _TIPO_FALTA_FERIAS_DOC_SFA_DESC As String = "F51" '298
    Private Const _TIPO_FALTA_FERIAS_DOC_SFA_N_DESC As String = "F52" '299

    ''' <summary>
    ''' Raised after a save or delete has finished and the form is closed.
    ''' </summary>
    Public Event CriouPedido()
    Private sComun As New ComunicacaoFaltaService
    Private _FKPessoal As Integer = 0
    ''' <summary>
    ''' Days currently in the request, each paired with an absence type id; it is the source of the
    ''' grid rows.
    ''' </summary>
    Private _ListaDias As New List(Of System.Tuple(Of DateTime, Integer))
    Private _AnoLetivo As Integer = 0
    Private _AnoCivil As Integer = 0
    Private _Docente As Boolean = False
    Private _DataInicio As DateTime = Nothing
    Private _DataFim As DateTime = Nothing
    Private _LogUser As String = ""
    ''' <summary>
    ''' Leave still available in minutes, set by PreencheFeriasDireito and compared against the grid
    ''' total in AtualizaLabelTotal and CmdGravar_Click.
    ''' </summary>
    Private _TotalMinutosDisponivel As Integer = 0
    ''' <summary>
    ''' Group id shared by every communication saved in one request; 0 until it is taken from an
    ''' existing request or allocated at save time.
    ''' </summary>
    Private _GrupoComunicacao As Integer = 0
    ''' <summary>
    ''' Pending holiday requests already stored (PK_FaltaFuncionario = 0), loaded by
    ''' PreencheCalendario; used at save to reuse communication ids and to delete days that were
    ''' dropped.
    ''' </summary>
    Private _ListaPedidosOriginais As New List(Of DTORegistoFaltasFuncionario)
    ''' <summary>
    ''' Hours of those stored requests by date, with -9 for a half day to match the hours combo, so
    ''' the grid shows them again.
    ''' </summary>
    Private _DicHorasOriginais As New Dictionary(Of DateTime, Integer)
    Private _ListaPedidosRecusados As New List(Of AutorizarAprovarValidarService.DtoPedidoFeriasRecusado)
    Private _EmailParaNotificacao As New List(Of String)        'lista de emails de subscritos na escola para notificação de comunicação/ausências
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Loads the period, balance, combos, calendar and refused-request list for one person; it must
    ''' run before the form is used, because every other method reads the fields it sets.
    ''' </summary>
    Public Sub PopulateForm(FKPessoal As Integer, Docente As Boolean)

        Me.Cursor = Cursors.WaitCursor

        ' Warnings are turned off while the form is being filled and turned back on at the end of
        ' this method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me._FKPessoal = FKPessoal
        Me._Docente = Docente
        ' The school year is the number in the first four characters of AnoLectivoTexto.
        Me._AnoLetivo = CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4))
        Me._AnoCivil = UserHelper.AnoCivilAtivoNaSessao
        Me._LogUser = UserHelper.LogUtilizadorIP

        ' Addresses that CmdGravar_Click and EnviaEmail notify after a request is saved or
        ' removed.
        Me._EmailParaNotificacao = New AutorizarAprovarValidarService().GetEmailsParaEnvioNotificacao(UserHelper.EmailsParaComunicacaoFaltas, True, False, False, False, False)

        If Me._Docente Then
            ' For school year Y the period runs from September 1 of Y to September 15 of Y+1
            ' (August 31 plus 15 days).
            Me._DataInicio = New Date(_AnoLetivo, 9, 1).Date
            Me._DataFim = DateAdd(DateInterval.Day, 15, New Date(_AnoLetivo + 1, 8, 31).Date)
        Else
            Me._DataInicio = New Date(_AnoCivil, 1, 1).Date
            Me._DataFim = New Date(_AnoCivil, 12, 31).Date
        End If

        ' Order matters: the combos must exist before grid rows are added, and
        ' PreencheFeriasDireito must set _TotalMinutosDisponivel before PreencheCalendario can
        ' fill the grid and compute the total label.
        FillComboHoras()
        FillTipoFalta()
        PreencheFeriasDireito()
        PreencheCalendario()
        ' Teachers choose no hours; every teacher row counts as a full day of 420 minutes in the
        ' totals.
        If Me._Docente Then
            dgtCmbHoras.Visible = False
            dgtCmbTipoFalta.Width = 195
        End If

        ' Uses the school year for teachers and the civil year for other staff.
        Me._ListaPedidosRecusados = New AutorizarAprovarValidarService().GetListaPedidosFeriasRecusados(If(Me._Docente, Me._AnoLetivo, Me._AnoCivil), Me._FKPessoal, Me._Docente)
        ' The button appears only when there are refused requests to show.
        btPedidosRejeitados.Visible = Me._ListaPedidosRecusados.Count > 0

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub


#Region "Férias"

    ''' <summary>
    ''' Fills the one-row balance grid (granted, accumulated, taken, remaining) and stores the
    ''' remaining minutes. A day counts as 420 minutes throughout.
    ''' </summary>
    Private Sub PreencheFeriasDireito()

        'Quantidade de férias do ano
        'Quantidade de férias dada a mais
        Dim QtFeriasAno = 0, QtFeriasAcumuladas = 0, QtFeriasGozadas = 0

        Dim tsService As New TempoServicoService
        Dim dadosFeriasParaMarcacao As DTOPessoalTempoServico = tsService.GetDadosFeriasParaMarcacao(Me._FKPessoal, If(Me._Docente, Me._AnoLetivo, Me._AnoCivil))
        QtFeriasAno = dadosFeriasParaMarcacao.Ferias_Concedidas
        QtFeriasAcumuladas = dadosFeriasParaMarcacao.Ferias_Acumuladas
        ' Days counted as absences are subtracted from the total in whole days below.
        QtFeriasGozadas = tsService.DaTotalFeriasGozadasParaTempoServico(Me._FKPessoal, Me._Docente, Me._DataInicio.Date, Me._DataFim.Date)

        Dim totalFaltasFerias As Integer = tsService.DaTotalFaltasFeriasParaTempoServico(Me._FKPessoal, Me._Docente, If(Me._Docente, Me._AnoLetivo, Me._AnoCivil), Me._DataInicio.Date, Me._DataFim.Date, dadosFeriasParaMarcacao.Horario_Completo)

        Dim qtFeriasGozadasMinutos As Integer = tsService.DaTotalFeriasGozadasMinutos(Me._FKPessoal, Me._Docente, Me._DataInicio.Date, Me._DataFim.Date)
        ' Example: 22 granted, 3 accumulated, 1 absence day and 2100 minutes taken gives (22 + 3 -
        ' 1) * 420 - 2100 = 7980 minutes remaining.
        Dim TotalFeriasDezMinutos As Integer = ((QtFeriasAno + QtFeriasAcumuladas - totalFaltasFerias) * 420) - qtFeriasGozadasMinutos

        Dim diasTotal As String = FeriasHelper.FormataDiasHoras(QtFeriasAno * 420)

        If totalFaltasFerias > 0 Then
            If totalFaltasFerias = 1 Then
                diasTotal &= " (-" & totalFaltasFerias & " dia de falta)"
            Else
                diasTotal &= " (-" & totalFaltasFerias & " dias de faltas)"
            End If
        End If

        Dim diasAc As String = FeriasHelper.FormataDiasHoras(QtFeriasAcumuladas * 420)
        Dim diasGozados As String = FeriasHelper.FormataDiasHoras(qtFeriasGozadasMinutos)
        ' A negative balance is formatted from its absolute value with a leading minus sign.
        Dim diasDescontar As String = If(TotalFeriasDezMinutos >= 0, FeriasHelper.FormataDiasHoras(TotalFeriasDezMinutos), "-" & FeriasHelper.FormataDiasHoras(Math.Abs(TotalFeriasDezMinutos)))

        Me.DGTabelaDias.Rows.Add(
            diasTotal,
            diasAc,
            diasGozados,
            diasDescontar
        )

        ' The remaining column gets a grey background to set it apart from the other balance
        ' columns.
        dgtDiasPorMarcar.DefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)

        'o total de férias marcáveis , fica armazenado em memória
        'para não retirar mais do que o que resta, quando marcar no calendário
        _TotalMinutosDisponivel = TotalFeriasDezMinutos

    End Sub

#End Region

#Region "Falta"
    ''' <summary>
    ''' Builds the calendar entries from the person's absence records in the period. Records with
    ''' PK_FaltaFuncionario = 0 are pending communications and the rest are registered absences.
    ''' Pending holiday requests are loaded into the editable state of this form.
    ''' </summary>
    Private Sub PreencheCalendario()
        Dim fService As New FaltasService
        Dim TGService As New TabelasGeraisService
        Dim appointments As New List(Of Apointment)
        Dim feriasPorMes As New Dictionary(Of Integer, Integer)
        Dim feriados As New Dictionary(Of Date, String)
        ' Passed to the calendar as its default day length; the minute totals in this form use 420
        ' instead.
        Dim minutosPadraoDia = 360


        Dim originalLetras As New List(Of String) From {
            _TIPO_FALTA_FERIAS,
            _TIPO_FALTA_FERIAS_NAO_DESCONTADAS,
            _TIPO_FALTA_FERIAS_ECCE,
            _TIPO_FALTA_FERIAS_DOC_SFA_DESC,
            _TIPO_FALTA_FERIAS_DOC_SFA_N_DESC
        }

        'Preenche o dicionário de meses e anos para que as férias saiam.
        If Me._Docente Then
            ' For teachers, months 10 to 12 belong to the school year and months 1 to 9 to the
            ' following year, so September is shown in the later year.
            For i As Integer = 10 To 12
                feriasPorMes.Add(i, Me._AnoLetivo)
            Next

            For i As Integer = 1 To 9
                feriasPorMes.Add(i, Me._AnoLetivo + 1)
            Next

            For Each fer As DTOFeriado In TGService.GetListaFeriados(Me._AnoLetivo)
                ' Dictionary.Add throws if a date appears twice, so holiday dates must be unique
                ' across the years loaded.
                feriados.Add(fer._DataFeriadoDate.Date, fer.Nome_Feriado)
            Next

            For Each fer As DTOFeriado In TGService.GetListaFeriados(Me._AnoLetivo + 1)
                feriados.Add(fer._DataFeriadoDate.Date, fer.Nome_Feriado)
            Next
        Else
            For i As Integer = 1 To 12
                feriasPorMes.Add(i, Me._AnoCivil)
            Next

            For Each fer As DTOFeriado In TGService.GetListaFeriados(Me._AnoCivil)
                feriados.Add(fer._DataFeriadoDate.Date, fer.Nome_Feriado)
            Next
        End If

        Dim listaFaltasFuncionario As List(Of DTORegistoFaltasFuncionario) =
            fService.DaRegistosFaltasFuncionario(Me._FKPessoal, Me._DataInicio, Me._DataFim)
        Dim listaAnexoFaltaComunicacao As New List(Of Integer)

        ' Attachments of the communications are fetched only when the school accepts them as
        ' justification for an absence.
        If UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
            Dim listaAux = listaFaltasFuncionario.Select(Function(x) x.FK_ComunicacaoFalta).ToList
            listaAnexoFaltaComunicacao = (New FaltasServiceNew).GetAnexoJustificacaoFalta_Comunicacao(listaAux)
        End If

        For Each faltaFunc In listaFaltasFuncionario

            Dim app As New Apointment With {.CanEdit = False}
            app.Data = CDateMinha(faltaFunc.Data_Falta).Date

            Dim appType As New ApointmentType

            'se for mesmo uma falta e não tiver justificacao associada, e a escola está parametrizada pra considerar estes anexos como justificação, marco esta flag para não ficar a vermelho no calendário
            If UserHelper.Escola_ComunFaltasFluxoGestorSuperv AndAlso Not faltaFunc._TemJustificacaoFalta AndAlso Not originalLetras.Contains(faltaFunc.Letra) AndAlso faltaFunc.PK_FaltaFuncionario > 0 AndAlso listaAnexoFaltaComunicacao.Contains(faltaFunc.FK_ComunicacaoFalta) Then
                faltaFunc._TemJustificacaoFalta = True
            End If

            'se o tipo de falta não é um de férias e tem uma falta associada e não tem uma justificação, fica com a cor vermelha
            If Not faltaFunc._TemJustificacaoFalta AndAlso Not originalLetras.Contains(faltaFunc.Letra) AndAlso faltaFunc.PK_FaltaFuncionario > 0 Then
                ' Example: a registered absence with a non-holiday letter and no justification is
                ' shown red with the FPJ sigla.
                appType.ArgbColor = Color.Red.ToArgb
                appType.Nome = "Faltas Por Justificar"
                appType.Sigla = "FPJ"
            Else
                Select Case faltaFunc.Letra
                    Case _TIPO_FALTA_FERIAS, _TIPO_FALTA_FERIAS_NAO_DESCONTADAS, _TIPO_FALTA_FERIAS_ECCE, _TIPO_FALTA_FERIAS_DOC_SFA_DESC, _TIPO_FALTA_FERIAS_DOC_SFA_N_DESC
                        'se a letra da falta é de férias, verifico se as tem marcadas ou se as quer marcar
                        If faltaFunc.PK_FaltaFuncionario = 0 Then
                            appType.ArgbColor = Color.LemonChiffon.ToArgb
                            app.CanEdit = True
                            ' The communication's absence type id is kept so the grid's type combo
                            ' shows it.
                            _ListaDias.Add(System.Tuple.Create(Of DateTime, Integer)(app.Data.Date, faltaFunc.FK_Falta))
                            _ListaPedidosOriginais.Add(faltaFunc)
                            If faltaFunc.Meio_Dia Then
                                _DicHorasOriginais(app.Data.Date) = -9
                            ElseIf faltaFunc.Horas > 0 Then
                                _DicHorasOriginais(app.Data.Date) = faltaFunc.Horas
                            End If
                            If _GrupoComunicacao = 0 Then _GrupoComunicacao = sComun.GetGrupoComunicacaoFalta(faltaFunc.FK_ComunicacaoFalta)
                            app.MyData = "PF"
                        Else
                            ' A registered holiday absence is shown but cannot be edited.
                            appType.ArgbColor = Color.GreenYellow.ToArgb
                        End If
                    Case Else
                        If faltaFunc.PK_FaltaFuncionario = 0 Then
                            appType.ArgbColor = Color.PeachPuff.ToArgb
                        Else
                            appType.ArgbColor = Color.Orange.ToArgb
                        End If
                End Select

                'se não tem marcação
                'se é um dos tipos de falta que estou a definir para fazer o pedido de férias
                'tem de aparecer com descrição de pedido 
                If faltaFunc.PK_FaltaFuncionario = 0 Then
                    If {_TIPO_FALTA_FERIAS, _TIPO_FALTA_FERIAS_NAO_DESCONTADAS, _TIPO_FALTA_FERIAS_ECCE, _TIPO_FALTA_FERIAS_DOC_SFA_DESC, _TIPO_FALTA_FERIAS_DOC_SFA_N_DESC}.Contains(faltaFunc.Letra) Then
                        appType.Nome = "Pedido de férias"
                        appType.Sigla = faltaFunc.Letra
                    Else
                        'se for uma comunicação de falta, não há nome para assinalar
                        appType.Nome = "Comunicação de falta"
                        appType.Sigla = ""
                    End If
                Else
                    appType.Nome = faltaFunc.NomeFalta
                    appType.Sigla = faltaFunc.Letra
                End If

            End If

            app.TYPE = appType
            appointments.Add(app)
        Next

        ' Teste1 and PicouDia are passed to the calendar as callbacks; day clicks come back
        ' through PicouDia.
        Dim cc As New CalendarioAno(AddressOf Teste1, AddressOf PicouDia)
        cc.Dock = DockStyle.Top
        cc.SetReadOnly(False)
        ' The calendar is opened in edit mode with the last argument set to True.
        cc.Populate(appointments, feriasPorMes, feriados, minutosPadraoDia, True)
        ' Gold is passed to the calendar through SetCorAtual.
        cc.SetCorAtual(Color.Gold.ToArgb)
        ' Clearing the panel first means only one calendar control is kept in it.
        Me.pnlCalendario.Controls.Clear()
        Me.pnlCalendario.Controls.Add(cc)

        'Se já tiver dias marcados, coloca-os na datagriedview
        If Me._ListaDias.Count > 0 Then
            ' Shows any pending requests loaded above in the grid, which also sets the total
            ' label.
            FillDGListaFaltas()
        End If
    End Sub

    Private Sub Teste1()
    End Sub

    ''' <summary>
    ''' Called by the calendar when a day is picked or unpicked. A picked day gets type id 56 and an
    ''' unpicked day removes every entry with that date. The grid is then rebuilt from the list.
    ''' </summary>
    Private Sub PicouDia(Dia As Date, Marcar As Boolean)
        If Marcar Then
            _ListaDias.Add(System.Tuple.Create(Of DateTime, Integer)(Dia, 56))
        Else
            _ListaDias.RemoveAll(Function(x) x.Item1.Date = Dia.Date)
        End If

        FillDGListaFaltas()
    End Sub

    ''' <summary>
    ''' Fills the grid's type combo with the holiday absence types, keyed by PK_Falta so each row's
    ''' stored type id selects its entry; text is "Letra - Descricao".
    ''' </summary>
    Private Sub FillTipoFalta()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        Dim TipoFaltaList As List(Of DTOFaltas) = New FaltasServiceNew().GetListaFaltasPelaLetra(New List(Of String) From {
            _TIPO_FALTA_FERIAS,
            _TIPO_FALTA_FERIAS_NAO_DESCONTADAS,
            _TIPO_FALTA_FERIAS_ECCE,
            _TIPO_FALTA_FERIAS_DOC_SFA_DESC,
            _TIPO_FALTA_FERIAS_DOC_SFA_N_DESC
        })

        For Each tplst As DTOFaltas In TipoFaltaList
            dt.Rows.Add(tplst.PK_Falta, String.Concat(tplst.Letra, " - ", tplst.Descricao))
        Next
        Gui.FillCombo(dgtCmbTipoFalta, dt, "Value", "ID")
    End Sub

    ''' <summary>
    ''' Hour choices per day: 0 ("--") counts as a full day of 420 minutes, 1 to 6 count 60 minutes
    ''' each, and -9 is a half day of 210 minutes.
    ''' </summary>
    Private Sub FillComboHoras()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        dt.Rows.Add(0, "--")
        dt.Rows.Add(1, "1")
        dt.Rows.Add(2, "2")
        dt.Rows.Add(3, "3")
        dt.Rows.Add(4, "4")
        dt.Rows.Add(5, "5")
        dt.Rows.Add(6, "6")
        dt.Rows.Add(-9, "1/2 dia")

        Gui.FillCombo(dgtCmbHoras, dt, "Value", "ID")
    End Sub

    ''' <summary>
    ''' Preenche a lista de dias marcados e acerta o total de minutos.
    ''' </summary>
    Private Sub FillDGListaFaltas()


        'cria um dicionário temporário e preenchot com os valores que já estao preenchidos, para manter os
        'valores horários que foram introduzidos anteriormente à mudança de dia/mês no calendário
        Dim dicTemp As New Dictionary(Of DateTime, Integer)
        ' Teachers have no hours column, so nothing is read for them.
        If Not Me._Docente Then
            For Each gvRow As DataGridViewRow In DGFaltas.Rows
                Dim tagTupla = TryCast(gvRow.Tag, System.Tuple(Of DateTime, Integer))
                If tagTupla IsNot Nothing Then
                    Dim valor As Object = gvRow.Cells(dgtCmbHoras.Name).Value

                    If valor IsNot Nothing AndAlso IsNumeric(valor) Then
                        dicTemp(tagTupla.Item1.Date) = CInt(valor)
                    End If
                End If
            Next
        End If
        DGFaltas.Clear()

        ' Rows are listed with the latest date first.
        For Each item In _ListaDias.OrderByDescending(Function(x) x.Item1)
            Dim horas As Integer = 0
            If (dicTemp.ContainsKey(item.Item1.Date)) Then
                horas = dicTemp.Item(item.Item1.Date)
            ElseIf _DicHorasOriginais.ContainsKey(item.Item1.Date) Then
                horas = _DicHorasOriginais.Item(item.Item1.Date)
            End If

            DGFaltas.Rows.Add(
                item.Item1.To_ddmmyyyy_ZeroPadded,
                horas,
                item.Item2
            )

            ' The tuple is stored on the row so that the hours kept above and the save can recover
            ' the row's date.
            DGFaltas.LastRow.Tag = item
        Next

        AtualizaLabelTotal()

    End Sub

    ''' <summary>
    ''' Sums the grid in minutes and shows the total and the gap to the available balance. Example:
    ''' rows set to "--", "1/2 dia" and 3 hours give 420 + 210 + 180 = 810 minutes.
    ''' </summary>
    Private Sub AtualizaLabelTotal()
        Dim qtMinutos As Integer = 0

        For Each gvRow As DataGridViewRow In DGFaltas.Rows
            Dim horas As Integer = 0
            If Not _Docente Then
                Dim valor As Object = gvRow.Cells(dgtCmbHoras.Name).Value
                If valor IsNot Nothing AndAlso IsNumeric(valor) Then horas = CInt(valor)
            End If

            If horas = 0 Then
                qtMinutos += 420
            ElseIf horas < 0 Then
                qtMinutos += 210
            Else
                qtMinutos += (horas * 60)
            End If

        Next

        Dim total As String = FeriasHelper.FormataDiasHoras(qtMinutos)

        ' A positive gap means the balance is not yet used up; a negative one means the request
        ' goes over it. The wording comes from GetVerboFaltar.
        Dim dif As Integer = _TotalMinutosDisponivel - qtMinutos

        If dif <> 0 Then
            Dim verbo = FeriasHelper.GetVerboFaltar(dif)
            Dim textoF = FeriasHelper.FormataDiasHoras(Math.Abs(dif))
            lblTotal.Text = $"Total: {total} ({verbo} {textoF})"
        Else
            lblTotal.Text = $"Total: {total}"
        End If
    End Sub

    ''' <summary>
    ''' Turns hours into minutes before formatting, for example 1.5 hours gives 90 minutes.
    ''' </summary>
    Private Function FormataDiasHoras(TotalHoras As Decimal) As String
        FormataDiasHoras = FeriasHelper.FormataDiasHoras(CInt(TotalHoras * 60))
    End Function

    Private Sub DGFaltas_CellValueChanged(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFaltas.CellValueChanged
        ' The total is recomputed only when the hours column of a non-teacher row changes.
        If Not _Docente AndAlso DGFaltas.Columns.Contains(dgtCmbHoras.Name) AndAlso e.ColumnIndex = DGFaltas.Columns(dgtCmbHoras.Name).Index Then
            AtualizaLabelTotal()
        End If
    End Sub

    ''' <summary>
    ''' Saves the request. An empty list with stored requests deletes them all. Otherwise the steps
    ''' are, in order: the minute limit, the date range, a check for existing entries, one
    ''' communication per grid row, and deletion of dropped requests. Any failed check shows a
    ''' message and saves nothing.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        If _ListaDias.Count = 0 Then

            ' Removing every day of an existing request deletes it and notifies the subscribers.
            ' Here the emails are sent synchronously and with the first flag set to True, where
            ' EnviaEmail passes False.
            If _ListaPedidosOriginais.Count > 0 Then
                sComun.DeletePedidoFerias(_ListaPedidosOriginais, _FKPessoal, _LogUser)

                For Each emailSubscrito In _EmailParaNotificacao
                    sComun.EnviaEmailComunicacaoFaltas(_FKPessoal, Nothing, emailSubscrito, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP, UserHelper.EmailPasswSMTP, UserHelper.EmailPortaSMTP, UserHelper.EmailSSL, UserHelper.EscolaEmailEscola, _LogUser, UserHelper.EmailNomeAmigavel, True, True, False, UserHelper.EmailResponderPara)
                Next

                Me.Close()
                Me.Dispose()
                ' The event is raised only after the form is closed and disposed.
                RaiseEvent CriouPedido()
            Else
                MyMsg.W("Não indicou nenhum dia")
                Exit Sub
            End If

        Else

            'Verificar tempo total disponível a marcar (19 de abril)
            'se o total de minutos a marcar for maior do que o total disponível para marcar
            'mostro uma msg
            Dim qtMinutos As Integer = 0

            ' Uses the same minute rule as AtualizaLabelTotal, so the label and this check agree.
            For Each gvRow As DataGridViewRow In DGFaltas.Rows
                Dim horas As Integer = 0

                If Not _Docente Then
                    Dim valor As Object = gvRow.Cells(dgtCmbHoras.Name).Value
                    If valor IsNot Nothing AndAlso IsNumeric(valor) Then horas = CInt(valor)
                End If

                If horas = 0 Then
                    'não definido
                    qtMinutos += 420
                ElseIf horas < 0 Then
                    qtMinutos += 210
                Else
                    qtMinutos += (horas * 60)
                End If
            Next

            ' Example: with 7980 minutes available, 20 full-day rows (8400 minutes) are refused.
            If qtMinutos > _TotalMinutosDisponivel Then
                MyMsg.W("Não pode marcar mais do que " & FeriasHelper.FormataDiasHoras(_TotalMinutosDisponivel) & ".")
                Return
            End If

            For Each item In _ListaDias
                Dim dataItem = item.Item1

                ' Each picked day must lie within _DataInicio to _DataFim; the first day outside
                ' stops the save.
                If Not Utils.VerificaDatasValidasAnoLectivo(dataItem.Date, _DataInicio, _DataFim) Then
                    If Me._Docente Then
                        MyMsg.W("O dia '" & item.Item1.To_ddmmyyyy_ZeroPadded & "' está fora do ano letivo")
                        Exit Sub
                    Else
                        MyMsg.W("O dia '" & item.Item1.To_ddmmyyyy_ZeroPadded & "' está fora do ano civil")
                        Exit Sub
                    End If
                End If
            Next

            Me.Cursor = Cursors.WaitCursor

            Dim fService As New FaltasService

            For Each item In _ListaDias

                ' The first day that already has an entry stops the save and restores the cursor.
                If fService.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(_FKPessoal, item.Item1.Date, True) Then
                    Me.Cursor = Cursors.Default
                    MyMsg.W("Já existe uma marcação/ausência para o dia '" & item.Item1.To_ddmmyyyy_ZeroPadded & "'.")
                    Exit Sub
                End If

            Next

            Dim listaMarcarFalta As New List(Of Tuple(Of DateTime, Integer, Integer))

            ' Rows are read from the grid, not _ListaDias, so the type and hours picked in the
            ' combos are saved; the date comes from the row's tag tuple.
            For Each gvRow As DataGridViewRow In DGFaltas.Rows
                Dim tagTupla As System.Tuple(Of DateTime, Integer) = DirectCast(gvRow.Tag, System.Tuple(Of DateTime, Integer))
                Dim idTipoFalta As Integer = CInt(gvRow.Cells(dgtCmbTipoFalta.Name).Value)
                Dim valor As String = If(_Docente, "0", CStr(gvRow.Cells(dgtCmbHoras.Name).Value))
                Dim horas As Integer = If(IsNumeric(valor), CInt(valor), 0)

                listaMarcarFalta.Add(System.Tuple.Create(Of DateTime, Integer, Integer)(tagTupla.Item1.Date, idTipoFalta, horas))
            Next

            ' A new request takes the next group number after the last one used; an edited request
            ' keeps the group of its stored communications.
            If _GrupoComunicacao = 0 Then _GrupoComunicacao = fService.DaUltimoGrupoComunicacao + 1
            Dim listaFaltasCriadas As New List(Of Integer)

            For Each item In listaMarcarFalta
                Dim idFalta As Integer = item.Item2
                Dim dia As Date = item.Item1.Date
                Dim fkOriginal As Integer = 0
                Dim valor As Integer = item.Item3
                ' Mapping of the hours value: 3 gives meioDia 0, folga False, hora 3; -9 (half
                ' day) gives meioDia 1, folga True, hora 0; "--" (0) gives meioDia 1, folga False,
                ' hora 0. Teachers always get meioDia 1 and hora 0.
                Dim meioDia As Integer = If(_Docente, 1, If(valor > 0, 0, 1))
                Dim folgaRemunerada As Boolean = If(Not _Docente AndAlso valor < 0, True, False)
                Dim horaFalta As Integer = If(_Docente OrElse folgaRemunerada, 0, valor)

                If _ListaPedidosOriginais.Count > 0 Then
                    ' A day that already had a pending request passes that communication's id to
                    ' the service instead of 0.
                    Dim pedidoOriginal = _ListaPedidosOriginais.FirstOrDefault(Function(x) CDateMinha(x.Data_Falta).Date = dia.Date)
                    If pedidoOriginal IsNot Nothing Then
                        fkOriginal = pedidoOriginal.FK_ComunicacaoFalta
                    End If
                End If

                Dim faltaComunicacao As New DTOComunicacaoFaltas(
                    fkOriginal,
                    _FKPessoal,
                    "Pedido de Férias",
                    "",
                    dia.To_ddmmyyyy_ZeroPadded,
                    meioDia,
                    0,
                    Nothing,
                    False,
                    horaFalta,
                    folgaRemunerada,
                    "",
                    False,
                    idFalta,
                    "",
                    0,
                    "",
                    "P",
                    "P",
                    "",
                    "",
                    False,
                    0,
                    0,
                    "",
                    "",
                    "",
                    "",
                    dia
                )

                ' The returned ids are collected so the stored requests they match are not deleted
                ' below.
                Dim fkComu As Integer = fService.GravaComunicacaoFaltas(faltaComunicacao, False, _GrupoComunicacao, _LogUser)
                listaFaltasCriadas.Add(fkComu)
            Next

            If _ListaPedidosOriginais.Count > 0 Then
                Dim listaDeletar As New List(Of DTORegistoFaltasFuncionario)
                For Each pd In _ListaPedidosOriginais
                    ' Stored requests whose communication id was not returned by the save, such as
                    ' days unpicked in the calendar, are deleted.
                    If pd.FK_ComunicacaoFalta > 0 AndAlso Not listaFaltasCriadas.Contains(pd.FK_ComunicacaoFalta) Then listaDeletar.Add(pd)
                Next
                If listaDeletar.Count > 0 Then sComun.DeletePedidoFerias(listaDeletar, _FKPessoal, _LogUser)
            End If

            ' Notification is sent only for a new request; an edited one sends no email.
            If _ListaPedidosOriginais.Count = 0 Then
                ' Settings are copied into locals so the background task reads only these copies
                ' and not UserHelper.
                Dim escolaNome As String = UserHelper.EscolaNomeEscolaImpressao
                Dim emailSmtp As String = UserHelper.EmailSMTP
                Dim emailLoginSmtp As String = UserHelper.EmailLoginSMTP
                Dim emailPasswSmtp As String = UserHelper.EmailPasswSMTP
                Dim emailPortaSmtp As String = UserHelper.EmailPortaSMTP
                Dim emailSsl As Boolean = UserHelper.EmailSSL
                Dim escolaEmail As String = UserHelper.EscolaEmailEscola
                Dim emailNomeAmigavel As String = UserHelper.EmailNomeAmigavel
                Dim emailResponderPara As String = UserHelper.EmailResponderPara
                Dim t1 As New Task(Sub()
                                       EnviaEmail(escolaNome, emailSmtp, emailLoginSmtp, emailPasswSmtp, emailPortaSmtp, emailSsl, escolaEmail, _LogUser, emailNomeAmigavel, emailResponderPara)
                                   End Sub)
                ' The task is started and not awaited, so the form closes without waiting for the
                ' emails.
                t1.Start()
            End If

            Me.Cursor = Cursors.Default
            Me.Close()
            Me.Dispose()
            RaiseEvent CriouPedido()

        End If
    End Sub

    ''' <summary>
    ''' Sends the new-request notification to each subscribed address; called from the background
    ''' task in CmdGravar_Click.
    ''' </summary>
    Private Sub EnviaEmail(EscolaNomeEscolaImpressao As String, EmailSMTP As String, EmailLoginSMTP As String, EmailPasswSMTP As String, EmailPortaSMTP As String, EmailSSL As Boolean, EscolaEmailEscola As String, LogUtilizadorIP As String, EmailNomeAmigavel As String, EmailResponderPara As String)
        Dim sComun As New ComunicacaoFaltaService
        For Each emailSubscrito In _EmailParaNotificacao

            sComun.EnviaEmailComunicacaoFaltas(_FKPessoal, Nothing, emailSubscrito, EscolaNomeEscolaImpressao,
                        EmailSMTP, EmailLoginSMTP, EmailPasswSMTP, EmailPortaSMTP, EmailSSL, EscolaEmailEscola,
                        LogUtilizadorIP, EmailNomeAmigavel, False, True, False, EmailResponderPara)
        Next
    End Sub

#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Opens a dialog listing this person's refused holiday requests.
    ''' </summary>
    Private Sub btPedidosRejeitados_Click(sender As Object, e As EventArgs) Handles btPedidosRejeitados.Click
        If _ListaPedidosRecusados.Count = 0 Then Exit Sub

        Dim jp As New JPedidoFeriasRecusadas
        jp.PopulateForm(_ListaPedidosRecusados)
        jp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Links the dirty warning to the save button and to the controls of the whole form.
    ''' </summary>
    Private Sub JPedidoFerias_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub
End Class
