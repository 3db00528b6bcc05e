' Collects a staff absence notice and saves it through FaltasService. PopulateForm resets the
' fields to their defaults (start today, one day, nothing ticked) while dirty warnings are paused,
' and can lock the form. The day count excludes the seven period boxes and the second-absence box:
' ticking a box writes "0" to the day count, and any day count other than "0" unticks them all. On
' save, BtGravar_Click validates the input and builds the list of absence dates. It stops at the
' first date that already has a request, otherwise saves, optionally emails, closes the form and
' raises GravouDados.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs

Partial Public Class JComunicacaoDocente
    Inherits InovarMais.Core.Web.FormBase


#Region "  FUNÇÕES/PROCEDIMENTOS PUBLICOS  "

    ''' <summary>
    ''' Used by BtGravar_Click for the per-date duplicate check, the save and the email.
    ''' </summary>
    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService
    ''' <summary>
    ''' Raised only after a successful save, once the form has already been closed and disposed.
    ''' </summary>
    Public Event GravouDados()

    ''' <summary>
    ''' Wired to the save button and the whole form in the Load handler; PopulateForm turns it off
    ''' while defaults are written and back on afterwards.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    Private _PK_ComunicacaoFalta As Integer
    <System.ComponentModel.Browsable(False)> _
    Public Property PK_ComunicacaoFalta() As Integer
        Get
            Return _PK_ComunicacaoFalta
        End Get
        Set(ByVal value As Integer)
            _PK_ComunicacaoFalta = value
        End Set
    End Property

    ''' <summary>
    ''' Identifies the staff member for the duplicate check, the saved notice and the email.
    ''' </summary>
    Private _PK_Pessoal As Integer
    <System.ComponentModel.Browsable(False)> _
    Public Property PK_Pessoal() As Integer
        Get
            Return _PK_Pessoal
        End Get
        Set(ByVal value As Integer)
            _PK_Pessoal = value
        End Set
    End Property

    ''' <summary>
    ''' First year of the school year; BtGravar_Click treats the year as running from 1 September of
    ''' this year to 31 August of the next.
    ''' </summary>
    Private _Ano_Lectivo As Integer
    <System.ComponentModel.Browsable(False)> _
    Public Property Ano_Lectivo() As Integer
        Get
            Return _Ano_Lectivo
        End Get
        Set(ByVal value As Integer)
            _Ano_Lectivo = value
        End Set
    End Property

    ''' <summary>
    ''' Order matters: warnings go off before FillTextBoxes, so the defaults it writes happen with
    ''' warnings disabled, and come back on only at the end. With Bloqueia set, the whole form is
    ''' disabled and the save button hidden, leaving a view-only form.
    ''' </summary>
    Public Sub PopulateForm(ByVal Bloqueia As Boolean)
        '--- Coloca Warnings Dirty
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        'preenche os textbox
        FillTextBoxes()

        If Bloqueia Then
            Me.Enabled = False
            CmdGravar.Visible = False

        End If

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

#End Region

#Region "  EVENTOS  "

    Private Sub FillTextBoxes()


        dtpDataInicioFalta.Value = Date.Now

        chkT1.Checked = False
        chkT2.Checked = False
        chkT3.Checked = False
        chkT4.Checked = False
        chkT5.Checked = False
        chkT6.Checked = False
        chkT7.Checked = False
        ' Setting a count other than "0" fires txtNumeroDias_TextChanged, which unticks the period
        ' and second-absence boxes again.
        txtNumeroDias.Text = "1"
        ckbSegundaFaltaDia.Checked = False
        txtDescricaoMotivo.Text = ""

    End Sub

    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Dim SeDataValida As Boolean

        Dim InicioAno As Date
        Dim FimAno As Date
        Dim NumeroTempos As Integer = 0

        ' Because + binds tighter than &, Ano_Lectivo + 1 is added before concatenation: for
        ' Ano_Lectivo N the range is 01-09-N to 31-08-(N+1).
        InicioAno = CDateMinha("01-09-" & Me.Ano_Lectivo)
        FimAno = CDateMinha("31-08-" & Me.Ano_Lectivo + 1)

        '----- VERIFICAR SE DATA INICIO É MENOR QYE DATA HOJE
        If dtpDataInicioFalta.Value.Date < Date.Now.Date Then
            MostraMessageBox("Validação de Campos", "A data de início da falta não pode ser inferior ao dia de hoje.")
            Exit Sub
        End If

        '------ VERIFICA SE A DATA EXISTE DENTRO DO ANO LECTIVO
        SeDataValida = VerificaDatasValidasAnoLectivo(dtpDataInicioFalta.Value.Date, InicioAno, FimAno)
        ' When the start date falls outside the school year, the handler ends without saving, and
        ' this handler shows no message.
        If SeDataValida = True Then

            '---- VALIDAÇÕES ANTES DE GRAVAR
            Dim NumeroDiasValidado As Integer
            ' Trim lets values with surrounding spaces pass; empty or non-numeric text stops the
            ' save.
            If Not Integer.TryParse(Trim(txtNumeroDias.Text), NumeroDiasValidado) Then
                MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Exit Sub
            End If

            ' The request is rejected only when the day count is zero or less and neither a period
            ' nor the second-absence option is ticked. A count that is not numeric was rejected above.
            If CInt(txtNumeroDias.Text) <= 0 And (chkT1.Checked = False And chkT2.Checked = False And chkT3.Checked = False And chkT4.Checked = False And chkT5.Checked = False And chkT6.Checked = False And chkT7.Checked = False And ckbSegundaFaltaDia.Checked = False) Then
                MostraMessageBox("Validação de Campos", "Número de Dias/Tempos inválido.")
                Exit Sub

            Else
                '--- Se Comunicar com tempos e não em dias!
                If chkT1.Checked = True Then
                    ' NumeroTempos ends up between 0 and 7, one per ticked period; it selects
                    ' single-date mode below and is passed to the save.
                    NumeroTempos = NumeroTempos + 1
                End If
                If chkT2.Checked = True Then
                    NumeroTempos = NumeroTempos + 1
                End If
                If chkT3.Checked = True Then
                    NumeroTempos = NumeroTempos + 1
                End If
                If chkT4.Checked = True Then
                    NumeroTempos = NumeroTempos + 1
                End If
                If chkT5.Checked = True Then
                    NumeroTempos = NumeroTempos + 1
                End If
                If chkT6.Checked = True Then
                    NumeroTempos = NumeroTempos + 1
                End If
                If chkT7.Checked = True Then
                    NumeroTempos = NumeroTempos + 1
                End If
            End If

            ' A blank or whitespace-only reason is rejected; this runs before the wait cursor is
            ' set, so no cursor reset is needed here.
            If Trim(txtDescricaoMotivo.Text) = "" Then
                MostraMessageBox("Validação de Campos", "Não indicou o Motivo da Falta.")
                Exit Sub
            End If

            'PROGRESSBAR/////////////////////////////////////////////////////
            Me.Cursor = Cursors.WaitCursor

            ' Status sent with the save is "P" when ConfigAutorizacaoFaltasExecutivo is on and "A"
            ' otherwise; the initial "P" is always overwritten.
            Dim Estado As String = "P"
            If UserHelper.ConfigAutorizacaoFaltasExecutivo Then
                Estado = "P"
            Else
                Estado = "A"
            End If

            'passa a data inicio para uma data dos dias que estaram no formulario para serem dados faltas
            Dim DatasDaFalta As New List(Of Date)
            ' Period or second-absence requests cover only the start date; otherwise the day count
            ' is spread over weekdays.
            If NumeroTempos <> 0 Or ckbSegundaFaltaDia.Checked Then
                DatasDaFalta.Add(dtpDataInicioFalta.Value.Date)
            Else


                Dim nDias As Integer = 0
                Dim dia As Integer = 0
                ' Walks forward from the start date, skipping Saturdays and Sundays, until nDias
                ' weekdays are collected; dia counts calendar days. Example: starting on a Friday
                ' with 3 days gives Friday, Monday and Tuesday, with dia reaching 5. The count is
                ' positive here, because a count of zero or less with nothing ticked was rejected
                ' earlier.
                Do
                    If nDias = CInt(txtNumeroDias.Text) Then
                        Exit Do
                    Else

                        Dim dataFalta As DateTime = DateAdd(DateInterval.Day, dia, dtpDataInicioFalta.Value.Date)
                        If dataFalta.DayOfWeek <> DayOfWeek.Saturday And dataFalta.DayOfWeek <> DayOfWeek.Sunday Then
                            DatasDaFalta.Add(dataFalta.Date)
                            nDias = nDias + 1
                        End If


                        dia = dia + 1

                    End If

                Loop
            End If

            ' Every date is checked before anything is saved, so one existing request cancels the
            ' whole notice; the cursor is reset here because the wait cursor is already set.
            For i As Integer = 0 To DatasDaFalta.Count - 1
                '----- Verifica se não existe já marcação de comunicado

                Dim JaExisteMarcacao As Boolean = ServicoFaltas.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(Me.PK_Pessoal, DatasDaFalta(i).Date, False)
                If JaExisteMarcacao = True Then
                    Me.Cursor = Cursors.Default
                    MostraMessageBox("Validação de Informação", "Já existe um pedido de Marcação para o dia '" & DatasDaFalta(i) & "'.")
                    Exit Sub
                End If

            Next


            '---- Cria o DTO Tempos
            Dim TemposComunicacao As New DTOComunicacaoFaltasTempos(0, 0, chkT1.Checked, chkT2.Checked, chkT3.Checked, chkT4.Checked, chkT5.Checked, chkT6.Checked, chkT7.Checked)

            ' Saves all dates in one call, together with the period count, the period flags, the
            ' second-absence flag, the reason and the status.
            ServicoFaltas.GravaComunicacaoFaltas(Me.PK_Pessoal, DatasDaFalta, NumeroTempos, TemposComunicacao, ckbSegundaFaltaDia.Checked, txtDescricaoMotivo.Text, 0, False, Estado, UserHelper.LogUtilizadorIP)

            ' An email is sent only when a recipient list is configured. It carries every date in
            ' DatasDaFalta.
            If Trim(UserHelper.EmailsParaComunicacaoFaltas) <> "" Then
                '--- Envio email para comunciação de falta
                ServicoFaltas.EnviaEmailComunicacaoFaltas(Me.PK_Pessoal, DatasDaFalta, UserHelper.EmailsParaComunicacaoFaltas, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP, UserHelper.EmailPasswSMTP, UserHelper.EmailPortaSMTP, UserHelper.EmailSSL, UserHelper.EscolaEmailEscola, UserHelper.LogUtilizadorIP, UserHelper.EmailNomeAmigavel, False, False, "", False, UserHelper.EmailResponderPara)
            End If

            'Termina PROGRESSBAR
            Me.Cursor = Cursors.Default
            'OK
            Me.Close()
            Me.Dispose()
            RaiseEvent GravouDados()

        End If

    End Sub

    Private Sub txtNumeroDias_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroDias.LostFocus
        ' Replaces the text with what VerificaCamposTextoNormal returns; a changed value fires
        ' txtNumeroDias_TextChanged.
        txtNumeroDias.Text = VerificaCamposTextoNormal(txtNumeroDias.Text, True)
    End Sub

    Private Sub txtNumeroDias_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroDias.TextChanged
        ' Any text other than exactly "0", including empty text, unticks every period box and the
        ' second-absence box. The "0" written by those boxes' handlers leaves them ticked, so
        ' several periods can be ticked one after another.
        If txtNumeroDias.Text <> "0" Then
            chkT1.Checked = False
            chkT2.Checked = False
            chkT3.Checked = False
            chkT4.Checked = False
            chkT5.Checked = False
            chkT6.Checked = False
            chkT7.Checked = False
            ckbSegundaFaltaDia.Checked = False
        End If

    End Sub

    Private Sub ckbSegundaFaltaDia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbSegundaFaltaDia.CheckedChanged
        ' Switching to single-date mode writes "0", which the TextChanged handler leaves alone.
        If ckbSegundaFaltaDia.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub

    Private Sub chkT1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT1.CheckedChanged
        ' Each period box does the same when ticked. Unticking leaves the count at "0", so a save
        ' with nothing ticked is rejected until a day count is typed.
        If chkT1.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub
    Private Sub chkT2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT2.CheckedChanged
        If chkT2.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub
    Private Sub chkT3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT3.CheckedChanged
        If chkT3.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub
    Private Sub chkT4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT4.CheckedChanged
        If chkT4.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub
    Private Sub chkT5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT5.CheckedChanged

        If chkT5.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub
    Private Sub chkT6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT6.CheckedChanged
        If chkT6.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub
    Private Sub chkT7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT7.CheckedChanged
        If chkT7.Checked = True Then
            txtNumeroDias.Text = "0"
        End If
    End Sub

#End Region

    Private Sub JComunicacaoDocente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers CmdGravar as the warning control and the whole form as the watched control
        ' set; PopulateForm toggles this setup on and off.
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})

    End Sub


End Class
