' Lets a manager review one reported absence record (DTOComunicacaoFaltas): choose its absence
' type, fill in medical-convention data, see limit warnings, then save it and optionally email the
' dispatch users. PopulateForm must run first, because it stores the record and the person context
' in fields that every handler later reads. The Inicio flag keeps the combo handlers from reacting
' while the form is being filled. Changing the type, in the combo or by typing a code, refreshes
' the code box and the medical panel, then calls CalculaDataFimFalta, which shows warnings through
' CheckNotificacoes. BtGravar_Click validates the input, checks for absences already marked,
' writes the form values back into the record, saves it and then raises GravouDados.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarDal.DALDTOs
Imports InovarServices.DALDTOs
Imports InovarDal
Imports InovarServices.DALDTOsPESSOAL
Imports i9.Telemetry2Core
Imports InovarMais.Core
Imports InovarMais.Core.Global
Imports InovarServices.DALDTOs.Pessoal
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_

Partial Public Class AnaliseFaltaGestor
    Inherits UserControlWithAnoLectivo
    ''' <summary>
    ''' Raised only at the end of a save in BtGravar_Click that passed validation, after the record
    ''' is stored and any email has been sent.
    ''' </summary>
    Event GravouDados()

    ''' <summary>
    ''' sFaltas is used only for the limit checks in CheckNotificacoes; sF handles the lookups,
    ''' validation, saving and email.
    ''' </summary>
    Dim sFaltas As New FaltasServiceNew
    Dim sF As New FaltasService
    Dim sComboBox As New ComboBoxService

    ''' <summary>
    ''' Disabled while PopulateForm loads values, so filling the form in code does not count as a
    ''' user edit. The Load handler binds it to CmdGravar and to the whole control.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty()
    Private _PKComunicacaoFalta As Integer = 0
    Private _PKPessoal As Integer = 0
    Private _Docente As Boolean = False
    ''' <summary>
    ''' When true, the form is read-only and CheckNotificacoes shows no warnings at all.
    ''' </summary>
    Private _JanelaBloqueada As Boolean = False
    ''' <summary>
    ''' Year from which CheckNotificacoes builds its period: 1 September of this year to 31 August
    ''' of the next for teachers, or the calendar year otherwise.
    ''' </summary>
    Private _AnoLetivoCivil As Integer = 0
    ''' <summary>
    ''' Starts True and is True again during each PopulateForm, so both SelectedValueChanged
    ''' handlers exit early. Without it, loading a medical absence would clear the medical fields it
    ''' had just filled.
    ''' </summary>
    Dim Inicio As Boolean = True
    Private _EscolaMultiMoeda As Boolean = False
    ''' <summary>
    ''' Record being reviewed; BtGravar_Click writes the form values into it before passing it to
    ''' the save service.
    ''' </summary>
    Private _Dtocomunicacao As DTOComunicacaoFaltas = Nothing

    ''' <summary>
    ''' Must be called before the user interacts with the control. The order matters: both combos
    ''' are filled before their SelectedValue is set from the record, and the absence type is set
    ''' before the code box and the end date are derived from it.
    ''' </summary>
    Public Sub PopulateForm(Dtocomunicacao As DTOComunicacaoFaltas, PKPessoal As Integer, Docente As Boolean, AnoLetivoCivil As Integer, Bloqueia As Boolean)
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _Dtocomunicacao = Dtocomunicacao
        _PKComunicacaoFalta = Dtocomunicacao.PK_ComunicacaoFalta
        _PKPessoal = PKPessoal
        _Docente = Docente
        _JanelaBloqueada = Bloqueia
        _AnoLetivoCivil = AnoLetivoCivil
        _EscolaMultiMoeda = UserHelper.EscolaMultiMoeda

        FillComboFaltas()
        FillComboConvencoes()

        cmbTipoFalta.SelectedValue = _Dtocomunicacao.FK_Falta
        If _Dtocomunicacao.FK_Falta <> 0 Then
            ' The medical panel is only shown here, never hidden, so a loaded record keeps
            ' whatever visibility the panel already had.
            If (sF.FaltaComConvencaoMedica(_Dtocomunicacao.FK_Falta)) Then PAMedico.Visible = True
        End If
        cmbConvencao.SelectedValue = _Dtocomunicacao.FK_Convencao
        txtConvencao.Text = _Dtocomunicacao.Num_Convencao
        txtCedulaMedica.Text = _Dtocomunicacao.Cedula_Medico
        txtCodigoCS.Text = _Dtocomunicacao._CentroSaudeCodigo
        txtDescricaoCS.Text = _Dtocomunicacao._CentroSaudeDescricao

        txtObservacoes.Text = _Dtocomunicacao._ObservacoesAutorizacao
        ' When Despacho_Falta is "A", the option to send the dispatch is hidden.
        If _Dtocomunicacao.Despacho_Falta = "A" Then
            ckbEnviarDespacho.Visible = False
        End If

        If _Dtocomunicacao.FK_Falta <> 0 Then
            ' The lookup returns the numeric part of the absence code (12 for F12), which is the
            ' form txtCodigoFalta_EnterKeyDown expects; 0 leaves the box unchanged.
            Dim IDLetra = sF.DaLetraFaltaNumeroPeloID(cmbTipoFalta.SelectedValue)
            If IDLetra <> 0 Then
                txtCodigoFalta.Text = IDLetra
            End If
        End If
        ' Runs while Inicio is still True; it is not gated by that flag, so limit warnings can
        ' already appear when the form opens unless the window is locked.
        CalculaDataFimFalta()
        If Bloqueia Then
            txtCodigoFalta.Enabled = False
            cmbTipoFalta.Enabled = False
            PAMedico.Enabled = False
            txtObservacoes.ReadOnly = True
            ckbEnviarDespacho.Visible = False
            CmdGravar.Visible = False
        Else
            If _Dtocomunicacao.Autorizacao_Falta = "A" Then
                lblPedidoEnvido.Visible = True
            End If
        End If
        ' The retification-notes button appears only when the record carries non-blank notes.
        btObservacoesRetificacao.Visible = Trim(_Dtocomunicacao.Observacoes_Falta) <> ""
        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Public Sub SetBackColor(bg As Color)
        BackColor = bg
    End Sub

    ''' <summary>
    ''' Builds the absence-type list: a blank row with ID 0 first, then every type except codes F001
    ''' and F00 and the IDs the service excludes for this staff kind. Because of that, _Docente must
    ''' be set before this runs.
    ''' </summary>
    Private Sub FillComboFaltas()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()
        dt.Rows.Add(0, " ")
        dt.AcceptChanges()
        Dim FaltasNaomostra As List(Of Integer) = sF.GetListFaltasNaoMostra(_Docente)
        Dim FaltasInvalidas As New List(Of String)
        FaltasInvalidas.Add("F001")
        FaltasInvalidas.Add("F00")

        For Each Item As DTOFaltas In sComboBox.DaListaFaltas(_EscolaMultiMoeda)
            Dim Letra As String = ""
            If Not FaltasInvalidas.Contains(Item.Letra) Then
                If Not FaltasNaomostra.Contains(Item.PK_Falta) Then
                    ' Spaces after the code line up the » separator for codes of two to four
                    ' characters. Codes of any other length are still added, but with an empty
                    ' description.
                    Select Case Len(Item.Letra)
                        Case 2
                            Letra = Item.Letra + "    »  " + Item.Descricao
                        Case 3
                            Letra = Item.Letra + "  »  " + Item.Descricao
                        Case 4
                            Letra = Item.Letra + " »  " + Item.Descricao
                    End Select
                    dt.Rows.Add(Item.PK_Falta, Letra)
                    dt.AcceptChanges()
                End If
            End If

        Next
        cmbTipoFalta.DataSource = dt.DefaultView
        cmbTipoFalta.DisplayMember = "Descricao"
        cmbTipoFalta.ValueMember = "ID"
        ' Starts on the blank row; PopulateForm then selects the record's type.
        cmbTipoFalta.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Convention list with no blank row, bound through Gui.FillCombo using Descricao as the
    ''' display text and ID as the value.
    ''' </summary>
    Private Sub FillComboConvencoes()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        For Each Item As DTOConvencaoMedicos In sComboBox.DaListaConvencoesMedicos
            dt.Rows.Add(Item.PK_Convencao, Item.Convencao)
            dt.AcceptChanges()
        Next

        Gui.FillCombo(cmbConvencao, dt, "Descricao", "ID")
    End Sub

    Private Sub cmbTipoFalta_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoFalta.SelectedValueChanged
        ' Ignored while the form is loading and when nothing is selected.
        If Inicio Or cmbTipoFalta.SelectedIndex = -1 Or cmbTipoFalta.SelectedItem Is Nothing Then Exit Sub
        Dim IDLetra = sF.DaLetraFaltaNumeroPeloID(cmbTipoFalta.SelectedValue)
        If IDLetra <> 0 Then
            txtCodigoFalta.Text = IDLetra
        End If

        ' For any type that needs a medical convention, every medical field is cleared, even when
        ' the previous type also needed one, so data already entered is lost on a type change.
        If sF.FaltaComConvencaoMedica(cmbTipoFalta.SelectedValue) Then
            cmbConvencao.SelectedIndex = -1
            txtConvencao.Text = ""
            txtCedulaMedica.Text = ""
            txtCodigoCS.Text = ""
            txtDescricaoCS.Text = ""
            PAMedico.Visible = True
        Else
            PAMedico.Visible = False
        End If
        CalculaDataFimFalta()
    End Sub

    ''' <summary>
    ''' Shows the marking period and starts the limit warnings. The end date equals the start unless
    ''' a type is chosen and NumDias_Falta is non-zero; then the service computes it from the start
    ''' date, the day count and the type. With no type chosen, the label is blanked and
    ''' CheckNotificacoes is not called.
    ''' </summary>
    Private Sub CalculaDataFimFalta()
        Dim DiasMarcacao As String = ""
        Dim dataInicio As Date = Utils.CDateMinha(_Dtocomunicacao.Dia_Falta)
        Dim dataFim As Date = dataInicio.Date
        Dim NumDias As Integer = _Dtocomunicacao.NumDias_Falta
        Dim IDFalta As Integer = 0
        If cmbTipoFalta.SelectedItem IsNot Nothing Then
            IDFalta = cmbTipoFalta.SelectedValue
        End If
        If IDFalta <> 0 Then
            If NumDias <> 0 Then
                dataFim = sF.DaDataFimMarcacaoFaltas(dataInicio, NumDias, IDFalta, True)
            End If
            DiasMarcacao = "(Marcação de " & dataInicio & " até " & dataFim.ToShortDateString & ")"
            CheckNotificacoes(dataFim.Date, IDFalta)
        End If
        lblDiasMarcacao.Text = DiasMarcacao
    End Sub

    ''' <summary>
    ''' Checks run in order, and every check that fails exits before the wait cursor is set and
    ''' before anything is written to the record.
    ''' </summary>
    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If cmbTipoFalta.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Falta.")
            Exit Sub
        End If

        Dim FK_Falta As Integer = cmbTipoFalta.SelectedValue
        Dim FK_Convencao As Integer = cmbConvencao.SelectedValue
        Dim Num_Convencao As String = txtConvencao.Text
        Dim Cedula_Medico As String = txtCedulaMedica.Text

        If sF.FaltaComConvencaoMedica(FK_Falta) Then
            ' Strict medical checks apply only when UserHelper.EscolaEscolaContinente is true: a
            ' convention must be chosen; the convention number must be non-blank, at least six
            ' characters long and numeric; the doctor's cédula must be exactly five characters and
            ' numeric; the health-centre code and description must pass the service check for the
            ' chosen convention.
            If UserHelper.EscolaEscolaContinente Then
                If cmbConvencao.SelectedItem Is Nothing Then
                    Utils.MostraMessageBox("Validação de Campos", "Convenção inválida.")
                    cmbConvencao.Focus()
                    Exit Sub
                End If

                If Trim(txtConvencao.Text) = "" Then
                    Utils.MostraMessageBox("Validação de Campos", "Não indicou o Número do Centro de Saúde.")
                    txtConvencao.Focus()
                    Exit Sub
                End If
                If Len(txtConvencao.Text) < 6 Then
                    Utils.MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    txtConvencao.Focus()
                    Exit Sub
                End If
                If Not IsNumeric(txtConvencao.Text) Then
                    Utils.MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    txtConvencao.Focus()
                    Exit Sub
                End If
                If Trim(txtCedulaMedica.Text) = "" Then
                    Utils.MostraMessageBox("Validação de Campos", "Não indicou a Cédula do Médico.")
                    txtCedulaMedica.Focus()
                    Exit Sub
                End If
                If Not Len(txtCedulaMedica.Text) = 5 Then
                    Utils.MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos).")
                    txtCedulaMedica.Focus()
                    Exit Sub
                End If
                If Not IsNumeric(txtCedulaMedica.Text) Then
                    Utils.MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos sem letras).")
                    txtCedulaMedica.Focus()
                    Exit Sub
                End If

                Dim NumCs As New FaltasService
                If Not NumCs.CheckCentroSaudeValidoPelaConvencao(cmbConvencao.SelectedValue, txtCodigoCS.Text, txtDescricaoCS.Text) Then
                    Utils.MostraMessageBox("Validação de Campos", "Não indicou o Código ou Designação do Centro de Saude")
                    txtCodigoCS.Focus()
                    Exit Sub
                End If
            End If

            If cmbConvencao.SelectedItem IsNot Nothing Then
                FK_Convencao = cmbConvencao.SelectedValue
            End If

            If Trim(txtConvencao.Text) <> "" Then
                Num_Convencao = txtConvencao.Text
            End If
            If Trim(txtCedulaMedica.Text) <> "" Then
                Cedula_Medico = txtCedulaMedica.Text
            End If

        End If

        Dim TotalDias As Integer = 0
        Dim marcaDesmarca As Boolean
        ' Picks single-day or range checking. NumDias_Falta of 3 gives TotalDias 3 and a range
        ' check; a value of 0 or 1 gives TotalDias 1 and the per-day checks.
        If _Dtocomunicacao.NumDias_Falta > 1 Then
            marcaDesmarca = False
            TotalDias = _Dtocomunicacao.NumDias_Falta
        Else
            marcaDesmarca = True
            TotalDias = 1
        End If

        Dim dateInicio As Date = Utils.CDateMinha(_Dtocomunicacao.Dia_Falta)
        Dim dataInicio As Date = dateInicio.Date
        ' The end date is only used by the range check and its message; the single-day path
        ' ignores it.
        Dim dataFim As Date = sF.DaDataFimMarcacaoFaltas(dataInicio, TotalDias, FK_Falta, True)
        Dim possivelGravar As Integer
        If marcaDesmarca Then
            ' The weekend and holiday rejection applies only on the single-day path and only to
            ' types the service marks as working-day absences.
            If sF.FaltaDeDiasUteis(FK_Falta) Then
                If dataInicio.DayOfWeek = DayOfWeek.Sunday Or dataInicio.DayOfWeek = DayOfWeek.Saturday Or sF.VerificaDataEFeriado(dataInicio) Then
                    Utils.MostraMessageBox("Validação de Dados", "Não pode marcar esta Falta neste dia.")
                    Exit Sub
                End If
            End If
            possivelGravar = sF.VerificaPodeGravarFaltaNoDia(_PKPessoal, dataInicio, _Docente, _Dtocomunicacao.Tempos_Falta, False, _Dtocomunicacao.Horas_Falta, _Dtocomunicacao.Meio_Dia)
            ' Only result 4 blocks the save; any other value lets it go ahead.
            If possivelGravar = 4 Then
                Utils.MostraMessageBox("Validação de Dados", "Já existe uma falta neste dia.")
                Exit Sub
            End If
        Else
            Dim existeFalta = sF.VerificaJaExistemFaltasMarcadas(_PKPessoal, dataInicio.Date, dataFim.Date)
            If existeFalta.Count <> 0 Then
                Utils.MostraMessageBox("Validação de Dados", "Já existem faltas entre " & dataInicio & " e " & dataFim & ".")
                Exit Sub
            End If
        End If

        Cursor = Cursors.WaitCursor

        ' Form values are copied into the record only after every check has passed.
        _Dtocomunicacao.FK_Falta = cmbTipoFalta.SelectedValue
        _Dtocomunicacao.FK_Convencao = FK_Convencao
        _Dtocomunicacao.Num_Convencao = Num_Convencao
        _Dtocomunicacao.Cedula_Medico = Cedula_Medico
        _Dtocomunicacao._CentroSaudeCodigo = txtCodigoCS.Text
        _Dtocomunicacao._CentroSaudeDescricao = txtDescricaoCS.Text
        _Dtocomunicacao._ObservacoesAutorizacao = txtObservacoes.Text

        ' Autorizacao_Falta is set to "A" only when the box is ticked; leaving it unticked keeps
        ' the record's existing value.
        If ckbEnviarDespacho.Checked Then
            _Dtocomunicacao.Autorizacao_Falta = "A"
        End If

        ' The values of the returned collection are the IDs passed on to the email call below.
        Dim ID_ComunicacaoFaltas = sF.GravaComunicacaoFaltasDoGrupo(_Dtocomunicacao, True, UserHelper.LogUtilizadorIP, False)

        If ckbEnviarDespacho.Checked Then
            ' Collects the trimmed, non-blank addresses of the school's dispatch users and joins
            ' them with ";". If none remain, no email is sent, but the record is already saved.
            Dim ListaMails As New List(Of String)
            Dim sPessoalConfiguracao As New InovarServices.Pessoal.ConfiguracoesService()
            For Each Utilizador As DTOUtilizadorDespachoFaltas In sPessoalConfiguracao.GetUtilizadoresDespachoFaltas(UserHelper.IDDaEscola)
                If Trim(Utilizador._EmailEnvioComunicacoes) <> "" Then
                    ListaMails.Add(Trim(Utilizador._EmailEnvioComunicacoes))
                End If
            Next
            If ListaMails.Count > 0 Then
                Dim EnviarPara As String = String.Join(";", ListaMails)
                sF.EnviaEmailComunicacaoFaltas(_PKPessoal, ID_ComunicacaoFaltas.Values.ToList, EnviarPara, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP, UserHelper.EmailPasswSMTP, UserHelper.EmailPortaSMTP, UserHelper.EmailSSL, UserHelper.EscolaEmailEscola, UserHelper.LogUtilizadorIP, UserHelper.EmailNomeAmigavel, True, False, "", False, UserHelper.EmailResponderPara)
            End If
        End If
        Cursor = Cursors.Default
        RaiseEvent GravouDados()
    End Sub

    ''' <summary>
    ''' Advisory only: it shows messages and never blocks saving. The first branch whose codes
    ''' resolve to the selected ID wins, and each branch checks usage against a different period.
    ''' </summary>
    Private Sub CheckNotificacoes(Data_FimFalta As Date, IDFalta As Integer)
        If _JanelaBloqueada Then Exit Sub
        Dim DataInicioAno As Date = Nothing
        Dim DataFimAno As Date = Nothing

        Dim DataInicioFalta As Date = Utils.CDateMinha(_Dtocomunicacao.Dia_Falta).Date

        If _Docente Then
            DataInicioAno = New Date(_AnoLetivoCivil, 9, 1).Date
            DataFimAno = New Date(_AnoLetivoCivil + 1, 8, 31).Date
        Else
            DataInicioAno = New Date(_AnoLetivoCivil, 1, 1).Date
            DataFimAno = New Date(_AnoLetivoCivil, 12, 31).Date
        End If
        ' Month of the end date, used as the F129 period and as the end of the F49 and F50
        ' periods. An end date in mid-February of a leap year gives 1 February and, from one month
        ' later minus one day, 29 February.
        Dim dataNumeroCodigo As Date = New Date(Data_FimFalta.Year, Data_FimFalta.Month, 1).Date
        Dim dataUltimoDiaMes As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New Date(Data_FimFalta.Year, Data_FimFalta.Month, 1))).Date

        ' Each ElseIf resolves its codes to IDs with a separate service call, so a type that
        ' matches a later branch causes several lookups.
        If sF.DaIDFaltaPelaLetra({"F51", "F52"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckFaltas = sFaltas.CheckFaltas102AtingiuLimite(_PKPessoal, _Docente, DataInicioAno, Data_FimFalta.Date)
            If dadosCheckFaltas.Item1 Then
                Utils.MostraMessageBox("Aviso - Faltas artº.102", dadosCheckFaltas.Item2)
                Exit Sub
            End If
        ElseIf sF.DaIDFaltaPelaLetra({"F1", "F8", "F9", "F10", "F11", "F19"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckAviso As Tuple(Of Boolean, String) = sFaltas.CheckFaltasDoencaPedirJuntaMedica(_PKPessoal, DataInicioAno, DataInicioFalta, Data_FimFalta.Date)
            If dadosCheckAviso.Item1 Then
                Utils.MostraMessageBox("Aviso - Faltas Doença", "Verificar a necessidade de relatório da junta médica.")
            End If
            ' For non-teachers, a sickness absence marked as half a day or by hours gets an extra
            ' warning.
            If Not _Docente Then
                If _Dtocomunicacao.Meio_Dia OrElse _Dtocomunicacao.Horas_Falta <> 0 Then
                    Utils.MostraMessageBox("Aviso - Faltas doença", "Marcou faltas de docença a horas ou meios dias.")
                    Exit Sub
                End If
            End If
        ElseIf sF.DaIDFaltaPelaLetra({"F12"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckAviso As Tuple(Of Boolean, String) = sFaltas.CheckFaltasF12AtingiuLimite(_PKPessoal, DataInicioAno, DataInicioFalta, Data_FimFalta.Date)
            If dadosCheckAviso.Item1 Then
                Utils.MostraMessageBox("Aviso - Faltas Doença", "Verificar a necessidade de relatório da junta médica.")
                Exit Sub
            End If
        ElseIf sF.DaIDFaltaPelaLetra({"F49"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckFaltas = sFaltas.CheckFaltasF49AtingiuLimite(_PKPessoal, _Docente, DataInicioAno, dataUltimoDiaMes)
            If dadosCheckFaltas.Item1 Then
                Utils.MostraMessageBox("Aviso - Faltas Atividade Sindical (Delegado)", dadosCheckFaltas.Item2)
                Exit Sub
            End If
        ElseIf sF.DaIDFaltaPelaLetra({"F50"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckFaltas = sFaltas.CheckFaltasF50AtingiuLimite(_PKPessoal, _Docente, DataInicioAno, dataUltimoDiaMes)
            If dadosCheckFaltas.Item1 Then
                Utils.MostraMessageBox("Aviso - Faltas Atividade Sindical (Dirigente)", dadosCheckFaltas.Item2)
                Exit Sub
            End If
        ElseIf sF.DaIDFaltaPelaLetra({"F48"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckFaltas = sFaltas.CheckFaltasF48AtingiuLimite(_PKPessoal, _Docente, DataInicioAno, DataFimAno)
            If dadosCheckFaltas.Item1 Then
                Utils.MostraMessageBox("Aviso - Faltas Atividade Sindical (Reuniões)", dadosCheckFaltas.Item2)
                Exit Sub
            End If
        ElseIf sF.DaIDFaltaPelaLetra({"F123"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckFaltas = sFaltas.CheckFaltasF123AtingiuLimite(_PKPessoal, DataInicioAno, DataFimAno)
            If dadosCheckFaltas.Item1 Then
                Utils.MostraMessageBox("Aviso - Autodeclaração de Doença", dadosCheckFaltas.Item2)
                Exit Sub
            End If
        ElseIf sF.DaIDFaltaPelaLetra({"F129"}.ToList).Contains(IDFalta) Then
            Dim dadosCheckFaltas = sFaltas.CheckFaltasF129AtingiuLimite(_PKPessoal, dataNumeroCodigo, dataUltimoDiaMes)
            If dadosCheckFaltas.Item1 Then
                Utils.MostraMessageBox("Aviso - Faltas endometriose / adenomiose", dadosCheckFaltas.Item2)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Typing 12 and pressing Enter looks up "F12". Blank or non-numeric input is ignored; an
    ''' unknown code resets both controls. A valid code sets the combo, whose handler then updates
    ''' the code box, the medical panel and the period.
    ''' </summary>
    Private Sub txtCodigoFalta_EnterKeyDown(sender As Object, e As EventArgs) Handles txtCodigoFalta.EnterKeyDown
        If IsNumeric(txtCodigoFalta.Text) = False Or Trim(txtCodigoFalta.Text) = "" Then Exit Sub

        Dim NumFalta = sF.DaIDFaltaPelaLetra("F" & txtCodigoFalta.Text)
        If NumFalta = 0 Then
            Utils.MostraMessageBox("Registo Faltas", "Falta inválida.")
            txtCodigoFalta.Text = ""
            cmbTipoFalta.SelectedValue = 0
            txtCodigoFalta.Focus()
            Exit Sub
        Else
            cmbTipoFalta.SelectedValue = NumFalta
        End If
    End Sub

    ''' <summary>
    ''' If the chosen convention has a stored number, it is filled in and the box is locked.
    ''' Otherwise the box is cleared and unlocked for manual entry. Skipped during loading, so the
    ''' record's own number is kept.
    ''' </summary>
    Private Sub cmbConvencao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConvencao.SelectedValueChanged
        If Inicio Then Exit Sub
        If cmbConvencao.SelectedItem Is Nothing Then Exit Sub

        Dim CodConvencao = sF.DaNumeroConvencaoMedica(cmbConvencao.SelectedValue)

        If CodConvencao = "" Then
            txtConvencao.Text = ""
            txtConvencao.Enabled = True
            Exit Sub
        End If
        txtConvencao.Text = CodConvencao
        txtConvencao.Enabled = False
    End Sub

    ''' <summary>
    ''' Registers the save button and every control inside this one for unsaved-change tracking.
    ''' </summary>
    Private Sub AnaliseFaltaGestor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub


    ''' <summary>
    ''' Opens the retification notes in a popup; the guard repeats the check that controls the
    ''' button's visibility.
    ''' </summary>
    Private Sub btObservacoesRetificacao_Click(sender As Object, e As EventArgs) Handles btObservacoesRetificacao.Click
        If Trim(_Dtocomunicacao.Observacoes_Falta) <> "" Then Utils.OpenPopupErrosProgressBar(_Dtocomunicacao.Observacoes_Falta, "OBSERVAÇÕES SOBRE A RETIFICAÇÃO DA FALTA")
    End Sub
End Class
