' Records an absence communication for the person in PK_Pessoal. The caller sets PK_Pessoal and
' Ano_Lectivo, then calls PopulateForm, which loads the 0–8 hours list and resets the inputs while
' dirty warnings are off and the Inicio flag is set. Saving validates the inputs and expands the
' request into a list of dates. It checks each date against existing requests through
' FaltasService, writes them in one call, sends an email if addresses are configured, and raises
' GravouDados. The three input handlers keep a day count, an hour count and the half-day flag
' mutually exclusive.
Imports InovarServices.Pessoal
Imports System.Data

Public Class JComunicacaoNaoDocente
#Region "Campos"

    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' True only while PopulateForm fills the controls, so cmbHoras_SelectedValueChanged does not
    ''' clear the day count or half-day flag during setup.
    ''' </summary>
    Private Inicio As Boolean

#End Region

#Region "Construtores"

#End Region

#Region "Eventos"

    Event GravouDados()

#End Region

#Region "Propriedades"
    Private _PK_ComunicacaoFalta As Integer
    <System.ComponentModel.Browsable(False)> _
    Public Property PK_ComunicacaoFalta() As Integer
        Get
            PK_ComunicacaoFalta = _PK_ComunicacaoFalta
        End Get
        Set(ByVal value As Integer)
            _PK_ComunicacaoFalta = value
        End Set
    End Property


    ''' <summary>
    ''' Person whose existing requests are checked and for whom the absence is saved and emailed; it
    ''' must be set before saving.
    ''' </summary>
    Private _PK_Pessoal As Integer
    <System.ComponentModel.Browsable(False)> _
    Public Property PK_Pessoal() As Integer
        Get
            PK_Pessoal = _PK_Pessoal
        End Get
        Set(ByVal value As Integer)
            _PK_Pessoal = value
        End Set
    End Property

    ''' <summary>
    ''' First year of the period used to bound the start date at save. For example, 2023 gives
    ''' bounds from 01-01-2023 to 31-12-2024.
    ''' </summary>
    Private _Ano_Lectivo As Integer

    <System.ComponentModel.Browsable(False)> _
    Public Property Ano_Lectivo() As Integer
        Get
            Ano_Lectivo = _Ano_Lectivo
        End Get
        Set(ByVal value As Integer)
            _Ano_Lectivo = value
        End Set
    End Property

#End Region

#Region "Métodos Públicos"
    ''' <summary>
    ''' Dirty warnings are switched off before the fields are filled and back on afterwards, so the
    ''' initial values do not count as user edits. Passing Bloqueia disables the whole form and
    ''' hides the save button.
    ''' </summary>
    Public Sub PopulateForm(ByVal Bloqueia As Boolean)
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        fillComboBoxHoras()
        FillTextBoxes()

        If Bloqueia Then
            Me.Enabled = False
            CmdGravar.Visible = False
        End If

        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub


    Private Sub fillComboBoxHoras()
        Dim TempTable As New DataTable

        TempTable.Columns.Add("ID", GetType(Integer))
        TempTable.Columns.Add("Descricao", GetType(String))
        TempTable.AcceptChanges()

        ' ID and text are both the hour count, so index 0 is the "0 hours" entry that the other
        ' handlers select to mean no hours.
        For i = 0 To 8
            TempTable.Rows.Add(i, i)
            TempTable.AcceptChanges()
        Next


        Gui.FillCombo(Me.cmbHoras, TempTable, "Descricao", "ID")
    End Sub

    Private Sub FillTextBoxes()
        dtpDataInicioFalta.Value = Date.Now()
        txtNumeroDias.Text = "1"
        ' With no item selected, NHoras stays 0 at save until the user picks one.
        cmbHoras.SelectedItem = Nothing
        ckbMeioDia.Checked = False
        txtObservacoes.Text = ""
    End Sub

    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Dim PrimeiroDiaUltimoDiaAnoLectivo As Date = CDateMinha("01-01-" & Ano_Lectivo)
        ' Because + binds tighter than &, the year is incremented before it is joined to the
        ' string.
        Dim UltimoDiaUltimoDiaAnoLectivo As Date = CDateMinha("31-12-" & Ano_Lectivo + 1)
        Dim NHoras As Integer = 0
        If Not (cmbHoras.SelectedItem Is Nothing) Then
            NHoras = cmbHoras.SelectedValue
        End If

        ' Comparing only the Date parts lets any time today through, while earlier days are
        ' rejected.
        If dtpDataInicioFalta.Value.Date < Date.Now.Date Then
            MostraMessageBox("Validação de Campos", "A data de início da falta não pode ser inferior ao dia de hoje.")
            Exit Sub
        End If

        If VerificaDatasValidasAnoLectivo(dtpDataInicioFalta.Value.Date, PrimeiroDiaUltimoDiaAnoLectivo, UltimoDiaUltimoDiaAnoLectivo) = True Then
            If Trim(txtNumeroDias.Text) = "" Then
                MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Exit Sub
            End If

            ' A day count of 0 is accepted only with hours or half-day. This check covers an empty
            ' hour selection; the next one covers the "0" entry at index 0.
            If CInt(txtNumeroDias.Text) <= 0 And cmbHoras.SelectedItem Is Nothing And ckbMeioDia.Checked = False Then
                MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Exit Sub
            End If

            If CInt(txtNumeroDias.Text) <= 0 And cmbHoras.SelectedValue = 0 And ckbMeioDia.Checked = False Then
                MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Exit Sub
            End If

            If Trim(txtObservacoes.Text) = "" Then
                MostraMessageBox("Validação de Campos", "Não indicou o Motivo da Falta.")
                Exit Sub
            End If

            If NHoras <> 0 And ckbMeioDia.Checked = True Then
                MostraMessageBox("Validação de Campos", "Não pode marcar Horas e Meio-Dia em simultâneo.")
                Exit Sub
            End If

            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

            ' The value is chosen by ConfigAutorizacaoFaltasExecutivo, "P" when set and "A"
            ' otherwise, and is passed on to GravaComunicacaoFaltas.
            Dim TipoAprovacao As String = "P"

            If UserHelper.ConfigAutorizacaoFaltasExecutivo Then
                TipoAprovacao = "P"
            Else
                TipoAprovacao = "A"
            End If

            Dim DiasAverificar As New List(Of Date)

            ' Hours or half-day always apply to the start date alone. Otherwise the loop walks
            ' calendar days from the start and keeps only Monday to Friday until the count is
            ' reached. For example, 3 days from a Friday gives Friday, Monday and Tuesday, with K
            ' ending at 5.
            If NHoras <> 0 Or ckbMeioDia.Checked = True Then
                DiasAverificar.Add(dtpDataInicioFalta.Value.Date)
            Else
                Dim ContadorDias As Integer = 0
                Dim K As Integer = 0
                Do While Not ContadorDias = CInt(txtNumeroDias.Text)
                    Dim NewDia As Date
                    NewDia = DateAdd(DateInterval.Day, K, dtpDataInicioFalta.Value.Date)
                    If Not NewDia.DayOfWeek = DayOfWeek.Saturday And Not NewDia.DayOfWeek = DayOfWeek.Sunday Then
                        DiasAverificar.Add(NewDia.Date)
                        ContadorDias = ContadorDias + 1
                    End If
                    K = K + 1
                Loop
            End If

            ' One clash stops the whole save before anything is written, and the cursor is reset
            ' before the message is shown.
            For i = 0 To DiasAverificar.Count - 1
                If ServicoFaltas.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(PK_Pessoal, DiasAverificar(i).Date, False) = True Then
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                    MostraMessageBox("Validação de Informação", "Já existe um pedido de Marcação para o dia '" & CStr(DiasAverificar(i)) & "'.")
                    Exit Sub
                End If
            Next

            Dim ComunicacaoFaltasTempos As InovarServices.DALDTOs.DTOComunicacaoFaltasTempos = Nothing


            ' All dates are written in one call together with the hour count, half-day flag,
            ' reason text and approval type.
            ServicoFaltas.GravaComunicacaoFaltas(PK_Pessoal, DiasAverificar, 0, ComunicacaoFaltasTempos, False, txtObservacoes.Text, NHoras, ckbMeioDia.Checked, TipoAprovacao, UserHelper.LogUtilizadorIP)

            If Trim(UserHelper.EmailsParaComunicacaoFaltas) <> "" Then
                ' The email lists every day that was saved.
                ServicoFaltas.EnviaEmailComunicacaoFaltas(PK_Pessoal, DiasAverificar, UserHelper.EmailsParaComunicacaoFaltas, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP, UserHelper.EmailPasswSMTP, UserHelper.EmailPortaSMTP, UserHelper.EmailSSL, UserHelper.EscolaEmailEscola, UserHelper.LogUtilizadorIP, UserHelper.EmailNomeAmigavel, False, False, "", False, UserHelper.EmailResponderPara)
            End If

            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

            ' The event is raised after closing so the subscriber sees the saved data.
            Me.Close()
            Me.Dispose()

            RaiseEvent GravouDados()
        End If
    End Sub

    Private Sub txtNumeroDias_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroDias.LostFocus
        txtNumeroDias.Text = VerificaCamposTextoNormal(txtNumeroDias.Text, True)
    End Sub

    ''' <summary>
    ''' Any text other than "0", empty text included, resets hours to index 0 and clears half-day.
    ''' </summary>
    Private Sub txtNumeroDias_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroDias.TextChanged
        If txtNumeroDias.Text <> "0" Then
            cmbHoras.SelectedIndex = 0
            ckbMeioDia.Checked = False
        End If
    End Sub


    Private Sub ckbMeioDia_CheckedChanged(sender As Object, e As EventArgs) Handles ckbMeioDia.CheckedChanged
        If ckbMeioDia.Checked = True Then
            ' Setting "0" fires TextChanged, which leaves the other inputs alone for "0".
            ' Selecting index 0 does not trigger the reset in the hours handler.
            txtNumeroDias.Text = "0"
            cmbHoras.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' Choosing a non-zero hour count zeroes the days and clears half-day. Since "0" does not reset
    ''' the combo in TextChanged, the handlers do not loop.
    ''' </summary>
    Private Sub cmbHoras_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbHoras.SelectedValueChanged
        If Not Inicio Then
            If cmbHoras.SelectedIndex <> 0 Then
                txtNumeroDias.Text = "0"
                ckbMeioDia.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Registers the save button as the warning control and the whole form as the source of dirty
    ''' changes.
    ''' </summary>
    Private Sub JComunicacaoNaoDocente_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.dirtyWarning.SetWarningControl(Me.CmdGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub


#End Region

#Region "Métodos Privados"

#End Region
End Class
