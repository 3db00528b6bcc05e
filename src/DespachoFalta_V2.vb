' A user control where a manager records a ruling on an absence communication (approve, rectify or
' reject) and saves it. PopulateForm must be called before the user acts: it stores the
' communication DTO and the staff context in fields, shows the current ruling and locks the form
' when blocked or already approved. The save handler checks the dates against absences already
' marked and writes the ruling into that same DTO. It then saves the communication group, and on
' approval creates the absence records, or on rectification may send an email. Listeners learn
' that a save happened through GravouDados.
Imports System.Web
Imports System.Web.UI
Imports SharedModule.Utils.Utilizadores
Imports i9.Core.Reports

Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarMais.Core.Extensions

Imports Gizmox.WebGUI.Forms

Public Class DespachoFalta_V2
    Inherits UserControlWithAnoLectivo


    Public Event GravouDados()
    Dim sFaltas As New InovarServices.Pessoal.FaltasServiceNew
    Dim sF As New InovarServices.Pessoal.FaltasService
    Private dirtyWarning As New WarningOnDirty

    Dim _PKPessoal As Integer = 0
    Dim _Docente As Boolean = False
    Dim _JanelaBloqueada As Boolean = False
    Dim _AnoLetivoCivil As Integer = 0
    Dim _FKPessoalGestor As Integer = 0

    Dim Inicio As Boolean = True
    Dim _Dtocomunicacao As DTOComunicacaoFaltas = Nothing


    Public Sub PopulateForm(ByVal Dtocomunicacao As DTOComunicacaoFaltas, ByVal PKPessoal As Integer, ByVal FKPessoalGestor As Integer, ByVal Docente As Boolean, ByVal AnoLetivoCivil As Integer, Bloqueia As Boolean)

        Inicio = True
        ' Warnings stay off while the controls are filled from the DTO, so these programmatic
        ' changes do not count as user edits. They are switched back on at the end of this method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _Dtocomunicacao = Dtocomunicacao

        _PKPessoal = PKPessoal
        _FKPessoalGestor = FKPessoalGestor
        _Docente = Docente


        _JanelaBloqueada = Bloqueia
        _AnoLetivoCivil = AnoLetivoCivil

        ' Any other value leaves every option unchecked, and the save handler then refuses to save
        ' until the user picks one.
        Select Case _Dtocomunicacao.Despacho_Falta
            Case "A"
                rdbDeferido.Checked = True
            Case "R"
                rdbRectificar.Checked = True
            Case "I"
                rdbIndeferido.Checked = True
        End Select

        txtObservacoes.Text = _Dtocomunicacao.Observacoes_Falta

        ' An approved communication can no longer be changed. The save button is hidden rather
        ' than disabled.
        If Bloqueia OrElse _Dtocomunicacao.Despacho_Falta = "A" Then
            rdbDeferido.Enabled = False
            rdbIndeferido.Enabled = False
            rdbRectificar.Enabled = False
            txtObservacoes.ReadOnly = True
            ckbEnviarRetificar.Enabled = False
            CmdGravar.Visible = False
        End If



        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        Dim Normal As Boolean
        Dim numDias As Integer = 0

        If rdbDeferido.Checked = False AndAlso rdbIndeferido.Checked = False AndAlso rdbRectificar.Checked = False Then
            MyMsg.W("Não indicou o tipo de deferimento")
            Exit Sub
        End If
        ' Only a count above one takes the date-range path, and zero or negative counts are
        ' treated as one day. For example, NumDias_Falta 3 gives Normal False and numDias 3, while
        ' 1 or 0 gives Normal True and numDias 1.
        If _Dtocomunicacao.NumDias_Falta > 1 Then
            Normal = False

            numDias = _Dtocomunicacao.NumDias_Falta
        Else
            Normal = True

            numDias = 1
        End If

        Dim sData As Date = CDateMinha(_Dtocomunicacao.Dia_Falta)
        Dim DataInicio As Date = sData.Date
        ' DataFim is computed in both cases but only used on the range path.
        Dim DataFim As Date = sF.DaDataFimMarcacaoFaltas(DataInicio, numDias, _Dtocomunicacao.FK_Falta, True)


        If Normal Then
            ' For absence types counted in working days, a single-day absence cannot fall on a
            ' Saturday, a Sunday or a holiday.
            If sF.FaltaDeDiasUteis(_Dtocomunicacao.FK_Falta) AndAlso (DataInicio.DayOfWeek = DayOfWeek.Sunday Or DataInicio.DayOfWeek = DayOfWeek.Saturday Or sF.VerificaDataEFeriado(DataInicio)) Then
                MostraMessageBox("Validação de Dados", "Não pode marcar esta Falta neste dia.")
                Exit Sub
            End If
            Dim erro = sF.VerificaPodeGravarFaltaNoDia(_PKPessoal, DataInicio, _Docente, _Dtocomunicacao.Tempos_Falta, False, _Dtocomunicacao.Horas_Falta, _Dtocomunicacao.Meio_Dia)

            ' Only result 4, an existing absence that day, stops the save here; other results fall
            ' through.
            Select Case erro
                Case 4
                    MostraMessageBox("Validação de Dados", "Já existe uma falta neste dia.")
                    Exit Sub
            End Select

        Else

            ' Any absence already marked between start and end blocks the whole range.
            If sF.VerificaJaExistemFaltasMarcadas(_PKPessoal, DataInicio.Date, DataFim.Date).Count = 0 Then


            Else
                MostraMessageBox("Validação de Dados", "Já existem faltas entre " & DataInicio & " e " & DataFim & ".")
                Exit Sub

            End If
        End If

        Cursor = Cursors.WaitCursor

        _Dtocomunicacao.Observacoes_Falta = txtObservacoes.Text
        If rdbDeferido.Checked Then
            _Dtocomunicacao.Despacho_Falta = "A"
        End If
        If rdbRectificar.Checked Then
            _Dtocomunicacao.Despacho_Falta = "R"
            ' Sending back for rectification also sets Autorizacao_Falta to "P".
            _Dtocomunicacao.Autorizacao_Falta = "P"
        End If
        If rdbIndeferido.Checked Then
            _Dtocomunicacao.Despacho_Falta = "I"
        End If

        ' The ruling is dated today, as a zero-padded day-month-year string.
        _Dtocomunicacao.Data_Despacho = Date.Now.Date.To_ddmmyyyy_ZeroPadded

        ' The keys of the returned dictionary feed the single-day absence save, and its values
        ' feed the rectification email.
        Dim lista = sF.GravaComunicacaoFaltasDoGrupo(_Dtocomunicacao, False, UserHelper.LogUtilizadorIP, True)

        ' Absence records are only created on approval. The single-day path uses the saved group
        ' keys, and the range path writes from Dia_Falta to DataFim.
        If rdbDeferido.Checked Then

            If Normal Then
                sFaltas.GravaFaltasNormal_PeloGrupoComunicacao(lista.Keys.ToList, _PKPessoal, _Docente, UserHelper.LogUtilizadorIP)
            Else
                Dim ListaSec As New List(Of DTOFaltasFuncionario)
                sF.GravaFaltasEntraDatas(CDateMinha(_Dtocomunicacao.Dia_Falta), DataFim.Date, _PKPessoal, _Dtocomunicacao.FK_Falta, _Dtocomunicacao.FK_Convencao, _Dtocomunicacao.Num_Convencao, _Dtocomunicacao.Cedula_Medico, ListaSec, False, Date.Now.To_ddmmyyyy_ZeroPadded, _Dtocomunicacao.Motivo_Falta, _Dtocomunicacao.PK_ComunicacaoFalta, False, UserHelper.LogUtilizadorIP, False, _Dtocomunicacao._CentroSaudeCodigo, _Dtocomunicacao._CentroSaudeDescricao)
            End If


        Else

            ' The email goes to the address found for _FKPessoalGestor, and it is skipped without
            ' notice when that address is blank.
            If rdbRectificar.Checked AndAlso ckbEnviarRetificar.Checked Then

                Dim emailGestor As String = New PessoalService().GetEmailFuncionario(_FKPessoalGestor, True)
                If Trim(emailGestor) <> "" Then
                    sF.EnviaEmailComunicacaoFaltas(_PKPessoal, lista.Values.ToList, emailGestor, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP, UserHelper.EmailPasswSMTP, UserHelper.EmailPortaSMTP, UserHelper.EmailSSL, UserHelper.EscolaEmailEscola, UserHelper.LogUtilizadorIP, UserHelper.EmailNomeAmigavel, False, True, txtObservacoes.Text, False, UserHelper.EmailResponderPara)
                End If
            End If

        End If

        ' Every early exit above happens before the wait cursor is set, so only this normal end
        ' has to restore it.
        Cursor = Cursors.Default


        RaiseEvent GravouDados()

    End Sub

    Private Sub DespachoFalta_V2_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The save button is the warning control, and the whole control is watched for edits.
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub

    Private Sub rdbRectificar_CheckedChanged(sender As Object, e As EventArgs) Handles rdbRectificar.CheckedChanged

        ' The email option only makes sense when sending back for rectification.
        ckbEnviarRetificar.Visible = rdbRectificar.Checked

    End Sub
End Class
